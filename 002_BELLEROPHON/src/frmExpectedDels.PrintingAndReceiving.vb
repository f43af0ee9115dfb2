' Prints barcode stock labels for ticked delivery items, marks ticked items as received, and
' handles the small menu, button and help events of the expected-deliveries screen. The day trees
' inside the panels of pSched share one node layout: root, group, order node, then either line
' nodes or a PO node whose children are the lines, each line node's Tag holding a s3POLINE SYSID.
' Printing and receiving pass the current line to the rest of the form through lblItemID.Text (and
' lblPONO.Text when receiving), so that label must be set before each PrintLabel or ReceiveItem
' call. All database work uses ADODB recordsets over myDad.myConnection.
Imports ADODB
Imports System.Math
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Drawing.Imaging

Partial Public Class frmExpectedDels
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Print-page handler for one label. It reads the PO line ID from lblItemID.Text, so the caller
    ''' must set that label before printing starts. It resolves the line's costing record, draws its
    ''' details as text in millimetres, and draws a barcode image below them.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As System.Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)

        Dim objGraphics As Graphics
        Dim objFont As System.Drawing.Font
        Dim objFont2 As System.Drawing.Font

        Dim objImage As Metafile
        Dim myTempID As String = ""

        ' First lookup maps the PO line to its s3STOCKRANGECOSTING SYSID. That ID becomes both the
        ' barcode content and the key for the detail query below.
        Dim mySQL As String = "SELECT s3STOCKRANGECOSTING.SYSID FROM         s3POLINE INNER JOIN s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE s3POLINE.SYSID = " & CLng(lblItemID.Text)
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection

        ' If the line has no costing row, MoveFirst throws; the error is shown and the page is
        ' left without drawing anything.
        Try
            rs.Open(mySQL)
            rs.MoveFirst()
            myTempID = rs("SYSID").Value.ToString
            rs.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error : " & ex.ToString, "Error on print label", True, True)
            Exit Sub

        End Try

        ' These defaults stay on the label when the detail query returns no row, because MoveFirst
        ' then throws and the empty Catch skips every field assignment.
        Dim myDesc As String = "na"
        Dim myCode As String = "na"
        Dim mySuppCode As String = "na"
        Dim mySuppName As String = "na"
        Dim myRange As String = "na"
        Dim myCostCode As String = "na"

        ' The barcode encodes the costing SYSID, not the PO line ID held in lblItemID.
        Barcode1.DataToEncode = myTempID
        mySQL = "SELECT     s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3RANGES.rRANGENAME, s3STOCKSUPPLIERS.sSUPPCODE, s3SUPPLIERS.sCOMPANYNAME FROM s3SUPPLIERS RIGHT OUTER JOIN s3STOCKSUPPLIERS ON s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN s3STOCKRANGECOSTING LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON  s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID WHERE s3STOCKRANGECOSTING.SYSID = " & CLng(myTempID)

        ' Outer joins mean a costing row with no description, supplier or range still returns one
        ' row; those missing columns come back as null and print as empty text after ToString.
        rs.Open(mySQL)
        Try
            rs.MoveFirst()
            myDesc = rs("sSHORTDESC").Value.ToString
            myCode = rs("sOURCODE").Value.ToString
            mySuppCode = rs("sSUPPCODE").Value.ToString
            mySuppName = rs("sCOMPANYNAME").Value.ToString
            myRange = rs("rRANGENAME").Value.ToString
        Catch ex As Exception

        End Try

        rs.Close()

        ' With PageUnit set to millimetres and a scale of 1, every coordinate below is in
        ' millimetres from the top-left of the printable area.
        objGraphics = ppea.Graphics
        objGraphics.PageUnit = GraphicsUnit.Millimeter
        objGraphics.PageScale = 1.0F
        ' New bold copies are built from the fonts of lFont and lFont2, so those controls act as
        ' font settings; the copies are disposed at the end of the page.
        objFont = New System.Drawing.Font(lFont.Font, FontStyle.Bold)
        objFont2 = New System.Drawing.Font(lFont2.Font, FontStyle.Bold)

        ' The printer DPI is refreshed before the picture is read so the barcode image is produced
        ' for the current printer.
        Barcode1.RefreshPrinterDPI()
        objImage = Barcode1.Picture

        ' Text occupies rows at 3, 10, 15, 20 and 25 mm, so the barcode is drawn at 30 mm, just
        ' below the last row, and 10 mm in from the left.
        objGraphics.DrawImage(objImage, 10, 30)

        objGraphics.DrawString(myCode, objFont2, Brushes.Black, 2, 3)

        objGraphics.DrawString(myDesc, objFont, Brushes.Black, 2, 10)
        objGraphics.DrawString("SUP CODE: " & mySuppCode, objFont, Brushes.Black, 2, 15)
        objGraphics.DrawString("SUP NAME: " & mySuppName, objFont, Brushes.Black, 2, 20)
        objGraphics.DrawString("RANGE   : " & myRange, objFont, Brushes.Black, 2, 25)

        ' Only the two fonts created in this handler are disposed; the Graphics object belongs to
        ' the print event.
        objFont.Dispose()
        objFont2.Dispose()

    End Sub

    ''' <summary>
    ''' Prints labels for every ticked line in every day tree after the user confirms, then clears
    ''' the ticks. The button stays disabled while it runs so a second click cannot start another
    ''' pass.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        'loop through panel, find treeview and get ticked nodes (Labels and POs)

        If Not s3GBCode.cMsgBox("Yes", "No", "Print Labels for Ticked Items?", "Please Confirm", False, False) = 1 Then Exit Sub

        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Dim myPrinted As Boolean = False
        Dim myc As Control = Nothing
        Dim myCh As Control = Nothing
        Dim myTV As TreeView = Nothing
        Dim myNodeA As TreeNode = Nothing
        Dim myNodeB As TreeNode = Nothing
        Dim myNodeC As TreeNode = Nothing
        Dim myQty As Integer = 0
        Dim myType As Integer = 0
        ' Only TreeViews inside Panels directly under pSched are scanned; controls nested any
        ' deeper are not visited.
        For Each myc In pSched.Controls

            If TypeOf myc Is Panel Then

                For Each myCh In myc.Controls

                    If TypeOf myCh Is TreeView Then

                        myTV = CType(myCh, TreeView)

                        For Each myNodeA In myTV.Nodes

                            For Each myNodeB In myNodeA.Nodes

                                For Each myNodeC In myNodeB.Nodes

                                    ' A third-level node that has children is a PO node and its
                                    ' children are the lines; a childless third-level node is
                                    ' itself a line. Both branches apply the same label rule.
                                    If myNodeC.Nodes.Count > 0 Then 'PO
                                        Dim z As TreeNode
                                        For Each z In myNodeC.Nodes
                                            If z.Checked Then
                                                lblItemID.Text = z.Tag.ToString
                                                ' Stock type code 25 gets a single label. Any other
                                                ' type gets one label per unit of pQTYREC, so a
                                                ' received quantity of 3 calls PrintLabel three
                                                ' times, while 0 prints nothing although the item
                                                ' still counts as printed.
                                                myType = GetStockType(CInt(lblItemID.Text))
                                                If myType = 25 Then
                                                    PrintLabel()
                                                Else
                                                    ' lblItemID is set just before each PrintLabel call
                                                    ' because the print-page handler reads the line ID
                                                    ' from it.
                                                    myQty = s3GBCode.GetID("pQTYREC", "s3POLINE", "SYSID=" & z.Tag.ToString, myDad)
                                                    For i As Integer = 1 To myQty
                                                        PrintLabel()
                                                    Next
                                                End If

                                                myPrinted = True
                                            End If

                                        Next
                                    Else
                                        'treenode
                                        If myNodeC.Checked Then
                                            lblItemID.Text = myNodeC.Tag.ToString
                                            myType = GetStockType(CInt(lblItemID.Text))
                                            If myType = 25 Then
                                                PrintLabel()
                                            Else
                                                myQty = s3GBCode.GetID("pQTYREC", "s3POLINE", "SYSID=" & myNodeC.Tag.ToString, myDad)
                                                For i As Integer = 1 To myQty
                                                    PrintLabel()
                                                Next
                                            End If
                                            myPrinted = True
                                        End If

                                    End If

                                Next 'myNodeC

                            Next 'myNodeB


                        Next 'myNodeA
                        ' Ticks are cleared per tree once its nodes are processed, so a later run
                        ' does not reprint the same items.
                        ClearTicks(CType(myCh, TreeView), False)
                    End If 'treeview

                Next 'myCh

            End If 'panel

        Next 'myc
        Cursor.Current = Cursors.Default

        ' myPrinted is true when at least one ticked line node was found, whatever number of
        ' labels that produced.
        If myPrinted Then
            s3GBCode.cMsgBoxOK("Ok", "Labels for the Ticked Items were Printed.", "Success", False, False)
        Else
            s3GBCode.cMsgBoxOK("Ok", "There are no Items Ticked.", "No Ticked Items", False, False)
        End If

        btnPrint.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns the sTYPECODE of the stock type behind a PO line by joining the line through its
    ''' costing and description rows to s3STOCKTYPES. It returns 0 when no row matches, the code is
    ''' null, or the query fails.
    ''' </summary>
    Public Function GetStockType(ByVal myID As Integer) As Integer
        Dim myVal As Long = 0
        Dim mySQL As String = ""

        Dim rs As New ADODB.Recordset

        Try
            mySQL = "SELECT s3STOCKTYPES.sTYPECODE FROM s3STOCKTYPES RIGHT OUTER JOIN s3POLINE LEFT OUTER JOIN s3STOCKDESCRIPTION RIGHT OUTER JOIN s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE WHERE(s3POLINE.SYSID = " & myID & ")"
            ' Cursor type 1 is a keyset cursor, which makes RecordCount report a real count; a
            ' forward-only cursor would report -1 and the row check below would skip the value.
            rs.Open(mySQL, myDad.myConnection, 1, -1)
            If rs.RecordCount > 0 Then
                myVal = s3GBCode.FixNullInt(rs("sTYPECODE").Value)
            End If
            rs.Close()
        Catch ex As Exception
            ' Any database error is reported to the caller only as type 0, which callers treat
            ' like any type other than 25.
            myVal = 0

        End Try

        Return myVal

    End Function


    ''' <summary>
    ''' Receives every ticked, not yet received line in every day tree, then updates the colour of
    ''' each affected order node from what remains open in the database.
    ''' </summary>
    Private Sub btnRec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRec.Click
        If Not s3GBCode.cMsgBox("Yes", "No", "Receive Ticked Items?", "Please Confirm", False, False) = 1 Then Exit Sub

        btnRec.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Dim myReced As Boolean = False
        Dim myc As Control = Nothing
        Dim myCh As Control = Nothing
        Dim myTV As TreeView = Nothing
        Dim myNodeA As TreeNode = Nothing
        Dim myNodeB As TreeNode = Nothing
        Dim myNodeC As TreeNode = Nothing
        Dim myNodeD As TreeNode = Nothing
        ' myExp takes the date of the day column whose tree is being scanned, chosen by the tree's
        ' name below.
        Dim myExp As Date
        Dim myTVNm As String
        Dim myOrdType As String
        Dim myCheckedCount As Boolean = False

        For Each myc In pSched.Controls

            If TypeOf myc Is Panel Then

                For Each myCh In myc.Controls

                    If TypeOf myCh Is TreeView Then
                        myTV = CType(myCh, TreeView)
                        myTVNm = myTV.Name

                        ' Tree names tvMon to tvSat map to the matching day-date labels; the label
                        ' text is converted to a Date by implicit conversion.
                        If myTVNm = "tvMon" Then
                            myExp = lblMonDate.Text
                        ElseIf myTVNm = "tvTue" Then
                            myExp = lblTueDate.Text
                        ElseIf myTVNm = "tvWed" Then
                            myExp = lblWedDate.Text
                        ElseIf myTVNm = "tvThu" Then
                            myExp = lblThuDate.Text
                        ElseIf myTVNm = "tvFri" Then
                            myExp = lblFriDate.Text
                        ElseIf myTVNm = "tvSat" Then
                            myExp = lblSatDate.Text
                        End If


                        ' The third level here (myNodeC) is the order node whose Tag is the PO
                        ' number written to lblPONO and used in the remaining-lines count.
                        For Each myNodeB In myTV.Nodes

                            For Each myNodeC In myNodeB.Nodes
                                ' The flag is reset per PO node.
                                myCheckedCount = False
                                For Each myNodeD In myNodeC.Nodes

                                    If myNodeD.Nodes.Count > 0 Then 'PO

                                        Dim z As TreeNode
                                        For Each z In myNodeD.Nodes

                                            ' DarkGreen fore colour marks a line as already
                                            ' received, so such lines are skipped even when
                                            ' ticked.
                                            If z.ForeColor <> Color.DarkGreen Then 'not received yet!

                                                If z.Checked Then
                                                    myCheckedCount = True
                                                    lblItemID.Text = z.Tag.ToString
                                                    lblPONO.Text = myNodeC.Tag.ToString
                                                    ' lblItemID and lblPONO are set first because they
                                                    ' carry the current line and PO to the rest of the
                                                    ' form during receipt.
                                                    ReceiveItem(myTV, z.Tag.ToString, z, False)
                                                    myReced = True
                                                End If
                                            End If     'not received yet!
                                        Next

                                    Else    'scheduled or not
                                        If myNodeD.ForeColor <> Color.DarkGreen Then 'not received yet!
                                            'simple scheduled schedule without a PO
                                            If myNodeD.Checked Then
                                                myCheckedCount = True
                                                lblItemID.Text = myNodeD.Tag.ToString
                                                lblPONO.Text = myNodeC.Tag.ToString
                                                ReceiveItem(myTV, myNodeD.Tag.ToString, myNodeD, False)
                                                myReced = True
                                            End If
                                        End If   'not received yet!
                                    End If

                                Next  'myNodeD
                                ' Order colours change only when this order had at least one
                                ' ticked line and its scheduled day is today or earlier; later
                                ' days keep their colours.
                                If myCheckedCount Then
                                    If myExp.Date <= Now().Date Then 'sched date <= today

                                        ' Any line of the PO whose pSTATUS is not 'REC' keeps the
                                        ' order node silver, which marks a partly received order.
                                        If (s3GBCode.CondRecordCount(myDad, "s3POLINE", "pPONO=" & myNodeC.Tag.ToString & " AND pSTATUS <> 'REC'") > 0) Then 'there are other items still to be received
                                            myNodeC.BackColor = Color.Silver
                                        Else
                                            'blank node back color
                                            myNodeC.BackColor = myTV.BackColor
                                            ' When every line is received, a purple order node is
                                            ' recoloured by order type read from its tooltip:
                                            ' NORMAL becomes green, SERVICE red, any other value
                                            ' black.
                                            If myNodeC.ForeColor = Color.Purple Then
                                                myOrdType = GetOrdType(myNodeC.ToolTipText)

                                                If myOrdType = "NORMAL" Then
                                                    myNodeC.ForeColor = Color.Green
                                                ElseIf myOrdType = "SERVICE" Then
                                                    myNodeC.ForeColor = Color.Red
                                                Else
                                                    myNodeC.ForeColor = Color.Black
                                                End If
                                            End If
                                        End If
                                    End If
                                End If  'checked items found

                            Next  'myNodeC

                        Next  'myNodeB

                        ' Clearing ticks after each tree stops the same lines from being picked up
                        ' by the next receive.
                        ClearTicks(CType(myCh, TreeView), False)
                    End If
                Next 'myCh

            End If

        Next 'myc
        Cursor.Current = Cursors.Default

        If myReced Then
            s3GBCode.cMsgBoxOK("Ok", "Ticked Items have been Received.", "Success", False, False)
        Else
            s3GBCode.cMsgBoxOK("Ok", "There are no Items Ticked or you are trying to Receive Items that are already Received.", "Item Problem", False, False)
        End If

        btnRec.Enabled = True

    End Sub

    ''' <summary>
    ''' Enter (key value 13) submits the delivery number through btnOKDelNo, but only when the box
    ''' holds non-blank text.
    ''' </summary>
    Private Sub txtDelNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDelNo.KeyDown
        If Trim(txtDelNo.Text) = "" Then Exit Sub

        If e.KeyValue = 13 Then
            btnOKDelNo.PerformClick()
        End If
    End Sub

    Private Sub txtDelNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDelNo.TextChanged

    End Sub

    Private Sub btnCancelPO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelPO.Click
        myPOForm.Close()
    End Sub

    ''' <summary>
    ''' The first column of the first selected row in lvPONo holds the PO number passed to
    ''' FindOrder; with nothing selected the click does nothing.
    ''' </summary>
    Private Sub btnOkPO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOkPO.Click
        If lvPONo.SelectedItems.Count > 0 Then

            FindOrder(lvPONo.SelectedItems.Item(0).SubItems(0).Text)
        End If
    End Sub

    ''' <summary>
    ''' The button caption follows the checkbox so it states whether labels will be printed along
    ''' with the GRNs.
    ''' </summary>
    Private Sub chkboxLabels_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxLabels.CheckedChanged
        If chkboxLabels.Checked Then
            btnCreateGRN.Text = "Create GRN's & Print Labels from Ticked PO's"
        Else
            btnCreateGRN.Text = "Create & Print GRN's from Ticked PO's"
        End If

    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Double-clicking toggles the options and left panels together, collapsing both to zero or
    ''' restoring both to myTopPanelHeight; pOpts alone decides which way the toggle goes.
    ''' </summary>
    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        If pOpts.Height > 0 Then
            pOpts.Height = 0
            pLeft.Height = 0
        Else
            pOpts.Height = myTopPanelHeight
            pLeft.Height = myTopPanelHeight

        End If

    End Sub

    ''' <summary>
    ''' Lists every PO whose supplier reference is "SO" followed by the selected node's tooltip
    ''' text, with each PO's required delivery date and supplier name.
    ''' </summary>
    Private Sub ShowAllPOsForToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAllPOsForToolStripMenuItem.Click
        Dim rs As New ADODB.Recordset
        Try
            Dim mySql As String = ""
            Dim myResponse As String = ""
            Dim mySuppName As String = ""
            Dim myDT As New Date

            Dim mySuppID As String = ""
            Dim myReqDelDate As String = ""

            ' Single quotes in the tooltip are doubled so the text stays inside the SQL string
            ' literal.
            mySql = "SELECT pPONO FROM s3POMAIN WHERE pSUPPREF ='SO" & Replace(myCurTreeView.SelectedNode.ToolTipText, "'", "''") & "'"
            rs.Open(mySql, myDad.myConnection, 1, -1)

            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                Do Until rs.EOF

                    If s3GBCode.FixNullInt(rs("pPONO").Value) > 0 Then

                        ' The pSUPPNAME column is used as a supplier SYSID here, since its value
                        ' is then looked up in s3SUPPLIERS by SYSID.
                        mySuppID = s3GBCode.GetID("pSUPPNAME", "s3POMAIN", "pPONO=" & s3GBCode.FixNullInt(rs("pPONO").Value).ToString, myDad)
                        myReqDelDate = s3GBCode.GetText("pREQDELDATE", "s3POMAIN", "pPONO=" & s3GBCode.FixNullInt(rs("pPONO").Value).ToString, myDad)

                        Dim myDTText As String = ""
                        ' An empty required date leaves the bracket empty; otherwise the text is
                        ' converted to a Date and shown as dd/MM/yyyy.
                        If myReqDelDate <> "" Then
                            myDT = myReqDelDate
                            myDTText = Format(myDT, "dd/MM/yyyy")
                        End If

                        mySuppName = s3GBCode.GetText("sCOMPANYNAME", "s3SUPPLIERS", "SYSID=" & mySuppID, myDad)
                        myResponse = myResponse & s3GBCode.FixNullInt(rs("pPONO").Value).ToString & " (Req Del Date:" & myDTText & ") - " & mySuppName & vbNewLine
                    End If
                    rs.MoveNext()

                Loop
            End If
            rs.Close()

            ' Each PO adds one line of the form PO number, the date in brackets, then the supplier
            ' name; rows whose PO number reads as 0 or null add nothing.
            If myResponse <> "" Then
                s3GBCode.cMsgBoxBig("Ok", "Cancel", myResponse, "PO's for SO" & myCurTreeView.SelectedNode.ToolTipText)
            Else
                s3GBCode.cMsgBoxOK("Ok", "No PO's Found.", "Not Found", False, False)
            End If


        Catch ex As Exception
            ' The recordset is closed only if it is still open, because the error may have been
            ' thrown before Open succeeded or after Close ran.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            s3GBCode.cMsgBoxOK("Ok", "An Error was encountered. Could not show PO's.", "Error", False, False)
        End Try

    End Sub


    ''' <summary>
    ''' The PO-listing item is enabled only when the selected node has tooltip text, since that text
    ''' is the sales order number the listing searches for.
    ''' </summary>
    Private Sub cmsPO_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsPO.Opening
        If myCurTreeView.SelectedNode.ToolTipText <> "" Then
            ShowAllPOsForToolStripMenuItem.Enabled = True
            ShowAllPOsForToolStripMenuItem.Text = "Show All PO's for SO" & myCurTreeView.SelectedNode.ToolTipText & "..."
        Else
            ShowAllPOsForToolStripMenuItem.Enabled = False
            ShowAllPOsForToolStripMenuItem.Text = "No SO"
        End If
    End Sub

    ''' <summary>
    ''' Shows overdue lines of the selected PO, whose Tag holds the PO number, with their new
    ''' expected delivery dates.
    ''' </summary>
    Private Sub ShowNewExpectedDelDatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowNewExpectedDelDatesToolStripMenuItem.Click
        Dim mySql As String = ""
        Dim rs As New ADODB.Recordset
        Dim myResponse As String = ""

        Try

            ' Only lines flagged pOVERDUE = 'True' are listed, sorted by expected delivery date so
            ' the earliest comes first.
            mySql = "SELECT pEXPDELDATE,pCODE,pDESC FROM s3POLINE "
            mySql += "WHERE (pPONO = " & CLng(myCurTreeView.SelectedNode.Tag) & ") AND (pOVERDUE = 'True') "
            mySql += "ORDER BY pEXPDELDATE"
            rs.Open(mySql, myDad.myConnection, 1, -1)

            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                Do Until rs.EOF
                    ' Each entry is followed by two line breaks, leaving a blank line between
                    ' entries in the message box.
                    myResponse += Format(rs("pEXPDELDATE").Value, "dd/MM/yyyy") + ": " + rs("pCODE").Value + " (" + rs("pDESC").Value + ")" + vbNewLine + vbNewLine
                    rs.MoveNext()
                Loop
                s3GBCode.cMsgBoxBig("Ok", "Close", myResponse, "New Expected Del Dates")
            Else
                s3GBCode.cMsgBoxOK("Ok", "No New Expected Del Dates for PO.", "Not Found", False, False)
            End If

            rs.Close()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error trying to Show New Expected Del Dates.", "Error", False, False)
        End Try


    End Sub

    ''' <summary>
    ''' Opens help for the control that raised the event, using the form name and the sender's Name.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim myHelpLink As String

        ' sender.text is late-bound, so a sender without a Text member falls back to "Help".
        Try
            myHelpLink = sender.text
        Catch
            myHelpLink = "Help"
        End Try

        ' An empty caption also falls back to "Help", so ShowHelp always gets a non-empty link
        ' text.
        If myHelpLink = "" Then
            myHelpLink = "Help"
        End If

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myHelpLink, Nothing)

    End Sub

End Class
