' Event handlers for the sales order form cover saving order notes, reporting the longest supplier
' lead time, the copy panel's colour and door/drawer lookups, the orders grid context menu and
' factory order printing, the in-store deferral and collection date dialogs, note text search, the
' payment method lookup and changing handles. Most handlers act on the order in iOrdNo and write
' through UpdateData, then call UpdateUserModified and GetUserUpdateInfo. When bRecChanges is set,
' RecChange puts a user-and-timestamp line at the top of the internal notes and saves them. Lookup
' buttons pass a query to ShowLookUp and keep the returned ID only when it is not 0. Each of the
' deferral and collection panels is moved into its own reusable dialog form once.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils.Menu
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraCharts
Imports System.ComponentModel
Imports ADODB
Imports s3GFunctions


Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form


#Region "VarDefine"

    ''' <summary>
    ''' Runs only when CanUserAccess allows this button, named through late-bound sender.name, for
    ''' the current user. The notes text is trimmed, passed through CheckString and wrapped in
    ''' single quotes as a SQL literal for sNOTES. Any exception in the save or the follow-up calls
    ''' shows the error box.
    ''' </summary>
    Private Sub btnUpdateNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateNotes.Click
        'I think this updates SO Notes
        Dim bTest As Boolean = CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False)
        If bTest = True Then
            Try
                UpdateData("s3ORDERINFO", "sNOTES", "'" & Trim(CheckString(txtNotes.Text)) & "'", "sORDERID=" & iOrdNo)
                ' These follow the write so that the refreshed modification info reflects this
                ' save. The audit line goes into the internal notes, not into the order notes just
                ' saved.
                UpdateUserModified()
                GetUserUpdateInfo()
                If bRecChanges = True Then RecChange("Updated the Order Notes.")
                cMsgBoxOK("Ok", "Notes Updated.", "Done", False, False)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Updating the Notes.", "Error", False, False)
            End Try
        End If
    End Sub
#End Region
#Region "Sales Order Selection"



    ''' <summary>
    ''' Shows one supplier text such as "CODE = 14 Days" for the order. SQL1 reaches suppliers
    ''' through each order line's own item and range. SQL2 reaches suppliers of the bill-of-material
    ''' children of each ordered item, in the same range. Each query keeps only its highest lead
    ''' time through TOP 1 with a descending sort.
    ''' </summary>
    Private Sub btLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLead.Click
        Dim SQL1 As String
        Dim SQL2 As String
        Dim objcmd As New OleDbCommand
        Dim LT1 As String
        Dim LT2 As String
        Dim LongestLT As String


        SQL1 = "SELECT TOP 1 s3STOCKSUPPLIERS.sSUPPCODE+' = '+CAST(s3STOCKSUPPLIERS.sLEADTIME as VARCHAR(50))+' Days' as SupplierCode " _
         & "FROM         s3ORDERDETAIL INNER JOIN " _
         & "s3STOCKRANGECOSTING ON s3ORDERDETAIL.sITEM = s3STOCKRANGECOSTING.sSTOCKID AND  s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN " _
         & "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " _
         & "WHERE(s3ORDERDETAIL.sORDERID = " & iOrdNo.ToString & ") ORDER BY s3STOCKSUPPLIERS.sLEADTIME DESC"
        SQL2 = "SELECT  TOP 1 s3STOCKSUPPLIERS.sSUPPCODE + ' = ' + CAST(s3STOCKSUPPLIERS.sLEADTIME AS VARCHAR(50)) + ' Days' AS SupplierCode " _
        & "FROM s3ORDERDETAIL INNER JOIN s3STOCKRANGECOSTING ON s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN " _
        & "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID INNER JOIN " _
        & "s3BILLOFMATERIALS ON s3STOCKRANGECOSTING.sSTOCKID = s3BILLOFMATERIALS.bCHILD AND  s3ORDERDETAIL.sITEM = s3BILLOFMATERIALS.bSTOCKID " _
        & "WHERE(s3ORDERDETAIL.sORDERID = " & iOrdNo.ToString & ") ORDER BY s3STOCKSUPPLIERS.sLEADTIME DESC"

        ' Both queries use the parent's shared OLE DB connection. One command object is reused by
        ' swapping CommandText between the two ExecuteScalar calls.
        objcmd.Connection = myDad.myOleConnection

        objcmd.CommandText = SQL1
        Try
            ' A query that returns no row gives Nothing, and VB compares that as equal to empty
            ' text.
            LT1 = CStr(objcmd.ExecuteScalar)
            objcmd.CommandText = SQL2
            LT2 = CStr(objcmd.ExecuteScalar)
            ' The number between "=" and "Days" is cut out with Mid and InStr, then read with Val.
            ' For example, "ABC = 14 Days" yields " 14 " and then 14. LT1 is chosen when only LT2
            ' is empty, because OrElse skips the parsing in that case, or when its number is
            ' strictly larger. Ties go to LT2.
            If (LT2 = "" AndAlso LT1 <> "") OrElse Val(Mid(LT1, InStr(LT1, "=") + 1, InStr(LT1, "Days") - (InStr(LT1, "=") + 1))) > Val(Mid(LT2, InStr(LT2, "=") + 1, InStr(LT2, "Days") - (InStr(LT2, "=") + 1))) Then
                LongestLT = LT1
            Else
                LongestLT = LT2
            End If
        Catch ex As Exception
            ' Any failure in the queries or the parsing replaces the result with this message, so
            ' the box below is always shown.
            LongestLT = "Problem finding the longest lead time."
        End Try

        cMsgBoxOK("Ok", LongestLT, "Longest Lead Time", False, True)



    End Sub
