' Prints item labels for the selected order line, either from the main item list or from the
' exploded list, and keeps the order's item statuses, missing parts and search controls in step
' with the database. Both label handlers read the first selected row, encode two barcodes, swap
' the range name for a customer alias when one exists and draw text at fixed millimetre positions.
' The bulk status menus stop both refresh timers, write each row through UpdateData and recolour
' it, then reload through GetOrdDetail before restoring the timers from chkHoldRef. Missing parts
' are ticked in their own panel and inserted row by row into s3ORDERMISSING, and the factory order
' prints as a report filtered to this order.
Imports ADODB
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports IDAutomation.Windows.Forms.LinearBarCode
Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrintPage handler for a main-list label. SelectedItems(0) throws when nothing is selected,
    ''' so a row must be selected before printing starts. The item barcode joins columns 14, 2 and 0
    ''' with pipes: a row with ID 1234, product "Desk" and quantity 3 encodes "1234|Desk|3". The
    ''' order barcode carries only the order number.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL_Label(ByVal sender As Object, ByVal ppea As PrintPageEventArgs)
        Barcode2.DataToEncode = lviewItems.SelectedItems(0).SubItems(14).Text & "|" & _
        lviewItems.SelectedItems(0).SubItems(2).Text & "|" & _
        lviewItems.SelectedItems(0).SubItems(0).Text

        Barcode3.DataToEncode = myOrderNo.ToString
        Dim graph As Graphics = ppea.Graphics
        ' With millimetres and scale 1, every x and y passed to DrawImage and DrawString below is
        ' a distance in millimetres from the page origin.
        graph.PageUnit = GraphicsUnit.Millimeter
        graph.PageScale = 1
        Dim font8pt25Regular As New Font("Tahoma", 9.75, FontStyle.Regular)
        Dim font9Bold As New Font("Tahoma", 13, FontStyle.Bold)
        Dim font6Regular As New Font("Tahoma", 8, FontStyle.Regular)

        ' Both barcode controls are refreshed against the printer before their Picture metafiles
        ' are taken for drawing.
        Barcode2.RefreshPrinterDPI()
        Barcode3.RefreshPrinterDPI()
        Dim imagemeta As Metafile = Barcode2.Picture
        Dim imagemeta2 As Metafile = Barcode3.Picture
        ' The order barcode sits at 23 mm, between the delivery block and the product lines at 37
        ' mm. The item barcode goes at 50 mm, below the customer part reference.
        graph.DrawImage(imagemeta2, 0, 23)
        graph.DrawImage(imagemeta, 0, 50)

        ' Implicit conversion from the quantity column: text that is not a whole number raises an
        ' exception inside the print handler.
        Dim ordqty As Integer = lviewItems.SelectedItems(0).SubItems(0).Text
        Dim prodname As String = lviewItems.SelectedItems(0).SubItems(2).Text
        Dim prodcol As String = lviewItems.SelectedItems(0).SubItems(3).Text
        Dim ourrange As String = lviewItems.SelectedItems(0).SubItems(10).Text

        ' The range name is replaced only when a non-empty alias comes back. An empty result,
        ' which includes any lookup error, keeps the list's own range text.
        Dim myRangeAlias As String = GetRangeAliasName(ourrange)
        If myRangeAlias <> "" Then ourrange = myRangeAlias

        Dim cusptref As String = lviewItems.SelectedItems(0).SubItems(9).Text

        Dim myItemID As String = lviewItems.SelectedItems(0).SubItems(14).Text

        graph.DrawString("Order No:SO" & myOrderNo.ToString, font9Bold, Brushes.Black, 2, 4)
        ' The item's position in the order is printed in brackets beside the order number. It
        ' shows "E" when the position lookup fails.
        graph.DrawString("(" & GetItemPos(myItemID, myOrderNo) & ")", font9Bold, Brushes.Black, 70, 4)
        graph.DrawString("Customer Ref:" & txtCustRef.Text, font8pt25Regular, Brushes.Black, 2, 9)
        graph.DrawString("Customer:" & txtCustName.Text, font8pt25Regular, Brushes.Black, 2, 12)
        ' A delivery name longer than 41 characters is split over two 8-point lines, and the date
        ' moves down 3 mm. For example, a 50-character name prints characters 1–41 at 16 mm, 42–50
        ' at 19 mm and the date at 22 mm instead of 19 mm.
        If Len(txtDelName.Text) > 41 Then
            graph.DrawString(Mid(txtDelName.Text, 1, 41), font6Regular, Brushes.Black, 2, 16)
            graph.DrawString(Mid(txtDelName.Text, 42, Len(txtDelName.Text)), font6Regular, Brushes.Black, 2, 19)
            graph.DrawString("Del Date:" & txtActDelDate.Text, font8pt25Regular, Brushes.Black, 2, 22)
        Else
            graph.DrawString(txtDelName.Text, font6Regular, Brushes.Black, 2, 16)
            graph.DrawString("Del Date:" & txtActDelDate.Text, font8pt25Regular, Brushes.Black, 2, 19)
        End If

        graph.DrawString(prodname & " X " & ordqty.ToString, font9Bold, Brushes.Black, 2, 37)

        graph.DrawString(prodcol, font8pt25Regular, Brushes.Black, 2, 42)
        graph.DrawString(ourrange, font8pt25Regular, Brushes.Black, 2, 45)
        graph.DrawString(cusptref, font8pt25Regular, Brushes.Black, 2, 48)
        ' The metafiles and fonts are created anew on every page call, so they are disposed of
        ' here once drawing is finished.
        imagemeta.Dispose()
        imagemeta2.Dispose()
        font8pt25Regular.Dispose()
        font9Bold.Dispose()
        font6Regular.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the customer's alias for a range name, or "" when there is none. A customer-specific
    ''' alias set is looked up first, and the customer type's set only when that finds nothing. The
    ''' range ID is then resolved from s3RANGES by name, and the alias text is read for that set and
    ''' range pair. Any exception is swallowed, leaving "".
    ''' </summary>
    Private Function GetRangeAliasName(ByVal sOurRange As String) As String
        GetRangeAliasName = ""
        Try
            Dim myAliasExists As Boolean = False
            Dim myAliasCusCusTypeID As Long = 0
            Dim myAliasName As String = ""
            Dim myAlias As String = ""
            ' GetID returning 0 is treated as "no record", which is why the zero test decides
            ' whether to fall back to the customer type.
            myAliasCusCusTypeID = GetID("SYSRANGEALIASCUSTTYPES", "agRANGEALIASCUSTTYPES", "iCUSTID=" & iCustID.ToString, myDad)
            If myAliasCusCusTypeID <> 0 Then
                myAliasExists = True
            Else
                myAliasCusCusTypeID = GetID("SYSRANGEALIASCUSTTYPES", "agRANGEALIASCUSTTYPES", "iCUSTTYPEID=" & iCustTypeID.ToString, myDad)
                If myAliasCusCusTypeID <> 0 Then myAliasExists = True
            End If
            If myAliasExists = True Then
                ' The range name passes through CheckString before it is placed inside the quoted
                ' literal of the WHERE clause.
                Dim myRangeID As Long = GetID("SYSID", "s3RANGES", "rRANGENAME='" & CheckString(sOurRange) & "'", myDad)
                GetRangeAliasName = GetText("vRANGEALIAS", "agRANGEALIASES", "SYSRANGEALIASCUSTTYPES=" & myAliasCusCusTypeID.ToString & _
                                    " AND iRANGEID=" & myRangeID.ToString, myDad)
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the 1-based position, as text, of an item among the order's non-exploded detail rows
    ''' in SYSID order. For rows 101, 105 and 110 and item "110", the loop advances twice and
    ''' returns "3". An item that is not found counts past every row and returns the row count plus
    ''' 1. An order with no rows returns "1", and any error returns "E".
    ''' </summary>
    Private Function GetItemPos(ByVal myItemID As String, ByVal myOrdNo As String) As String
        Dim myPos As Integer = 1
        Try
            Dim mySQL As String = ""
            Dim myData As New Recordset

            ' ISNULL treats a missing sEXPLODED as 'False', so rows never flagged are counted.
            ' This matches the exploded filter in the factory order report's selection formula.
            mySQL = "SELECT SYSID FROM s3ORDERDETAIL WHERE sORDERID=" & myOrdNo & " AND ISNULL(sEXPLODED,'False')='False' ORDER BY SYSID"
            myData.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If myData.RecordCount > 0 Then
                myData.MoveFirst()
                Do While Not myData.EOF
                    ' The comparison is on text, so myItemID must match the SYSID exactly as it
                    ' converts to a string. For example, "0110" would not match 110.
                    If myData.Fields.Item("SYSID").Value.ToString = myItemID Then
                        Exit Do
                    Else
                        myData.MoveNext()
                        myPos += 1
                    End If
                Loop
            End If
            myData.Close()
        Catch Ex As Exception
            Return "E"
        End Try
        Return myPos.ToString
    End Function
    ''' <summary>
    ''' PrintPage handler for a label taken from the exploded list. It uses the same layout and
    ''' positions as the main label, but reads different columns: barcode 5|1|0, colour 2, range 3
    ''' and part reference 4. It prints no item position.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL_ExplodedLabel(ByVal sender As Object, ByVal ppea As PrintPageEventArgs)
        Barcode2.DataToEncode = myExplodedLV.SelectedItems(0).SubItems(5).Text & "|" & _
             myExplodedLV.SelectedItems(0).SubItems(1).Text & "|" & _
             myExplodedLV.SelectedItems(0).SubItems(0).Text

        Barcode3.DataToEncode = myOrderNo.ToString
        Dim graph As Graphics = ppea.Graphics
        graph.PageUnit = GraphicsUnit.Millimeter
        graph.PageScale = 1
        Dim font8pt25Regular As New Font("Tahoma", 9.75, FontStyle.Regular)
        Dim font9Bold As New Font("Tahoma", 13, FontStyle.Bold)
        Dim font6Regular As New Font("Tahoma", 8, FontStyle.Regular)

        Barcode2.RefreshPrinterDPI()
        Barcode3.RefreshPrinterDPI()
        Dim imagemeta As Metafile = Barcode2.Picture
        Dim imagemeta2 As Metafile = Barcode3.Picture
        graph.DrawImage(imagemeta2, 0, 23)
        graph.DrawImage(imagemeta, 0, 50)

        Dim ordqty As Integer = myExplodedLV.SelectedItems(0).SubItems(0).Text
        Dim prodname As String = myExplodedLV.SelectedItems(0).SubItems(1).Text
        Dim prodcol As String = myExplodedLV.SelectedItems(0).SubItems(2).Text
        Dim ourrange As String = myExplodedLV.SelectedItems(0).SubItems(3).Text
        Dim myRangeAlias As String = GetRangeAliasName(ourrange)
        If myRangeAlias <> "" Then ourrange = myRangeAlias
        Dim cusptref As String = myExplodedLV.SelectedItems(0).SubItems(4).Text

        graph.DrawString("Order No:SO" & myOrderNo.ToString, font9Bold, Brushes.Black, 2, 4)
        graph.DrawString("Customer Ref:" & txtCustRef.Text, font8pt25Regular, Brushes.Black, 2, 9)
        graph.DrawString("Customer:" & txtCustName.Text, font8pt25Regular, Brushes.Black, 2, 12)
        If Len(txtDelName.Text) > 41 Then
            graph.DrawString(Mid(txtDelName.Text, 1, 41), font6Regular, Brushes.Black, 2, 16)
            graph.DrawString(Mid(txtDelName.Text, 42, Len(txtDelName.Text)), font6Regular, Brushes.Black, 2, 19)
            graph.DrawString("Del Date:" & txtActDelDate.Text, font8pt25Regular, Brushes.Black, 2, 22)
        Else
            graph.DrawString(txtDelName.Text, font6Regular, Brushes.Black, 2, 16)
            graph.DrawString("Del Date:" & txtActDelDate.Text, font8pt25Regular, Brushes.Black, 2, 19)
        End If

        graph.DrawString(prodname & " X " & ordqty.ToString, font9Bold, Brushes.Black, 2, 37)

        graph.DrawString(prodcol, font8pt25Regular, Brushes.Black, 2, 42)
        graph.DrawString(ourrange, font8pt25Regular, Brushes.Black, 2, 45)
        graph.DrawString(cusptref, font8pt25Regular, Brushes.Black, 2, 48)
        imagemeta.Dispose()
        imagemeta2.Dispose()
        font8pt25Regular.Dispose()
        font9Bold.Dispose()
        font6Regular.Dispose()
    End Sub
    ''' <summary>
    ''' After a Yes (cMsgBox returning 1), every row in the list is set to picked in s3ORDERDETAIL
    ''' and in column 15. The timers are stopped first so a refresh cannot reload the list while the
    ''' loop is indexing it. A failed row is flagged and the loop carries on, so some rows may be
    ''' updated while others are not.
    ''' </summary>
    Private Sub cmsAllPicked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsAllPicked.Click
        If cMsgBox("Yes", "No", "Change All Items Status to Picked?", "Confirm Change", False, False) = 1 Then
            myUpdateOrdProg = True
            tRefresh.Enabled = False
            tRefreshItems.Enabled = False
            Dim bSaveFailed As Boolean = False
            For i As Int16 = 0 To lviewItems.Items.Count - 1
                Try
                    ' CLng makes the WHERE clause a plain number. A non-numeric SYSID throws, and
                    ' that row is skipped by the Catch while the rest continue.
                    UpdateData("s3ORDERDETAIL", "sDETPROG", cnstPICKED, "SYSID=" & CLng(lviewItems.Items(i).SubItems(14).Text).ToString)
                    lviewItems.Items(i).SubItems(15).Text = cnstPICKED

                    ' Picked rows get a red background. The text is white by default, black when
                    ' column 13 is "Yes" and dark blue when column 17 is "False". The column 17
                    ' check runs last, so dark blue wins when both apply.
                    lviewItems.Items(i).ForeColor = Color.White
                    lviewItems.Items(i).BackColor = Color.Red
                    If lviewItems.Items(i).SubItems(13).Text = "Yes" Then
                        lviewItems.Items(i).ForeColor = Color.Black
                        lviewItems.Items(i).BackColor = Color.Red
                    End If
                    If lviewItems.Items(i).SubItems(17).Text = "False" Then
                        lviewItems.Items(i).ForeColor = Color.DarkBlue
                        lviewItems.Items(i).BackColor = Color.Red
                    End If
                Catch ex As Exception
                    bSaveFailed = True
                End Try
            Next
            If bSaveFailed Then
                cMsgBoxOK("Ok", "There was an Error Updating the Item Status.", "Error", False, False)
            Else
                ' The order-level progress changes only when every row update succeeded. After any
                ' failure, only the message is shown.
                UpdateOrderProgress(cnstPICKED)
            End If
            ' The list is reloaded from the database whatever happened, so its rows end up showing
            ' stored values rather than only the colours set in the loop.
            GetOrdDetail(myOrderNo)
            ' The timers come back on only when the hold-refresh box is clear, so the user's hold
            ' setting survives the bulk change.
            tRefresh.Enabled = Not chkHoldRef.Checked
            tRefreshItems.Enabled = Not chkHoldRef.Checked
            CalcAssembledUnits()
        End If
    End Sub
    ''' <summary>
    ''' Builds and runs an INSERT from three pieces of text. myFields and myValues must already be
    ''' comma-separated SQL lists, with any quoting done by the caller. The local myDad copies the
    ''' form field only to reach its OleDb connection, and the ExecuteScalar result is discarded.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim mySQL As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim myData As New OleDb.OleDbCommand
        Dim myDad As frmBellerophon = Me.myDad
        myData.CommandText = mySQL
        myData.Connection = myDad.myOleConnection
        myData.ExecuteScalar()
    End Sub
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        ' mySetVal is placed after "=" exactly as passed, with no quoting added here. A text value
        ' therefore has to arrive already formatted as an SQL literal.
        Dim mySQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myData As New OleDb.OleDbCommand
        Dim myDad As frmBellerophon = Me.myDad
        myData.CommandText = mySQL
        myData.Connection = myDad.myOleConnection
        myData.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Deletes the rows matching myWhere. Because WHERE is always appended, an empty myWhere leaves
    ''' an incomplete statement that the provider rejects.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim mySQL As String = "DELETE FROM " & myTable & " WHERE " & myWhere
        Dim myData As New OleDb.OleDbCommand
        Dim myDad As frmBellerophon = Me.myDad
        myData.CommandText = mySQL
        myData.Connection = myDad.myOleConnection
        myData.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Works the same way as the picked handler, but writes cnstASSEMBLED and colours rows orange.
    ''' The same text-colour rules apply, with column 17 taking precedence over column 13.
    ''' </summary>
    Private Sub cmsAllAssembly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsAllAssembly.Click
        If cMsgBox("Yes", "No", "Change All Items Status to Assembly?", "Confirm Change", False, False) = 1 Then
            myUpdateOrdProg = True
            tRefresh.Enabled = False
            tRefreshItems.Enabled = False
            Dim bSaveFailed As Boolean = False
            For i As Int16 = 0 To lviewItems.Items.Count - 1
                Try
                    UpdateData("s3ORDERDETAIL", "sDETPROG", cnstASSEMBLED, "SYSID=" & CLng(lviewItems.Items(i).SubItems(14).Text).ToString)
                    lviewItems.Items(i).SubItems(15).Text = cnstASSEMBLED
                    lviewItems.Items(i).ForeColor = Color.White
                    lviewItems.Items(i).BackColor = Color.Orange
                    If lviewItems.Items(i).SubItems(13).Text = "Yes" Then
                        lviewItems.Items(i).ForeColor = Color.Black
                        lviewItems.Items(i).BackColor = Color.Orange
                    End If
                    If lviewItems.Items(i).SubItems(17).Text = "False" Then
                        lviewItems.Items(i).ForeColor = Color.DarkBlue
                        lviewItems.Items(i).BackColor = Color.Orange
                    End If
                Catch ex As Exception
                    bSaveFailed = True
                End Try
            Next
            If bSaveFailed Then
                cMsgBoxOK("Ok", "There was an Error Updating the Item Status.", "Error", False, False)
            Else
                UpdateOrderProgress(cnstASSEMBLED)
            End If
            GetOrdDetail(myOrderNo)
            tRefresh.Enabled = Not chkHoldRef.Checked
            tRefreshItems.Enabled = Not chkHoldRef.Checked
            CalcAssembledUnits()
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as the picked handler, but writes cnstPACKED and colours rows lime green.
    ''' When chkLblonPack is ticked, it also triggers label printing for all items.
    ''' </summary>
    Private Sub cmsAllPacked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsAllPacked.Click
        If cMsgBox("Yes", "No", "Change All Items Status to Packed?", "Confirm Change", False, False) = 1 Then
            myUpdateOrdProg = True
            tRefresh.Enabled = False
            tRefreshItems.Enabled = False
            Dim bSaveFailed As Boolean = False
            For i As Int16 = 0 To lviewItems.Items.Count - 1
                Try
                    UpdateData("s3ORDERDETAIL", "sDETPROG", cnstPACKED, "SYSID=" & CLng(lviewItems.Items(i).SubItems(14).Text).ToString)
                    lviewItems.Items(i).SubItems(15).Text = cnstPACKED
                    lviewItems.Items(i).ForeColor = Color.White
                    lviewItems.Items(i).BackColor = Color.LimeGreen
                    If lviewItems.Items(i).SubItems(13).Text = "Yes" Then
                        lviewItems.Items(i).ForeColor = Color.Black
                        lviewItems.Items(i).BackColor = Color.LimeGreen
                    End If

                    If lviewItems.Items(i).SubItems(17).Text = "False" Then
                        lviewItems.Items(i).ForeColor = Color.DarkBlue
                        lviewItems.Items(i).BackColor = Color.LimeGreen
                    End If
                Catch ex As Exception
                    bSaveFailed = True
                End Try
            Next
            If bSaveFailed Then
                cMsgBoxOK("Ok", "There was an Error Updating the Item Status.", "Error", False, False)
            Else
                UpdateOrderProgress(cnstPACKED)
            End If
            GetOrdDetail(myOrderNo)
            ' Printing is triggered after GetOrdDetail, so the labels come from the reloaded list
            ' rather than the rows edited in the loop.
            If chkLblonPack.Checked Then cmsAllItemsPrint.PerformClick()
            tRefresh.Enabled = Not chkHoldRef.Checked
            tRefreshItems.Enabled = Not chkHoldRef.Checked
            CalcAssembledUnits()
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter filters the order list to a single order SYSID. TryParse skips the search for
    ''' text that is not a whole number, such as pasted "12a".
    ''' </summary>
    Private Sub txtFindOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrder.KeyDown
        If txtFindOrder.Text <> "" Then
            If e.KeyValue = Keys.Enter Then
                Dim lFindOrderNo As Long
                If Long.TryParse(txtFindOrder.Text, lFindOrderNo) Then
                    PopList("", "AND s3ORDERS_1.SYSID=" & lFindOrderNo.ToString, "", "")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blocks every key except digits and backspace. Asc of backspace is 8, the same value as
    ''' Keys.Back, which the string comparison matches through implicit conversion. Enter is blocked
    ''' here too, but KeyDown has already run the search by then.
    ''' </summary>
    Private Sub txtFindOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrder.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Not Asc(e.KeyChar).ToString = Keys.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub btnColourKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColourKey.Click
        ' Centres the colour key panel on pOpts's size. For example, a 400-wide pOpts and a
        ' 200-wide key give Left = 200 − 100 = 100.
        pColourKey.Left = (pOpts.Width / 2) - (pColourKey.Width / 2)
        pColourKey.Top = (pOpts.Height / 2) - (pColourKey.Height / 2)
        pColourKey.Visible = True
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        pColourKey.Visible = False
    End Sub

    ''' <summary>
    ''' Each tick moves the From date to the current time and recalculates the date pickers from it.
    ''' </summary>
    Private Sub tRefreshDates_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tRefreshDates.Tick
        dtpFrom.Value = Now
        CalcDTPs()
    End Sub

    ''' <summary>
    ''' This menu item shows a message only and writes nothing to the database.
    ''' </summary>
    Private Sub cmsSendMissingParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsSendMissingParts.Click
        cMsgBoxOK("OK", "Contact your supervisior", "Missing Parts", False, False)
    End Sub

    Private Sub btnCancelMissing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelMissing.Click
        pMissingParts.Visible = False
    End Sub

    ''' <summary>
    ''' Inserts one s3ORDERMISSING row for each ticked part, using colour column 4, part column 3,
    ''' quantity column 5 and order column 6. An empty list shows the no-BOM message, while a list
    ''' with nothing ticked does nothing. An error stops the loop: earlier rows stay inserted, and
    ''' the panel remains open.
    ''' </summary>
    Private Sub btnSendMissing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMissing.Click
        If lviewMissingParts.Items.Count > 0 Then
            If lviewMissingParts.CheckedItems.Count > 0 Then
                If cMsgBox("Yes", "No", "Send these Missing/Damaged Parts to be Re-Cut?", "Confirm Send", False, False) = 1 Then
                    Try
                        Dim mySQL As String = ""
                        Dim myData As New Recordset
                        Dim myCMD As New OleDb.OleDbCommand
                        Dim myDad As frmBellerophon = Me.myDad
                        Dim i As Int16 = 0

                        For i = 0 To lviewMissingParts.Items.Count - 1
                            If lviewMissingParts.Items(i).Checked Then
                                ' OleDb binds "?" placeholders by position and ignores parameter
                                ' names, so the AddWithValue calls must keep the same order as the
                                ' column list.
                                mySQL = "INSERT INTO s3ORDERMISSING (COLORID,PARTID,QTY,ORDERID) VALUES (?,?,?,?)"
                                myCMD.CommandText = mySQL
                                ' The same command object is reused for every row, so last row's
                                ' parameters are cleared before new ones are added.
                                myCMD.Parameters.Clear()
                                myCMD.Parameters.AddWithValue("@COLORID", CLng(lviewMissingParts.Items(i).SubItems(4).Text))
                                myCMD.Parameters.AddWithValue("@PARTID", CLng(lviewMissingParts.Items(i).SubItems(3).Text))
                                ' The quantity is converted with CDec, so fractional quantities
                                ' are kept. Text that is not numeric throws and lands in the
                                ' Catch.
                                myCMD.Parameters.AddWithValue("@QTY", CDec(lviewMissingParts.Items(i).SubItems(5).Text))
                                myCMD.Parameters.AddWithValue("@ORDERID", CLng(lviewMissingParts.Items(i).SubItems(6).Text))
                                myCMD.Connection = myDad.myOleConnection
                                myCMD.ExecuteScalar()
                            End If
                        Next
                        pMissingParts.Visible = False
                        cMsgBoxOK("Ok", "The Ticked Parts were Sent.", "Send Complete", False, False)
                    Catch Ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Sending the Parts.", "Error", False, False)
                    End Try
                End If
            End If
        Else
            cMsgBoxOK("Ok", "Cannot Send as there is no BOM for this Item.", "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so e.NewValue is tested rather than the
    ''' item's Checked property. Ticked rows turn yellow and unticked rows misty rose.
    ''' </summary>
    Private Sub lviewMissingParts_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lviewMissingParts.ItemCheck
        If e.NewValue = CheckState.Checked Then
            Me.lviewMissingParts.Items(e.Index).BackColor = Color.Yellow
        Else
            Me.lviewMissingParts.Items(e.Index).BackColor = Color.MistyRose
        End If
    End Sub

    Private Sub TickAllPartsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickAllPartsToolStripMenuItem.Click
        TickMissingParts(True)
    End Sub
    ''' <summary>
    ''' Setting Checked on each row raises ItemCheck, so the tick-all and untick-all menus also
    ''' recolour every row.
    ''' </summary>
    Private Sub TickMissingParts(ByVal myCheckValue As Boolean)
        Dim i As Int16 = 0
        For i = 0 To lviewMissingParts.Items.Count - 1
            lviewMissingParts.Items(i).Checked = myCheckValue
        Next
    End Sub

    Private Sub UnTickAllPartsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnTickAllPartsToolStripMenuItem.Click
        TickMissingParts(False)
    End Sub

    Private Sub cboxMainType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxMainType.DropDown
        PopMainOrdType(Me.cboxMainType)
    End Sub
    ''' <summary>
    ''' Rebuilds the combo from s3ORDERTYPELEVEL1 on every drop-down, with "ALL" first and then each
    ''' lDESC. An empty table leaves the combo with no entries, not even "ALL". The loop runs
    ''' RecordCount times, which relies on the keyset cursor reporting an actual count.
    ''' </summary>
    Private Sub PopMainOrdType(ByRef myComboBox As ComboBox)
        Try
            Dim mySQL As String = ""
            Dim myData As New Recordset
            Dim i As Int16 = 0

            mySQL = "SELECT * FROM s3ORDERTYPELEVEL1"
            myData.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            myComboBox.Items.Clear()
            If myData.RecordCount > 0 Then
                myData.MoveFirst()
                myComboBox.Items.Add("ALL")
                For i = 1 To myData.RecordCount
                    myComboBox.Items.Add(myData.Fields.Item("lDESC").Value)
                    myData.MoveNext()
                Next
            End If
            myData.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Main Order Types.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Marking the key as handled stops typed input, so the value can only be picked from the list.
    ''' </summary>
    Private Sub cboxMainType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxMainType.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxMainType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxMainType.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' True enables both refresh timers and False stops them.
    ''' </summary>
    Private Sub PauseTimers(ByVal bEnabled As Boolean)
        tRefresh.Enabled = bEnabled
        tRefreshItems.Enabled = bEnabled
    End Sub

    ''' <summary>
    ''' The button is disabled for the whole print, which prevents a second click during it. It is
    ''' re-enabled after the Try block, so an error does not leave it disabled. An empty
    ''' cnstDOCPRINTER leaves the report's own printer setting in place.
    ''' </summary>
    Private Sub btnPrintFactOrd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintFactOrd.Click
        btnPrintFactOrd.Enabled = False
        Try
            Dim f As New frmCRView
            Dim rptMain As CrystalDecisions.CrystalReports.Engine.ReportDocument = GetReport("FACTORYORDER", Me.myDad)
            If cnstDOCPRINTER <> "" Then rptMain.PrintOptions.PrinterName = cnstDOCPRINTER
            f.crRPT.ReportSource = rptMain
            f.crRPT.Zoom(1)
            ' Limits the report to this order, its addresses flagged INVOICE = 'Y' whose
            ' DEFINVOICE is null or true, and detail rows whose sEXPLODED is null or false.
            Dim sSelection As String = "{s3ORDERS.SYSID} = " & Me.myOrderNo.ToString & " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and (isnull({s3CUSTOMERADDRESSES.DEFINVOICE}) or {s3CUSTOMERADDRESSES.DEFINVOICE}=true)"

            f.crRPT.SelectionFormula = sSelection
            f.crRPT.RefreshReport()
            ' Prints one collated copy. Passing 0 for both the start and end page prints every
            ' page.
            rptMain.PrintToPrinter(1, True, 0, 0)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Printing the Factory Order.", "Error", False, False)
        End Try
        btnPrintFactOrd.Enabled = True
    End Sub


End Class
