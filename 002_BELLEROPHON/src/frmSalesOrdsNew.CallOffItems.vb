' Builds and runs a modal call-off dialog for the selected lines of the order grid, and separately
' finds collection set items on the order so they can be scheduled. CallOffItems adds one row per
' selected line with Qty above zero. Each row has read-only edits tagged -1 and one editable
' quantity edit tagged with the line's ID. KeyUp colours that edit red or green against the stored
' quantity. The convert button then checks colours and copies entries into arrCALLOFFITEMS, copies
' the order, deducts the called-off amounts and reloads the form's items and totals. The scanning
' routines find the editable edits by walking form, scrollable panel and row panels, and by
' skipping Tag -1.
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Container
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraBars.Frames
Imports DevExpress.XtraNavBar
Imports System.Data.SqlClient
Imports DevExpress.Skins.Info
Imports CrystalDecisions.Shared
Imports DevExpress.XtraReports.UI
Imports System.Math
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraPrinting
Imports DevExpress.Data
Imports DevExpress.Utils.Paint

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the dialog at runtime, fills arrCALLOFFITEMS with one entry per added row, and blocks
    ''' until the dialog closes. Shows a message instead when no selected line qualifies.
    ''' </summary>
    Private Sub CallOffItems()

        ' Grid column names used for the read-only edits. The column loop walks them from index 4
        ' down to 0.
        Dim ArrDBFields As String() = New String(4) {"Qty", "Code", "Description", "Range", "Colour"}

        Dim iCurGridRow As Integer = 0
        Dim iLoop As Integer = 0
        Dim iLoopCol As Int16 = 0
        Dim iTotCols As Integer = 0
        Dim bItemsFound As Boolean = False

        Dim XSDChOItems As New DevExpress.XtraEditors.XtraForm

        DirectCast(XSDChOItems, System.Windows.Forms.Form).FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        XSDChOItems.ShowInTaskbar = False
        DirectCast(XSDChOItems, System.Windows.Forms.Form).Text = "Call Off Items - Enter the amount of each item you want to Call Off"
        DirectCast(XSDChOItems, System.Windows.Forms.Form).MaximizeBox = False
        DirectCast(XSDChOItems, System.Windows.Forms.Form).MinimizeBox = False
        DirectCast(XSDChOItems, System.Windows.Forms.Form).StartPosition = FormStartPosition.CenterScreen
        DirectCast(XSDChOItems, System.Windows.Forms.Control).Width = 705
        DirectCast(XSDChOItems, System.Windows.Forms.Control).Height = 300
        DirectCast(XSDChOItems, System.Windows.Forms.Control).Name = "frm|SalesOrdsConvSOItems"

        Dim mainPanel As DevExpress.XtraEditors.XtraScrollableControl = New DevExpress.XtraEditors.XtraScrollableControl
        DirectCast(mainPanel, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Fill
        DirectCast(mainPanel, System.Windows.Forms.Control).TabStop = False
        mainPanel.AlwaysScrollActiveControlIntoView = True

        Dim xTextCtrlName As DevExpress.XtraEditors.TextEdit
        Dim xTextCtrlCallOffSOQty As DevExpress.XtraEditors.TextEdit
        Dim xPanelCtrl As DevExpress.XtraEditors.PanelControl

        Dim xLabLOfCtrl As DevExpress.XtraEditors.LabelControl
        Dim xLabCOQtyCtrl As DevExpress.XtraEditors.LabelControl

        iCurGridRow = 0
        iLoopCol = 0
        ' Used as the TabIndex of each row's panel and quantity edit, counting down by one for
        ' each added row.
        iTotCols = GridViewOrdItemsP.RowCount - 1
        iLoop = 0

        ' Rows are visited from last to first. A Dock Top control added later is laid out nearer
        ' the top edge, so the last added row, grid row 0, ends up at the top, and the dialog
        ' keeps the grid's order.
        For iCurGridRow = GridViewOrdItemsP.RowCount - 1 To 0 Step -1
            If DirectCast(GridViewOrdItemsP, ColumnView).IsRowSelected(iCurGridRow) = True Then
                ' Selected lines whose Qty is zero or less get no dialog row and no
                ' arrCALLOFFITEMS entry.
                If GridViewOrdItemsP.GetRowCellValue(iCurGridRow, "Qty") > 0 Then

                    bItemsFound = True

                    xPanelCtrl = New DevExpress.XtraEditors.PanelControl
                    DirectCast(xPanelCtrl, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
                    DirectCast(xPanelCtrl, System.Windows.Forms.Control).Height = 22
                    xPanelCtrl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                    DirectCast(xPanelCtrl, System.Windows.Forms.Control).TabIndex = iTotCols

                    ' Columns are added from Colour back to Qty, then the labels and the quantity
                    ' edit. Because later Dock Left controls sit further left, a row reads "Call
                    ' off Qty [entry] of [Qty] Code Description Range Colour".
                    For iLoopCol = 4 To 0 Step -1

                        xTextCtrlName = New DevExpress.XtraEditors.TextEdit
                        ' Tag -1 marks display-only edits. DeductConvItemQtys, CheckConvItemQtys
                        ' and CalcItemQtys skip any edit with this tag.
                        DirectCast(xTextCtrlName, System.Windows.Forms.Control).Tag = -1
                        xTextCtrlName.Properties.ReadOnly = True
                        DirectCast(xTextCtrlName, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Left
                        xTextCtrlName.Text = CStr(GridViewOrdItemsP.GetRowCellValue(iCurGridRow, ArrDBFields(iLoopCol)))
                        xTextCtrlName.TabStop = False
                        If ArrDBFields(iLoopCol) = "Qty" Then
                            ' Only the Qty column's edit is named, with the line ID after the
                            ' pipe, e.g. "txtItemQty|57" for ID 57.
                            DirectCast(xTextCtrlName, System.Windows.Forms.Control).Name = "txtItemQty|" & GridViewOrdItemsP.GetRowCellValue(iCurGridRow, "ID").ToString
                        End If
                        DirectCast(xPanelCtrl, System.Windows.Forms.Control).Controls.Add(xTextCtrlName)
                    Next

                    xLabLOfCtrl = New DevExpress.XtraEditors.LabelControl
                    xLabLOfCtrl.Text = " of "
                    xLabLOfCtrl.AutoSizeMode = LabelAutoSizeMode.None
                    xLabLOfCtrl.Appearance.TextOptions.VAlignment = VertAlignment.Center
                    DirectCast(xLabLOfCtrl, System.Windows.Forms.Control).Width = 18
                    DirectCast(xLabLOfCtrl, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Left
                    DirectCast(xPanelCtrl, System.Windows.Forms.Control).Controls.Add(xLabLOfCtrl)

                    xTextCtrlCallOffSOQty = New DevExpress.XtraEditors.TextEdit
                    ' The line ID in Tag is the key shared with arrCALLOFFITEMS matching, the
                    ' SYSID lookup in KeyUp and the deduction update.
                    DirectCast(xTextCtrlCallOffSOQty, System.Windows.Forms.Control).Tag = GridViewOrdItemsP.GetRowCellValue(iCurGridRow, "ID")
                    DirectCast(xTextCtrlCallOffSOQty, System.Windows.Forms.Control).TabIndex = iTotCols
                    ' Caps the typed quantity at 12 characters.
                    xTextCtrlCallOffSOQty.Properties.MaxLength = 12
                    DirectCast(xTextCtrlCallOffSOQty, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Left
                    ' Green marks an acceptable entry and red an error. CheckConvItemQtys relies
                    ' only on this colour to refuse the conversion.
                    xTextCtrlCallOffSOQty.BackColor = Color.Green
                    xTextCtrlCallOffSOQty.ForeColor = Color.White
                    ' Defaults the call-off amount to the line's full quantity.
                    xTextCtrlCallOffSOQty.Text = CStr(GridViewOrdItemsP.GetRowCellValue(iCurGridRow, "Qty"))
                    AddHandler DirectCast(xTextCtrlCallOffSOQty, System.Windows.Forms.Control).KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf myConvItemsQtyText_KeyPress)
                    AddHandler DirectCast(xTextCtrlCallOffSOQty, System.Windows.Forms.Control).KeyUp, New System.Windows.Forms.KeyEventHandler(AddressOf myConvItemsQtyText_KeyUp)
                    DirectCast(xPanelCtrl, System.Windows.Forms.Control).Controls.Add(xTextCtrlCallOffSOQty)

                    ' Grows the array by one entry for each added row, keeping earlier entries.
                    ' For example, selected lines with Qty 5, 0 and 2 give two entries, indices 0
                    ' and 1, each starting with its full quantity.
                    ReDim Preserve arrCALLOFFITEMS(iLoop)
                    arrCALLOFFITEMS(iLoop).ID = CLng(DirectCast(xTextCtrlCallOffSOQty, System.Windows.Forms.Control).Tag)
                    arrCALLOFFITEMS(iLoop).QTY = CInt(xTextCtrlCallOffSOQty.Text)
                    arrCALLOFFITEMS(iLoop).ORDNO = CLng(Me.iOrdNo)

                    xLabCOQtyCtrl = New DevExpress.XtraEditors.LabelControl
                    xLabCOQtyCtrl.Text = " Call off Qty"
                    xLabCOQtyCtrl.AutoSizeMode = LabelAutoSizeMode.None
                    xLabCOQtyCtrl.Appearance.TextOptions.VAlignment = VertAlignment.Center
                    DirectCast(xLabCOQtyCtrl, System.Windows.Forms.Control).Width = 60
                    DirectCast(xLabCOQtyCtrl, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Left
                    DirectCast(xPanelCtrl, System.Windows.Forms.Control).Controls.Add(xLabCOQtyCtrl)

                    DirectCast(mainPanel, System.Windows.Forms.Control).Controls.Add(xPanelCtrl)
                    iTotCols -= 1
                    iLoop += 1
                End If
            End If
        Next
        ' The button and panel are added to the dialog only when at least one row was built.
        If bItemsFound = True Then

            Dim callOffConvert As DevExpress.XtraEditors.SimpleButton = New DevExpress.XtraEditors.SimpleButton
            callOffConvert.Text = "Convert Items to an Order"
            DirectCast(callOffConvert, System.Windows.Forms.Control).Height = 28
            DirectCast(callOffConvert, System.Windows.Forms.Control).TabStop = False
            ' Docked at the bottom so the scrollable row panel fills the space above it.
            DirectCast(callOffConvert, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Bottom
            AddHandler callOffConvert.Click, New System.EventHandler(AddressOf myConvItemsToOrdersBtn_Click)

            DirectCast(XSDChOItems, System.Windows.Forms.Control).Controls.Add(mainPanel)
            DirectCast(XSDChOItems, System.Windows.Forms.Control).Controls.Add(callOffConvert)

            ' ShowDialog returns once the click handler closes the dialog or the user dismisses
            ' it, and the dialog is then disposed.
            DirectCast(XSDChOItems, System.Windows.Forms.Form).ShowDialog()
            XSDChOItems.Dispose()
        Else
            cMsgBoxOK("Ok", "No Items to Call Off.", "No Items", False, False)
        End If

        'Get every row from grid view order items
        'If any rows are selected check Qty > 0
        'Add the line controls.

    End Sub

    ''' <summary>
    ''' Convert flow: validate entries, confirm, read the order's defaults, copy the order, deduct
    ''' the called-off quantities from the original lines, then reload the grid and all totals.
    ''' </summary>
    Private Sub myConvItemsToOrdersBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Check all relevant Qtys

        Dim sDefRange As String
        Dim sDefCarc As String
        Dim sDefHandle As String
        Dim sDefDrawer As String
        Dim sDefWTOp As String
        Dim lReturnVal As Long

        Dim sNewText As String

        ' findform yields the dialog holding the button. A True result means at least one quantity
        ' edit is red, and nothing is written.
        If CheckConvItemQtys(sender.findform) = True Then
            cMsgBoxOK("Ok", "1 or more items you are trying to convert has Qty errors. Please check and amend.", "Item Qty Error", False, False)
        Else

            ' A return value of 1 from the Yes/No prompt is treated as confirmation. Any other
            ' value leaves the dialog open with nothing changed.
            If cMsgBox("Yes", "No", "Are you sure you want to Convert these Items to an Order?", "Please Confirm", False, False) = 1 Then

                ' Reads five default settings for this order from s3ORDERINFO and passes their
                ' string forms to CopyOrder.
                lReturnVal = GetID("sDEFRANGE", "s3ORDERINFO", "sORDERID=" & Me.iOrdNo)
                sDefRange = lReturnVal.ToString
                lReturnVal = GetID("sDEFCARC", "s3ORDERINFO", "sORDERID=" & Me.iOrdNo)
                sDefCarc = lReturnVal.ToString
                lReturnVal = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & Me.iOrdNo)
                sDefHandle = lReturnVal.ToString
                lReturnVal = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & Me.iOrdNo)
                sDefDrawer = lReturnVal.ToString
                lReturnVal = GetID("sDEFWTOP", "s3ORDERINFO", "sORDERID=" & Me.iOrdNo)
                sDefWTOp = lReturnVal.ToString

                ' Runs after CheckConvItemQtys has stored the typed amounts in arrCALLOFFITEMS.
                ' The returned text is shown in the completion message.
                sNewText = CopyOrder(Me.iOrdNo, sDefRange, sDefCarc, sDefHandle, sDefDrawer, sDefWTOp, True)

                'Reduce Qty on original order by what you have just created on the new order
                DeductConvItemQtys(sender.findform)

                ' Reloads the items after the deduction, then recomputes prices, list totals and
                ' invoice figures, so the form reflects the reduced quantities.
                GetOrderItems()

                RefreshItemPrices(False)

                GetListPriceTotals()

                GetInvoicePrices(False, "")
                GetInvoiceTotals(False, "")

                cMsgBoxOK("Ok", sNewText, "Call Off Complete", False, False)

                ' The button's parent is the dialog itself, so this closes it and ends the
                ' ShowDialog call in CallOffItems.
                sender.parent.close()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Subtracts each typed call-off amount from its order line in s3ORDERDETAIL, matching the line
    ''' by the edit's Tag.
    ''' </summary>
    Private Sub DeductConvItemQtys(ByVal myForm As DevExpress.XtraEditors.XtraForm)

        Dim mainForm As Windows.Forms.Control = Nothing
        Dim aPanel As Windows.Forms.Control
        Dim bPanel As Windows.Forms.Control = Nothing

        bPanel = Nothing

        For Each mainForm In myForm.Controls
            If TypeOf (mainForm) Is DevExpress.XtraEditors.XtraScrollableControl Then
                For Each aPanel In mainForm.Controls
                    If TypeOf (aPanel) Is DevExpress.XtraEditors.PanelControl Then
                        For Each bPanel In aPanel.Controls
                            If TypeOf (bPanel) Is DevExpress.XtraEditors.TextEdit Then
                                If bPanel.Tag <> -1 Then
                                    ' The amount is built as an SQL expression. For example, text
                                    ' "3" gives Val 3 and Str " 3", which Trim turns into
                                    ' "sQTY-3". Text that doesn't start with a number gives Val 0,
                                    ' so "sQTY-0" is written.
                                    UpdateData("s3ORDERDETAIL", "sQTY", "sQTY-" & Trim(Str(Val(bPanel.Text))), "SYSID=" & bPanel.Tag.ToString)

                                End If

                            End If
                        Next
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Attached to every quantity edit.
    ''' </summary>
    Private Sub myConvItemsQtyText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' When AllowNumber returns True, the key is marked handled and never reaches the editor.
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns True when any quantity edit is red. Otherwise it writes each edit's amount into the
    ''' arrCALLOFFITEMS entry with the same ID and returns False.
    ''' </summary>
    Private Function CheckConvItemQtys(ByVal myForm As Windows.Forms.Form) As Boolean

        Dim bError As Boolean
        bError = False

        Dim mainForm As Windows.Forms.Control = Nothing
        Dim aPanel As Windows.Forms.Control
        Dim bPanel As Windows.Forms.Control = Nothing

        bPanel = Nothing

        Dim iLoop As Integer = 0

        For Each mainForm In myForm.Controls
            If TypeOf (mainForm) Is DevExpress.XtraEditors.XtraScrollableControl Then
                For Each aPanel In mainForm.Controls
                    If TypeOf (aPanel) Is DevExpress.XtraEditors.PanelControl Then
                        For Each bPanel In aPanel.Controls
                            If TypeOf (bPanel) Is DevExpress.XtraEditors.TextEdit Then

                                If bPanel.Tag <> -1 Then
                                    ' Red is set by KeyUp when the amount is zero, exceeds the
                                    ' stored quantity, or the lookup failed.
                                    If bPanel.BackColor = Color.Red Then
                                        bError = True
                                        ' Leaves only the innermost loop. The two bError checks
                                        ' below end the outer loops.
                                        Exit For
                                    Else
                                        'Go through struct and set the Qty
                                        For iLoop = 0 To arrCALLOFFITEMS.GetUpperBound(0)
                                            ' Tag holds the grid ID and is compared with the
                                            ' entry's Long ID. For each edit, every entry is
                                            ' scanned, and each match gets the typed amount.
                                            If bPanel.Tag = arrCALLOFFITEMS(iLoop).ID Then
                                                arrCALLOFFITEMS(iLoop).QTY = CInt(bPanel.Text)
                                            End If
                                        Next
                                    End If
                                End If

                            End If
                        Next
                    End If
                    If bError = True Then
                        Exit For
                    End If
                Next
            End If
            If bError = True Then
                Exit For
            End If
        Next

        Return bError

    End Function

    ''' <summary>
    ''' Colours the quantity edit whose Tag equals myItemID red when its value exceeds myQty,
    ''' otherwise green. Edits with other tags are left as they are.
    ''' </summary>
    Private Sub CalcItemQtys(ByVal myQty As Integer, ByVal myItemID As String, ByVal myForm As DevExpress.XtraEditors.XtraForm)

        Dim mainForm As Windows.Forms.Control = Nothing
        Dim aPanel As Windows.Forms.Control
        Dim bPanel As Windows.Forms.Control = Nothing

        bPanel = Nothing

        For Each mainForm In myForm.Controls
            If TypeOf (mainForm) Is DevExpress.XtraEditors.XtraScrollableControl Then
                For Each aPanel In mainForm.Controls
                    If TypeOf (aPanel) Is DevExpress.XtraEditors.PanelControl Then
                        For Each bPanel In aPanel.Controls
                            If TypeOf (bPanel) Is DevExpress.XtraEditors.TextEdit Then

                                If bPanel.Tag <> -1 Then
                                    If myItemID = bPanel.Tag Then
                                        ' For example, with myQty 5, text "7" turns red and "5"
                                        ' stays green.
                                        If Val(bPanel.Text) > myQty Then
                                            bPanel.BackColor = Color.Red
                                        Else
                                            bPanel.BackColor = Color.Green
                                        End If
                                    End If
                                End If

                            End If
                        Next
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs on each key release, so the colour always reflects the current text checked against the
    ''' database quantity.
    ''' </summary>
    Private Sub myConvItemsQtyText_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim iQty As Integer = 0

        Try
            ' Reads the line's current quantity from s3ORDERDETAIL by SYSID, not the grid value
            ' captured when the dialog opened.
            iQty = CInt(GetID("sQTY", "s3ORDERDETAIL", "SYSID=" & sender.tag.ToString))
        Catch ex As Exception
            ' After a failed lookup iQty stays 0, so the check below also marks the edit red
            ' whatever was typed.
            cMsgBoxOK("Ok", "There was an Error Retrieving the Items Qty", "Error", False, False)
            sender.BackColor = Color.Red
        End Try

        ' A zero amount is invalid too. For example, with a stored quantity of 10, "4" turns
        ' green, while "12", "0" or text with no leading number turn red.
        If Val(sender.Text) > iQty Or Val(sender.Text) = 0 Then
            sender.BackColor = Color.Red
        Else
            sender.Backcolor = Color.Green
        End If

    End Sub


    ''' <summary>
    ''' Lists this order's lines whose stock type is flagged as a collection set and hands them to
    ''' ScheduleCollectionSets. Shows a message when there are none.
    ''' </summary>
    Private Sub btnSchedColSets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchedColSets.Click

        ' Disabled while the query and scheduling run, and enabled again at the end.
        btnSchedColSets.Enabled = False

        Dim bItemsFound As Boolean = False
        Dim errType As String = ""
        Dim errDesc As String = ""

        Dim rsRSd As ADODB.Recordset = New ADODB.Recordset
        Dim sSQL As String = ""

        sSQL = "SELECT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKTYPES.sTYPECODE, "
        sSQL = sSQL & "s3STOCKTYPES.bCOLLECTIONSET, s3STOCKDESCRIPTION.SYSSTOCKCOLLSETFREQ, agSTOCKCOLLSETFREQ.vNAME, "
        ' A line with no sCOLLSETITEMSCHED value is reported as 'False' in bSCHED.
        sSQL = sSQL & " agSTOCKCOLLSETFREQ.vFREQ, agSTOCKCOLLSETFREQ.iFREQ, s3ORDERDETAIL.sQTY, s3ORDERDETAIL.SYSID, ISNULL(s3ORDERDETAIL.sCOLLSETITEMSCHED,'False') AS bSCHED "
        sSQL = sSQL & "FROM s3ORDERDETAIL LEFT OUTER JOIN "
        sSQL = sSQL & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
        sSQL = sSQL & "agSTOCKCOLLSETFREQ ON s3STOCKDESCRIPTION.SYSSTOCKCOLLSETFREQ = agSTOCKCOLLSETFREQ.SYSSTOCKCOLLSETFREQ "
        ' Filtering on a column of the outer-joined s3STOCKTYPES drops lines with no stock type,
        ' so only collection set lines remain.
        sSQL = sSQL & "WHERE (s3ORDERDETAIL.sORDERID = " & CLng(iOrdNo).ToString & ") AND (s3STOCKTYPES.bCOLLECTIONSET = 'True') "
        sSQL = sSQL & "ORDER BY s3ORDERDETAIL.SYSID"

        ' A keyset cursor is used so that RecordCount gives the real row count tested below.
        rsRSd.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        If rsRSd.RecordCount > 0 Then
            ScheduleCollectionSets(rsRSd)
        Else
            ' Here bItemsFound flags that the message must be shown. errType holds the message
            ' text and errDesc its title.
            bItemsFound = True
            errType = "There are no items on the order that are classed as Collection Set Items."
            errDesc = "No Collection Set Items"
        End If

        If bItemsFound = True Then
            cMsgBoxOK("Ok", errType, errDesc, False, False)
        End If

        rsRSd.Close()

        btnSchedColSets.Enabled = True

    End Sub

End Class