#End Region


    ''' <summary>
    ''' Hides the copy panel and clears both the visible lookup boxes and the boxes holding the
    ''' chosen IDs. The door and drawer IDs go back to "0", while the range, carcass and worktop
    ''' boxes go back to empty text.
    ''' </summary>
    Private Sub btnCancelCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelCopy.Click
        pCopy.Visible = False
        tbRangeCopy.Text = ""
        tbCarcCopy.Text = ""
        tbWtopCopy.Text = ""
        tbDefDoorCopy.Text = ""
        tbDefDrawerCopy.Text = ""
        tbCopyRange.Text = ""
        tbCopyCarc.Text = ""
        tbCopyWtop.Text = ""
        tbCopyDoor.Text = "0"
        tbCopyDraw.Text = "0"
    End Sub


#Region "Moved from Comments"
    Private Sub rtErrors_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtErrors.TextChanged

    End Sub

#End Region

    Private Sub tbRangeCopy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRangeCopy.TextChanged


    End Sub

    ''' <summary>
    ''' With an empty box, every colour is listed. Otherwise colours whose code or name contains the
    ''' typed text are listed. The ID returned by ShowLookUp is kept in tbCopyWtop only when it is
    ''' not 0, so cancelling leaves the earlier choice in place.
    ''' </summary>
    Private Sub btWtopCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWtopCopy.Click
        Dim iWC As Long = 0
        If tbWtopCopy.Text = "" Then
            iWC = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS ORDER BY cCODE ASC", "Colour,Code,ID", tbWtopCopy)
            If iWC <> 0 Then tbCopyWtop.Text = iWC.ToString
        Else
            iWC = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cCODE LIKE '%" & CheckString(tbWtopCopy.Text) & "%' OR cNAME LIKE '%" & CheckString(tbWtopCopy.Text) & "%' ORDER BY cCODE ASC", "Colour,Code,ID", tbWtopCopy)
            If iWC <> 0 Then tbCopyWtop.Text = iWC.ToString
        End If

    End Sub

    ''' <summary>
    ''' Asc of the key char is compared with Keys.Return (13), so Enter in a non-empty box runs the
    ''' filtered lookup.
    ''' </summary>
    Private Sub tbWtopCopy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbWtopCopy.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            If tbWtopCopy.Text <> "" Then
                btWtopCopy.PerformClick()
            End If
        End If
    End Sub

    Private Sub tbWtopCopy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbWtopCopy.TextChanged

    End Sub


    ''' <summary>
    ''' The code search always starts with "H". Typed text that begins with "H" becomes the prefix.
    ''' Anything else falls back to "H" alone, so typing "123" lists every H code. Results are
    ''' limited to published stock of type code '6'.
    ''' </summary>
    Private Sub btDefDoorCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDefDoorCopy.Click
        Dim iDD As Long = 0
        Dim SQL As String = ""
        Dim TH As String = ""
        If Mid(tbDefDoorCopy.Text, 1, 1) = "H" Then
            TH = tbDefDoorCopy.Text
        Else
            TH = "H"
        End If
        SQL = "SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE s3STOCKTYPES.sTYPECODE = '6' AND s3STOCKDESCRIPTION.sOURCODE LIKE '" & CheckString(TH) & "%' AND sPUBLISH='True' ORDER BY sOURCODE ASC"
        iDD = ShowLookUp(SQL, "Code,Description,ID", tbDefDoorCopy)
        ' The Long ID is converted implicitly to text for the hidden door box.
        If iDD <> 0 Then tbCopyDoor.Text = iDD

    End Sub
    ''' <summary>
    ''' Same search as the door lookup, but the chosen ID goes into tbCopyDraw.
    ''' </summary>
    Private Sub btDefDrawerCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDefDrawerCopy.Click
        Dim iDD As Long = 0
        Dim SQL As String = ""
        Dim TH As String = ""
        If Mid(tbDefDrawerCopy.Text, 1, 1) = "H" Then
            TH = tbDefDrawerCopy.Text
        Else
            TH = "H"
        End If
        SQL = "SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE s3STOCKTYPES.sTYPECODE = '6' AND s3STOCKDESCRIPTION.sOURCODE LIKE '" & CheckString(TH) & "%' AND sPUBLISH='True' ORDER BY sOURCODE ASC"

        iDD = ShowLookUp(SQL, "Code,Description,ID", tbDefDrawerCopy)
        If iDD <> 0 Then tbCopyDraw.Text = iDD
    End Sub
    ''' <summary>
    ''' Enter runs the door lookup only when something has been typed. The drawer box below works
    ''' the same way.
    ''' </summary>
    Private Sub tbDefDoorCopy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbDefDoorCopy.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            If tbDefDoorCopy.Text <> "" Then
                btDefDoorCopy.PerformClick()
            End If
        End If
    End Sub

    Private Sub tbDefDoorCopy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDefDoorCopy.TextChanged

    End Sub

    Private Sub tbDefDrawerCopy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbDefDrawerCopy.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            If tbDefDrawerCopy.Text <> "" Then
                btDefDrawerCopy.PerformClick()
            End If
        End If
    End Sub

    Private Sub tbDefDrawerCopy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDefDrawerCopy.TextChanged

    End Sub

    ''' <summary>
    ''' A right click selects the row under the pointer, so the context menu's actions use that row.
    ''' Over a header or empty space, HitTest gives a row index of -1. Rows(-1) then raises, and the
    ''' swallowed exception leaves the selection as it was.
    ''' </summary>
    Private Sub dgOrders_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgOrders.MouseDown
        ' Check to see if the mouse button pressed was the right button.

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Use the HitTest method to identify where within the DataGridView
            ' control the user has clicked.

            ' Test to see if the HitTestInfo.RowIndex value is valid for data
            ' row (that is, any cell in the DataGridView row excluding the 
            ' header row). If the header row is selected, no cell context menu
            ' is shown.
            Try
                dgOrders.Rows(dgOrders.HitTest(e.X, e.Y).RowIndex).Selected = True
            Catch ex As Exception

            End Try

        End If


    End Sub


    ''' <summary>
    ''' Menu captions are built from the first selected row: cell 0 holds the order number and cell
    ''' 2 the value named in the view caption. With no rows, the menu is disabled. With rows but no
    ''' selection, the captions keep whatever they last held.
    ''' </summary>
    Private Sub cmsCopy_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsCopy.Opening
        If dgOrders.Rows.Count = 0 Then
            cmsCopy.Enabled = False
            CopyOrderToolStripMenuItem.Text = "No Order Selected"
            PrintFactoryOrderForToolStripMenuItem.Text = "No Order Selected"
            ViewOrdersToolStripMenuItem.Text = "No Order Seleceted"

        Else
            cmsCopy.Enabled = True
            If dgOrders.SelectedRows.Count > 0 Then
                CopyOrderToolStripMenuItem.Text = "Copy Order SO" & dgOrders.SelectedRows(0).Cells(0).Value.ToString & "..."
                PrintFactoryOrderForToolStripMenuItem.Text = "Print Factory Order for SO" & dgOrders.SelectedRows.Item(0).Cells(0).Value.ToString
                ViewOrdersToolStripMenuItem.Text = "View Orders for '" & dgOrders.SelectedRows.Item(0).Cells(2).Value.ToString & "' using Filters on the Left"
            End If
        End If

    End Sub
    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged

    End Sub
    ''' <summary>
    ''' Loads the FACTORYORDER report and sends it straight to the printer. The viewer form is used
    ''' as a host and is never shown.
    ''' </summary>
    Private Sub PrintFactoryOrderForToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintFactoryOrderForToolStripMenuItem.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim frmCR As New frmCRView
            Dim myReportDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument = GetReport("FACTORYORDER", myDad)
            frmCR.UseWaitCursor = True
            frmCR.crRPT.ReportSource = myReportDoc
            frmCR.crRPT.Zoom(1)
            ' The formula limits the report to the selected order, to invoice addresses and to
            ' lines whose sEXPLODED is null or false. With no selected row, SelectedRows(0) raises
            ' and the catch shows the error.
            Dim sConFormula As String = "{s3ORDERS.SYSID} = " & dgOrders.SelectedRows(0).Cells(0).Value.ToString & " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"
            frmCR.crRPT.SelectionFormula = sConFormula
            frmCR.crRPT.RefreshReport()
            frmCR.crRPT.PrintReport()
            Cursor.Current = Cursors.Default
            cMsgBoxOK("Ok", "The Factory Order was Printed.", "Print Complete", False, False)
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            cMsgBoxOK("Ok", "There was an Error Printing the Factory Order.", "Error", False, False)
        End Try
    End Sub
    Private Sub chkboxIStore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxIStore.CheckedChanged


    End Sub

    ''' <summary>
    ''' Closing the dialog ends the ShowDialog call in chkboxIStore_Click without saving a date.
    ''' </summary>
    Private Sub btnCancelDefDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelDefDate.Click
        myDefForm.Close()
    End Sub

    ''' <summary>
    ''' The in-store flag is saved as 'True' or 'False' on every click, checked or not. Only
    ''' checking it opens the deferral dialog.
    ''' </summary>
    Private Sub chkboxIStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxIStore.Click
        UpdateData("s3ORDERS", "INSTORE", "'" & chkboxIStore.Checked.ToString & "'", "SYSID=" & iOrdNo)


        If chkboxIStore.Checked = True Then

            ' pStore is moved into myDefForm only on the first use, because a control can have one
            ' parent. Later clicks reuse the same dialog and panel.
            If bDefAdded = False Then
                myDefForm.BackColor = Color.White
                myDefForm.StartPosition = FormStartPosition.CenterScreen
                myDefForm.ShowInTaskbar = False
                myDefForm.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
                myDefForm.ControlBox = False
                myDefForm.Width = pStore.Width
                myDefForm.Height = pStore.Height
                myDefForm.Controls.Add(pStore)
                pStore.Dock = DockStyle.Fill
                pStore.Visible = True
                bDefAdded = True
            End If
            ' Blocks until btnDefDate_Click or btnCancelDefDate_Click closes the dialog.
            myDefForm.ShowDialog()
        End If

    End Sub

    Private Sub btnDefDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefDate.Click
        Dim bTooSoon As Boolean = False
        Dim dOldDelDate As Date = CDate(txtActDelDate.Text)
        ' Formatting and parsing again drops the time of day, so only calendar dates are compared.
        ' Picking the same day as the current delivery date counts as too soon.
        Dim dNewDelDate As Date = CDate(Format(dtpDefDate.Value, "dd/MM/yyyy"))

        If dNewDelDate <= dOldDelDate Then 'If they try and enter the same up as is on the SO...



            bTooSoon = True
            cMsgBoxOK("Ok", "The New Deferred Delivery Date you are requesting cannot be before or the same as the Original Delivery Date.", "Date Problem", False, False)
        End If

        If bTooSoon = False Then
            ' The request line and a blank line go on top of the existing internal notes, and the
            ' whole text is saved to sNOTES2. RecChange then adds its own line above this one and
            ' saves again.
            txtIntNote.Text = myDad.lbluser.Text & " : " & Format(Now(), "dd/MM/yyyy HH:mm:ss") & " - Has requested the following New Delivery Date (" & Format(dtpDefDate.Value, "dd/MM/yyyy").ToString & ") for this Deferred for Storage Order." & vbCrLf & vbCrLf & txtIntNote.Text
            UpdateData("s3ORDERINFO", "sNOTES2", "'" & CheckString(txtIntNote.Text) & "'", "sORDERID=" & iOrdNo)
            UpdateUserModified()
            GetUserUpdateInfo()
            If bRecChanges = True Then RecChange("Tagged a Deferrel Date to the Order.")
            cMsgBoxOK("Ok", "The New Deferrel Date has been tagged against the Orders Internal Notes.", "Done", False, False)
            myDefForm.Close()
        End If
    End Sub

    ''' <summary>
    ''' Key value 13 is Enter, which runs the worktop lookup button.
    ''' </summary>
    Private Sub txtDefWorktop_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDefWorktop.KeyDown
        If e.KeyValue = 13 Then btGetWorktop.PerformClick()
    End Sub

    Private Sub txtDefWorktop_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefWorktop.TextChanged
        ' Clearing the text resets iDefWorktopID to 0, so an empty box never keeps an old worktop
        ' ID.
        If txtDefWorktop.Text = "" Then iDefWorktopID = 0
    End Sub

    Private Sub ViewOrdersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewOrdersToolStripMenuItem.Click

        ' Called from the grid's context menu with two empty strings and True.
        RefreshView("", "", True)

    End Sub




    ''' <summary>
    ''' The newest entry always goes first as "user : dd/MM/yyyy HH:mm:ss - change". The whole text
    ''' box is written back to sNOTES2, so anything typed into txtIntNote but not yet saved is
    ''' stored as well.
    ''' </summary>
    Private Sub RecChange(ByVal sChange As String)
        txtIntNote.Text = myDad.lbluser.Text & " : " & Format(Now(), "dd/MM/yyyy HH:mm:ss") & " - " & sChange & vbCrLf & txtIntNote.Text
        UpdateData("s3ORDERINFO", "sNOTES2", "'" & CheckString(txtIntNote.Text) & "'", "sORDERID=" & iOrdNo)

    End Sub


    Private Sub CopyListInformationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyListInformationToolStripMenuItem1.Click
        ' Copies whichever ListView opened the pricing context menu.
        CopyListViewToClipboard(CType(cmsPricing.SourceControl, ListView))

    End Sub


    Private Sub cboxNonVATAppl_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxNonVATAppl.SelectedValueChanged

    End Sub

    Private Sub cboxNonVATAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxNonVATAppl.TextChanged

    End Sub


    Private Sub btnChgCollDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChgCollDate.Click
        ' The collection panel is moved into myCollForm once, guarded by bCollAdded, in the same
        ' way as the deferral panel.
        If bCollAdded = False Then
            myCollForm.BackColor = Color.White
            myCollForm.StartPosition = FormStartPosition.CenterScreen
            myCollForm.ShowInTaskbar = False
            myCollForm.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            myCollForm.ControlBox = False
            myCollForm.Width = pCollDate.Width
            myCollForm.Height = pCollDate.Height
            myCollForm.Controls.Add(pCollDate)
            pCollDate.Dock = DockStyle.Fill
            pCollDate.Visible = True
            bCollAdded = True
        End If
        Try
            ' The picker starts at the current collection date. If that text is not a valid date,
            ' it starts at today.
            dtpCollDate.Value = CDate(Format(CDate(txtCollectDate.Text), "dd/MM/yyyy"))
        Catch ex As Exception
            dtpCollDate.Value = CDate(Format(Now(), "dd/MM/yyyy"))
        End Try

        myCollForm.ShowDialog()
    End Sub

    Private Sub btnCancelCollDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelCollDate.Click
        myCollForm.Close()
    End Sub

    Private Sub btnUseCollDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseCollDate.Click
        ' The date is written month first for the database, while the audit text and the screen
        ' use day first.
        UpdateData("s3ORDERINFO", "sCOLLECTDATE", "'" & Format(dtpCollDate.Value, "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
        UpdateUserModified()
        GetUserUpdateInfo()
        If bRecChanges = True Then
            ' This runs before txtCollectDate is overwritten, so the audit line records the old
            ' and new values. Moving it below the assignment would record the new date twice.
            RecChange("Changed the Collection Date From '" & txtCollectDate.Text & "' to '" & Format(dtpCollDate.Value, "dd/MM/yyyy") & "'.")
        End If

        ' CStr formats the Date with the current culture, and includes the time when it is not
        ' midnight.
        txtCollectDate.Text = CStr(dtpCollDate.Value)

        cMsgBoxOK("Ok", "The New Collection Date has been Saved.", "Done", False, False)
        myCollForm.Close()
    End Sub


    Private Sub txtIntNote_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntNote.DoubleClick


        ' Blank notes open nothing. Otherwise a read-only, scrollable copy opens in a 400 by 400
        ' modal window, with the source box's font and colours. Using disposes the window after it
        ' closes.
        If Trim(txtIntNote.Text) <> "" Then
            Try
                Using myF As New Form
                Dim myT As New TextBox

                myT.ScrollBars = ScrollBars.Vertical
                myT.BorderStyle = BorderStyle.FixedSingle
                myT.Dock = DockStyle.Fill
                myT.Multiline = True
                myT.ReadOnly = True
                myT.Text = txtIntNote.Text
                myT.Font = txtIntNote.Font
                myT.BackColor = txtIntNote.BackColor
                myT.ForeColor = txtIntNote.ForeColor
                myT.SelectionStart = 0

                myF.ShowInTaskbar = False
                myF.MinimizeBox = False
                myF.Height = 400
                myF.Width = 400
                myF.Controls.Add(myT)
                myF.StartPosition = FormStartPosition.CenterScreen
                myF.Text = "Internal Notes"
                myF.ShowDialog()
                End Using
            Catch ex As Exception

            End Try


        End If
    End Sub

    Private Sub txtIntNote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIntNote.TextChanged

    End Sub

#Region "View SO Notes"




    Private Sub cboxTextOpts_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxTextOpts.KeyPress

        ' Marking every key as handled stops free typing, so the text can only be one of the
        ' listed options matched in btnFindText_Click.
        e.Handled = True
    End Sub

    Private Sub cboxTextOpts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxTextOpts.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' The date range is inclusive at the start and exclusive at the end, one day after dtpSOTo.
    ''' For example, picking the same day for both dates covers that whole day. The radio button
    ''' chooses whether the order date or the actual date is filtered and sorted.
    ''' </summary>
    Private Sub btnFindText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindText.Click
        Dim sNotesClause As String = ""
        Dim sSearchString As String = txtSearchText.Text
        Dim sDateRes As String = ""
        Dim sOrderBy As String = ""
        If rbOrdDate.Checked = True Then
            sDateRes = " s3ORDERS.ORDDATE>='" & Format(dtpSOFrom.Value, "MM/dd/yyyy") & "' AND s3ORDERS.ORDDATE<'" & Format(dtpSOTo.Value.AddDays(1), "MM/dd/yyyy") & "' "
            sOrderBy = " ORDER BY s3ORDERS.ORDDATE DESC,s3ORDERS.SYSID DESC "
        Else
            sDateRes = " s3ORDERINFO.sACTDATE>='" & Format(dtpSOFrom.Value, "MM/dd/yyyy") & "' AND s3ORDERINFO.sACTDATE<'" & Format(dtpSOTo.Value.AddDays(1), "MM/dd/yyyy") & "' "
            sOrderBy = " ORDER BY s3ORDERINFO.sACTDATE DESC,s3ORDERS.SYSID DESC "
        End If

        ' An option that matches no case leaves sNotesClause empty, so only the date filter
        ' applies. "ALL Text" joins the order notes, internal notes and line notes with OR.
        Select Case cboxTextOpts.Text
            Case "ALL Text"
                sNotesClause = " AND (s3ORDERINFO.sNOTES LIKE '%" & CheckString(sSearchString) & "%' OR s3ORDERINFO.sNOTES2 LIKE '%" & CheckString(sSearchString) & "%' OR s3ORDERDETAIL_1.sLINENOTES LIKE '%" & CheckString(sSearchString) & "%') "

            Case "Order Note Text"
                sNotesClause = " AND s3ORDERINFO.sNOTES LIKE '%" & CheckString(sSearchString) & "%' "
            Case "Internal Note Text"
                sNotesClause = " AND s3ORDERINFO.sNOTES2 LIKE '%" & CheckString(sSearchString) & "%' "
            Case "Item Note Text"
                sNotesClause = " AND s3ORDERDETAIL_1.sLINENOTES LIKE '%" & CheckString(sSearchString) & "%' "
        End Select

        ' Arguments are positional: the date filter is first, the sort is fourth and the notes
        ' clause is thirteenth.
        Me.PopSalesOrders(sDateRes, "", "", sOrderBy, "", "", "", "", "", "", "", "", sNotesClause, "")

    End Sub

