' Bought-in "exploded" items for an order are staged in s3TEMPEXPLODEDITEMS, summed and copied
' into s3ORDERDETAIL flagged sEXPLODED 'True', then read back into two list views: stock type code
' 6 goes to lvHandles and every other code to lvOther. AddTempExplodedItem has to fill the staging
' table before AddExplodedItems runs, and GetExplodedItems only finds what AddExplodedItems wrote.
' Focus events keep the shared field myExplodedLV pointing at the list in use, and both the
' tick-all context menu and the exploded label printer read it. Other handlers mark lines with
' certain progress codes as despatched, and print worktop labels while moving a shared vertical
' offset, myPrintDown, down the page.
#Region "range naming convention"
Imports ADODB
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Threading
Imports System.Drawing
Imports IDAutomation.Windows.Forms.LinearBarCode
Imports System.Drawing.Printing
#End Region
Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Adding Handles & Other Items once Orderling is Confirmed"
    ''' <summary>
    ''' Reads the staged rows for one order and inserts one s3ORDERDETAIL row for each group.
    ''' Length, list price, total discount and width are written as 0, line notes as empty, and
    ''' sEXPLODED as 'True'. Any exception shows a single message, and rows already saved before the
    ''' failure stay in the table.
    ''' </summary>
    Private Sub AddExplodedItems(ByVal myOrdNo As String)
        'on ordering we have to add phantom items to s3Orderdetail
        Try
            Dim StrSQL As String = ""
            Dim myTempRecordSet1 As New ADODB.Recordset
            ' QTY is in the GROUP BY, so SUM only merges rows that also share the same quantity.
            ' For example, two stock 100 rows of qty 2 become one row of 4, but rows of qty 2 and
            ' qty 3 stay separate. CLng throws on a non-numeric order number, and the catch below
            ' handles it.
            StrSQL = "SELECT ORDERNO, STOCKID, SUM(QTY) AS QTY, RANGE, CARCASS " & _
                    "FROM s3TEMPEXPLODEDITEMS WHERE ORDERNO = " & CLng(myOrdNo).ToString & _
                    " GROUP BY ORDERNO, STOCKID, QTY, RANGE, CARCASS"
            ' A keyset cursor gives a real RecordCount, and the > 0 test below depends on that.
            myTempRecordSet1.Open(StrSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            Dim myFields, myValues As String
            If myTempRecordSet1.RecordCount > 0 Then
                myTempRecordSet1.MoveFirst()
                ' The order of these names must match the order of the values built on the next
                ' line, because SaveData receives them as two parallel comma lists.
                myFields = "SYSID,sITEM,sRANGE,sCARCASS,sQTY,sLENGTH,sLIST,sUSERMOD,sUSERDATE,sORDERID,sTOTALDISC,sLINENOTES,sEXPLODED,sWIDTH"

                Do While Not myTempRecordSet1.EOF
                    ' Each row gets a fresh SYSID from GetNewSeed. Stock, range, carcass, quantity
                    ' and order number are placed unquoted, so they are taken as numbers. Only the
                    ' timestamp, formatted MM/dd/yyyy HH:mm, the empty notes and 'True' are
                    ' quoted.
                    myValues = GetNewSeed(myDad).ToString & _
                                    "," & myTempRecordSet1!STOCKID.ToString & _
                                    "," & myTempRecordSet1!RANGE.ToString & _
                                    "," & myTempRecordSet1!CARCASS.ToString & _
                                    "," & myTempRecordSet1!QTY.ToString & _
                                    ",0,0," & _
                                    Str(myDad.UserId) & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & myTempRecordSet1!ORDERNO.ToString & ",0,'','True',0"

                    SaveData("s3ORDERDETAIL", myFields, myValues)
                    myTempRecordSet1.MoveNext()
                Loop

            End If
            myTempRecordSet1.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Adding the Boughtin Items to the Order.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one staging row to s3TEMPEXPLODEDITEMS. Order number, quantity, range and carcass
    ''' come from the current row of myRec, which is not moved, and the stock id comes from
    ''' myStockID. Several calls for the same order and stock are later summed by AddExplodedItems.
    ''' </summary>
    Private Sub AddTempExplodedItem(ByRef myRec As ADODB.Recordset, myStockID As String, myList As Double)
        Try


            Dim myFields, myValues As String
            myFields = "ORDERNO,STOCKID,QTY,RANGE,CARCASS"
            myValues = myRec!sORDERID.ToString & _
                        "," & myStockID & _
                        "," & myRec!sQTY.ToString & _
                        "," & myRec!sRANGE.ToString & _
                        "," & myRec!sCARCASS.ToString

            SaveData("s3TEMPEXPLODEDITEMS", myFields, myValues)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Adding the Temp Exploded Items.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the two exploded-item lists for an order and writes each one's total quantity into
    ''' its label. On an error the labels keep their previous text.
    ''' </summary>
    Private Sub GetExplodedItems(ByVal myOrdNo As String)
        Try
            Dim StrSQL As String = ""
            Dim myTempRecordSet1 As New ADODB.Recordset
            Dim myHandles As Short = 0
            Dim myOther As Short = 0
            Dim myHandleNum As Short = 0
            Dim myOtherNum As Short = 0
            ' The joins start from s3ORDERDETAIL, so colour, range, stock description, structure
            ' and stock type are all optional. A missing one gives a null column rather than
            ' dropping the order line.
            StrSQL = "SELECT s3ORDERDETAIL.SYSID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, " & _
                     "s3RANGES.rRANGENAME, s3COLOURS.cNAME, s3ORDERDETAIL.sQTY, s3STOCKTYPES.sTYPECODE, " & _
                     "s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY " & _
                     "FROM   s3STOCKTYPES RIGHT OUTER JOIN s3STOCKSTRUCTURE INNER JOIN s3STOCKDESCRIPTION ON " & _
                     "s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON " & _
                     "s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN s3COLOURS RIGHT OUTER JOIN " & _
                     "s3ORDERDETAIL ON s3COLOURS.SYSID = s3ORDERDETAIL.sCARCASS LEFT OUTER JOIN s3RANGES ON " & _
                     "s3ORDERDETAIL.sRANGE = s3RANGES.SYSID ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM " & _
                     "WHERE sORDERID=" & CLng(myOrdNo).ToString & " AND sEXPLODED='True'"
            myTempRecordSet1.Open(StrSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            ' Both lists are cleared before loading so that a reload does not duplicate rows.
            lvHandles.Items.Clear()
            lvOther.Items.Clear()

            If myTempRecordSet1.RecordCount > 0 Then
                myTempRecordSet1.MoveFirst()
                Do While Not myTempRecordSet1.EOF
                    ' The outer joins keep order lines that have no matching stock type. A null
                    ' sTYPECODE is read as 0, so such rows are listed under Other.
                    Dim myTSK As Short = CShort(FixNullInt(myTempRecordSet1!sTYPECODE))
                    ' The first column is the quantity, converted with CInt, which rounds half to
                    ' even: 2.5 shows as 2. Both branches then add code, short description, range
                    ' name, colour and SYSID as subitems, in that order.
                    Dim myListitem As ListViewItem = New ListViewItem(CStr(CInt(myTempRecordSet1!sQTY)))
                    Dim myX As Long = FixNullInt(myTempRecordSet1!sX)
                    Dim myY As Long = FixNullInt(myTempRecordSet1!sY)
                    ' Gives the size as X by Y; for example, sX 600 and sY 720 give "600x720", and
                    ' nulls give "0x0".
                    Dim mySize As String = myX.ToString & "x" & myY.ToString

                    Select Case myTSK
                        Case Is = 6 'Handles
                            ' The totals are Short, so quantities summing past 32767 overflow and
                            ' end in the catch with the error message.
                            myHandleNum = myHandleNum + myTempRecordSet1!sQTY
                            myListitem.SubItems.Add(myTempRecordSet1!sOURCODE)
                            myListitem.SubItems.Add(myTempRecordSet1!sSHORTDESC)
                            myListitem.SubItems.Add(myTempRecordSet1!rRANGENAME)
                            myListitem.SubItems.Add(myTempRecordSet1!cNAME)
                            myListitem.SubItems.Add(myTempRecordSet1!SYSID)

                            lvHandles.Items.AddRange(New ListViewItem() {myListitem})
                        Case Else 'Other
                            myOtherNum = myOtherNum + myTempRecordSet1!sQTY
                            myListitem.SubItems.Add(myTempRecordSet1!sOURCODE)
                            myListitem.SubItems.Add(myTempRecordSet1!sSHORTDESC)
                            myListitem.SubItems.Add(myTempRecordSet1!rRANGENAME)
                            myListitem.SubItems.Add(myTempRecordSet1!cNAME)
                            myListitem.SubItems.Add(myTempRecordSet1!SYSID)

                            lvOther.Items.AddRange(New ListViewItem() {myListitem})
                    End Select

                    myTempRecordSet1.MoveNext()
                Loop

            End If
            ' Shows the summed quantity, not the row count: two rows of qty 3 and 4 give "Handles
            ' (7)".
            lblHandles.Text = "Handles (" & myHandleNum.ToString & ")"
            lblOther.Text = "Other (" & myOtherNum.ToString & ")"
            myTempRecordSet1.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Getting the Exploded Boughtin Items.", "Error", False, False)
        End Try
    End Sub
#End Region

#Region "print exploded summary labels"
    ''' <summary>
    ''' Starts one PrintDocument for each checked row, handles first and then other items. Before
    ''' each job it points myExplodedLV at the row's list and selects the row, so the page handler
    ''' can find that row. Paper size is copied from a new PrintDialog's default printer settings.
    ''' </summary>
    Private Sub btnPrintExploded_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles btnPrintExploded.Click
        Dim myCancel As Boolean = False
        Dim myPrintDialog As New PrintDialog
        ' Both lists are checked, so printing is refused only when both are empty.
        If lvHandles.Items.Count = 0 And lvOther.Items.Count = 0 Then
            myCancel = True
            cMsgBoxOK("Ok", "There are no Items to Print Labels for.", "No Items", False, False)

        End If
        If Not myCancel Then
            ' cMsgBox returns 1 for the first button, "Yes", and only that continues.
            If cMsgBox("Yes", "No", "Continue to Print Labels for All Ticked Items?", _
                "Confirm Label Print", False, False) = 1 Then
                Try


                    Dim myLVItem As New ListViewItem

                    For Each myLVItem In lvHandles.Items
                        If myLVItem.Checked Then
                            myExplodedLV = lvHandles
                            myLVItem.Selected = True
                            Dim pkListPrintDoc As New PrintDocument()
                            pkListPrintDoc.DocumentName = "Printing all Barcodes"
                            pkListPrintDoc.DefaultPageSettings.PaperSize = myPrintDialog.PrinterSettings.DefaultPageSettings.PaperSize
                            AddHandler pkListPrintDoc.PrintPage, AddressOf Me.PrintDocumentOnPrintPageFromDLL_ExplodedLabel
                            pkListPrintDoc.Print()
                        End If

                    Next

                    For Each myLVItem In lvOther.Items
                        If myLVItem.Checked Then
                            myExplodedLV = lvOther
                            myLVItem.Selected = True
                            Dim pkListPrintDoc As New PrintDocument()
                            pkListPrintDoc.DocumentName = "Printing all Barcodes"
                            pkListPrintDoc.DefaultPageSettings.PaperSize = myPrintDialog.PrinterSettings.DefaultPageSettings.PaperSize
                            AddHandler pkListPrintDoc.PrintPage, AddressOf Me.PrintDocumentOnPrintPageFromDLL_ExplodedLabel
                            pkListPrintDoc.Print()
                        End If

                    Next
                    ' Selections set while printing are cleared afterwards. Setting myExplodedLV
                    ' to Nothing also makes the tick menu cancel until one of the lists takes
                    ' focus again.
                    lvHandles.SelectedItems.Clear()
                    lvOther.SelectedItems.Clear()
                    myExplodedLV = Nothing 'may not be necessary but reduces jeopardy



                Catch ex As System.Exception
                    cMsgBoxOK("Ok", "There was an Error Printing the Items.", "Error", False, False)
                End Try

            End If
        End If
    End Sub

#End Region

#Region "tick all utilities"
    ''' <summary>
    ''' Sets Checked on every item of the list given. If myLV is Nothing, the For Each throws, the
    ''' empty catch swallows it, and nothing changes.
    ''' </summary>
    Private Sub Tick(ByVal myTickVal As Boolean, _
                        ByVal myLV As ListView)
        Try

            Dim myItem As ListViewItem

            For Each myItem In myLV.Items
                myItem.Checked = myTickVal
            Next
        Catch ex As Exception

        End Try

    End Sub
    Private Sub tsTickAll_Click(ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles tsTickAll.Click
        ' Applies to whichever list last gained focus, through myExplodedLV.
        Tick(True, myExplodedLV)
    End Sub
    Private Sub tsUnTickAll_Click(ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles tsUnTickAll.Click
        Tick(False, myExplodedLV)
    End Sub
    Private Sub cmsTickItems_Opened(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles cmsTickItems.Opened
    End Sub
    ''' <summary>
    ''' Stops the tick menu from opening when no exploded list is captured, so Tick is never asked
    ''' to act on an empty reference.
    ''' </summary>
    Private Sub cmsTickItems_Opening(ByVal sender As Object, _
            ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsTickItems.Opening
        If myExplodedLV Is Nothing Then
            e.Cancel = True
        End If
    End Sub
#End Region

#Region "Infrastructure Code"
    ''' <summary>
    ''' The focus handlers here set myExplodedLV on GotFocus and clear it on LostFocus, which
    ''' decides whether the tick menu opens and which list it ticks.
    ''' </summary>
    Private Sub lvHandles_GotFocus(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles lvHandles.GotFocus
        'capture listview for Tick All Context Menu
        myExplodedLV = lvHandles
    End Sub
    Private Sub lvHandles_LostFocus(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles lvHandles.LostFocus
        'capture listview for Tick All Context Menu
        myExplodedLV = Nothing
    End Sub
    Private Sub lvHandles_SelectedIndexChanged(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles lvHandles.SelectedIndexChanged

    End Sub

    Private Sub lvOther_GotFocus(ByVal sender As Object, _
       ByVal e As System.EventArgs) Handles lvOther.GotFocus
        'capture listview for Tick All Context Menu
        myExplodedLV = lvOther
    End Sub
    Private Sub lvOther_LostFocus(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles lvOther.LostFocus
        'capture listview for Tick All Context Menu
        myExplodedLV = Nothing
    End Sub
    Private Sub lvOther_SelectedIndexChanged(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles lvOther.SelectedIndexChanged

    End Sub

#End Region

#Region "touch screen"
    Private Sub txtFindOrder_TextChanged(ByVal sender As System.Object, _
                           ByVal e As System.EventArgs) Handles txtFindOrder.TextChanged

    End Sub
#End Region

#Region "Mark Phantom Items as despatched"
    ''' <summary>
    ''' Both refresh timers are stopped while rows are changed so that a timed reload does not run
    ''' mid-loop. Rows whose subitem 16 is "4", "18" or "19" get sDETPROG set to cnstDELNOTSIGNED in
    ''' the database and in subitem 15, and are recoloured. Afterwards the order detail is reloaded,
    ''' the timers resume unless chkHoldRef is ticked, and assembled units are recalculated.
    ''' </summary>
    Private Sub btnDispPhantom_Click(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles btnDispPhantom.Click
        If cMsgBox("Yes", "No", "Mark Phantom Items as being Despatched?", "Confirm Change", False, False) = 1 Then
            myUpdateOrdProg = True
            tRefresh.Enabled = False
            tRefreshItems.Enabled = False
            Try
                ' The colour checks run in order, so a row whose subitem 17 is "False" ends dark
                ' blue even when subitem 13 is "Yes". The counter is a Short, so more than 32767
                ' rows overflows into the catch.
                For i As Short = 0 To lviewItems.Items.Count - 1
                    ' Subitem 14 holds the detail line's SYSID, which is the key for the update.
                    If lviewItems.Items.Item(i).SubItems(16).Text = "4" Or lviewItems.Items.Item(i).SubItems(16).Text = "18" Or lviewItems.Items.Item(i).SubItems(16).Text = "19" Then
                        UpdateData("s3ORDERDETAIL", "sDETPROG", cnstDELNOTSIGNED, "SYSID=" & lviewItems.Items.Item(i).SubItems(14).Text)
                        lviewItems.Items.Item(i).SubItems(15).Text = cnstDELNOTSIGNED
                        lviewItems.Items.Item(i).ForeColor = Color.White
                        lviewItems.Items.Item(i).BackColor = Color.DeepSkyBlue
                        If lviewItems.Items.Item(i).SubItems(13).Text = "Yes" Then
                            lviewItems.Items.Item(i).ForeColor = Color.Black
                            lviewItems.Items.Item(i).BackColor = Color.DeepSkyBlue
                        End If
                        If lviewItems.Items.Item(i).SubItems(17).Text = "False" Then
                            lviewItems.Items.Item(i).ForeColor = Color.DarkBlue
                            lviewItems.Items.Item(i).BackColor = Color.DeepSkyBlue
                        End If
                    End If
                Next
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Marking the Phantom Items as Despatched.", "Error", False, False)
            End Try
            ' This runs even after an error, so the list is rebuilt from the database and shows
            ' only the changes that were saved.
            GetOrdDetail(myOrderNo)
            ' The timers are enabled again only when the hold-refresh box is unticked.
            tRefresh.Enabled = Not chkHoldRef.Checked
            tRefreshItems.Enabled = Not chkHoldRef.Checked
            CalcAssembledUnits()
        End If

    End Sub
#End Region

#Region "Print Worktop Label"
    'uses list box values from selected items and other
    Private Sub PrintDocumentOnPrintPageFromDLL_WorkTopLabel(ByVal sender As System.Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        ' Draws one worktop label for the first selected row of lviewItems at the vertical offset
        ' myPrintDown. With no row selected, SelectedItems.Item(0) throws, and there is no catch
        ' here. HasMorePages is never set, so each print job is one page.
        Dim g As Graphics = ppea.Graphics
        ' Millimetre units make every x position (3, 100, 110) and every step of myPrintDown (15,
        ' then 3) a distance in mm.
        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1.0F
        ' Get Fonts

        Dim drawFontBold As Font = New Font(lblFont.Font, FontStyle.Bold)
        Dim drawFont As Font = New Font(lblFont.Font, FontStyle.Regular)
        Dim myBarcode As Barcode = New Barcode()
        myBarcode.ShowText = False
        myBarcode.BarHeightCM = 1.3
        myBarcode.XDimensionMILS = 13

        myBarcode.RefreshImage()
        'end barcode
        Dim myBarcode1 As Barcode = New Barcode()
        myBarcode1.ShowText = False
        myBarcode1.BarHeightCM = 1.3
        myBarcode1.XDimensionMILS = 13
        'populate the barcode
        myBarcode1.RefreshImage()
        ' The left barcode encodes the order number only.
        myBarcode.DataToEncode = myOrderNo
        myBarcode.RefreshPrinterDPI()
        'save the image to a Metafile
        Dim myCode As System.Drawing.Imaging.Metafile = myBarcode.Picture
        ' The right barcode joins subitems 14, 2 and 0 with "|". For example, SYSID 501, range
        ' text Oak and quantity 3 encode "501|Oak|3".
        myBarcode1.DataToEncode = _
            lviewItems.SelectedItems.Item(0).SubItems(14).Text & "|" & _
            lviewItems.SelectedItems.Item(0).SubItems(2).Text & "|" & _
            lviewItems.SelectedItems.Item(0).SubItems(0).Text
        myBarcode1.RefreshPrinterDPI()
        'save the image to a Metafile
        Dim myCode1 As System.Drawing.Imaging.Metafile = myBarcode1.Picture
        Dim myQTY, myRANGE, myRANGE1, myNOTE As String
        Dim myXX As Integer
        Dim myALIAS As String

        ' CInt throws if subitem 0 is not numeric, which stops this page.
        myXX = CInt(lviewItems.SelectedItems.Item(0).SubItems(0).Text)
        myRANGE = lviewItems.SelectedItems.Item(0).SubItems(2).Text
        myRANGE1 = lviewItems.SelectedItems.Item(0).SubItems(3).Text
        myNOTE = lviewItems.SelectedItems.Item(0).SubItems(10).Text
        ' When GetRangeAliasName returns a non-empty alias for subitem 10, the alias is printed in
        ' its place.
        myALIAS = GetRangeAliasName(myNOTE)
        If myALIAS <> "" Then
            myNOTE = myALIAS
        End If
        myQTY = lviewItems.SelectedItems.Item(0).SubItems(9).Text


        g.DrawImage(myCode, 3, myPrintDown)
        g.DrawImage(myCode1, 100, myPrintDown)
        myPrintDown = myPrintDown + 15
        g.DrawString("Order No: SO" & myOrderNo.ToString, drawFontBold, Brushes.Black, _
                    3, myPrintDown)
        g.DrawString(myRANGE & " X " & myXX.ToString & " (" & _
            lviewItems.SelectedItems.Item(0).SubItems(4).Text & ")", drawFontBold, Brushes.Black, _
         110, myPrintDown)
        myPrintDown = myPrintDown + 3
        g.DrawString("Customer Ref: " & txtCustRef.Text, drawFont, Brushes.Black, _
            3, myPrintDown)
        g.DrawString(myRANGE1, drawFont, Brushes.Black, _
            110, myPrintDown)
        myPrintDown = myPrintDown + 3
        g.DrawString("Customer: " & txtCustName.Text, drawFont, Brushes.Black, _
            3, myPrintDown)
        g.DrawString(myNOTE, drawFont, Brushes.Black, _
            110, myPrintDown)
        myPrintDown = myPrintDown + 3
        g.DrawString(txtDelName.Text, drawFont, Brushes.Black, _
                    3, myPrintDown)
        g.DrawString(myQTY, drawFont, Brushes.Black, _
            110, myPrintDown)
        myPrintDown = myPrintDown + 3
        g.DrawString("Del Date: " & txtActDelDate.Text, drawFont, Brushes.Black, _
           3, myPrintDown)
    End Sub
    ''' <summary>
    ''' Resets the shared print state before printing: mode "ALL", offset 2 mm, start 0 and no
    ''' further pages. It then prints every worktop label through the all-labels page handler.
    ''' </summary>
    Private Sub tsPrintAllWtops_Click(ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles tsPrintAllWtops.Click
        myPrintMode = "ALL"
        myPrintDown = 2
        myPrintStart = 0
        myPrintMorePages = False
        Dim pkListPrintDoc As New PrintDocument()
        Dim myPrintDialog As New PrintDialog
        pkListPrintDoc.DocumentName = "All Worktop Labels"
        pkListPrintDoc.DefaultPageSettings.PaperSize = myPrintDialog.PrinterSettings.DefaultPageSettings.PaperSize
        AddHandler pkListPrintDoc.PrintPage, AddressOf Me.PrintDocumentOnPrintPageFromDLL_AllWorkTopLabels

        Try
            ' The two branches differ only in whether the label printer name is applied. An empty
            ' cnstLBLPRINTER leaves the document on the printer it starts with.
            If cnstLBLPRINTER <> "" Then
                pkListPrintDoc.PrinterSettings.PrinterName = cnstLBLPRINTER
                pkListPrintDoc.Print()
            Else
                pkListPrintDoc.Print()
            End If
        Catch ex As System.Exception
            ' The retry goes to the default printer, and a second failure shows a message.
            Try
                ' The printer name is taken from a new PrintDialog, which holds the default
                ' printer.
                pkListPrintDoc.PrinterSettings.PrinterName = myPrintDialog.PrinterSettings.PrinterName
                pkListPrintDoc.Print()
            Catch ex2 As System.Exception
                cMsgBoxOK("Ok", "There was an Error Printing the Labels.", "Error", False, False)
            End Try
        End Try
    End Sub

#End Region

End Class