#End Region

#Region "Search Text"
    Private Sub txtSearchText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchText.KeyDown
        ' Enter in the search box runs the same search as the button.
        If e.KeyCode = Keys.Enter Then
            btnFindText.PerformClick()
        End If
    End Sub

    Private Sub txtSearchText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchText.TextChanged

    End Sub
#End Region

    Private Sub btnLUPaymentMethod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUPaymentMethod.Click
        Dim iPM As Long = 0
        ' The ID is kept only when the lookup returns a value other than 0.
        iPM = ShowLookUp("SELECT sPAYMENT,SYSORDERPAYMENTMETHOD FROM agORDERPAYMENTMETHOD ORDER BY sPAYMENT ASC", "Payment Method,ID", txtPaymentMethod)
        If iPM <> 0 Then iPaymentMethodID = iPM

    End Sub

    Private Sub txtPaymentMethod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaymentMethod.TextChanged
        ' Clearing the box resets iPaymentMethodID to 0, so no stale method ID stays behind.
        If txtPaymentMethod.Text = "" Then iPaymentMethodID = 0
    End Sub


    Private Sub txtSecCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged

    End Sub

    Private Sub txtLinkOrder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLinkOrder.TextChanged

    End Sub



    Private Sub btnChangeHandles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeHandles.Click
        Dim iStatus As Long

        ' Orders in live, complete or delivered status are refused before anything is written.
        iStatus = GetID("ORDSTATUS", "s3ORDERS", "SYSID=" & iOrdNo)
        If iStatus = cnstLIVEORDER Or iStatus = cnstCOMPORDER Or iStatus = cnstDELIVERED Then
            cMsgBoxOK("Ok", "I'm sorry but the Order is now in a Status where it cannot be ammended and therefore the Handles cannot be changed.", "Information", False, False)
        Else
            ' A return value of 1 means the first button, "Yes".
            If cMsgBox("Yes", "No", "Change the Handles on the Order to the Ones Selected? (This will Save the New Defaults and Change the Items accordingly)", "Please Confirm", False, False) = 1 Then

                Try
                    ' The defaults are saved to the order info first. Then every line of the order
                    ' has its handle and drawer overwritten with the same IDs. Each update is a
                    ' separate call, so an error part way through keeps the updates already made.
                    UpdateData("s3ORDERINFO", "sDEFHANDLE", iDefHandleID.ToString, "sORDERID=" & iOrdNo)
                    UpdateData("s3ORDERINFO", "sDEFDRAWER", iDefDrawerHandleID.ToString, "sORDERID=" & iOrdNo)
                    UpdateData("s3ORDERDETAIL", "sHANDLE", iDefHandleID.ToString, "sORDERID=" & iOrdNo)
                    UpdateData("s3ORDERDETAIL", "sDRAWER", iDefDrawerHandleID.ToString, "sORDERID=" & iOrdNo)
                    ' Reloads the order items so that the grid shows the new handles.
                    GetOrderItems()
                    cMsgBoxOK("Ok", "The Defaults and Items were changed.", "Success", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error in Change the Handles.", "Error", False, False)
                End Try


            End If
        End If

    End Sub


    ''' <summary>
    ''' The caption is read from the late-bound sender's text. If the control has no text property,
    ''' or its text is empty, "Help" is used. The form name and the sender's name are passed to
    ''' ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strName As String
        Try
            strName = sender.text
        Catch ex As Exception
            strName = "Help"
        End Try
        If strName = "" Then strName = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strName, Nothing)
    End Sub
End Class
