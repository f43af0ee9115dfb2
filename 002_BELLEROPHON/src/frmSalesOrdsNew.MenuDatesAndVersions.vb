' Drives the copy-order, printing, deferral, collection-date, range-alias and order-version
' actions of the sales order form. Most handlers read the focused order or the form's current
' order (iOrdNo) and run SQL through the shared OleDb connection on myDad. The deferral and
' collection dialogs are reused forms that take over their panel on the first show, tracked by
' bDefAdded and bCollAdded. A new version is built in a fixed order: GetNewOrdRevNo numbers it, a
' revision row is inserted, the detail, pricing and service data are copied into revision tables,
' SetOrderVersionsFalse makes it the only current version, and GetOrderVersions reloads the grid.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraLayout
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Prepares the copy panel for the focused order: it loads the range combo with the ranges open
    ''' to that order's customer, fills any empty product combos, then centres and shows the panel.
    ''' With no data row focused (negative handle) nothing happens.
    ''' </summary>
    Private Sub bbiCopyOrder1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCopyOrder1.ItemClick
        Dim myCustID As Long = 0
        Dim myCustType As Long = 0
        Dim mySpecRangeID As Long = 0
        Dim mySpecRangeCustTypeID As Long = 0
        Dim bRangeSpec As Boolean = False
        Dim mySql As String = ""
        If Me.dgViewOrders.FocusedRowHandle >= 0 Then
            Me.tbCopyOrder.Text = dgViewOrders.GetRowCellValue(dgViewOrders.FocusedRowHandle, "Order No")
            Me.tbCopyOrder.Tag = dgViewOrders.GetRowCellValue(dgViewOrders.FocusedRowHandle, "Order No")

            ' The customer comes from the order record, and the customer type from that customer;
            ' both choose the range list below.
            myCustID = GetID("CUSTID", "s3ORDERS", "SYSID=" & Me.tbCopyOrder.Text)
            myCustType = GetID("TYPE", "s3CUSTOMER", "SYSID=" & myCustID.ToString)

            'Populate the Ranges.
            Dim mySqlRangeWhere As String = ""
            mySpecRangeCustTypeID = 0
            bRangeSpec = False
            ' A range link for this exact customer wins; the customer type is tried only when the
            ' customer lookup returns 0.
            mySpecRangeCustTypeID = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTID=" & myCustID.ToString)
            mySqlRangeWhere = ""
            If mySpecRangeCustTypeID <> 0 Then
                bRangeSpec = True
                mySqlRangeWhere = "agRANGECUSTTYPES.iCUSTID=" & myCustID.ToString
                ' A link counts while today falls between its publish and expiry dates inclusive,
                ' or when both dates are null. A link with only one null date matches neither
                ' test. Dates are quoted in month-first form.
                mySqlRangeWhere &= " AND ((DPUBDATE <= '" & Format(Now.Date, "MM/dd/yyyy") & "' AND DEXPDATE >= '" & Format(Now.Date, "MM/dd/yyyy") & "') "
                mySqlRangeWhere &= "OR (DPUBDATE IS NULL AND DEXPDATE IS NULL)) "
            End If
            If mySpecRangeCustTypeID = 0 Then
                mySpecRangeCustTypeID = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTTYPE=" & myCustType.ToString)
                If mySpecRangeCustTypeID <> 0 Then
                    bRangeSpec = True
                    mySqlRangeWhere = "agRANGECUSTTYPES.iCUSTTYPE = " & myCustType.ToString
                    mySqlRangeWhere &= " AND ((DPUBDATE <= '" & Format(Now.Date, "MM/dd/yyyy") & "' AND DEXPDATE >= '" & Format(Now.Date, "MM/dd/yyyy") & "') "
                    mySqlRangeWhere &= "OR (DPUBDATE IS NULL AND DEXPDATE IS NULL)) "
                End If
            End If
            ' When neither the customer nor its type has a link, every available range is offered
            ' instead.
            If bRangeSpec = True Then
                mySql = "SELECT rRANGENAME "
                mySql &= "FROM agRANGECUSTTYPES LEFT OUTER JOIN "
                mySql &= "s3RANGES ON agRANGECUSTTYPES.iRANGEID = s3RANGES.SYSID "
                ' The date test sits inside its own parentheses, so the availability filter
                ' applies to both the dated and the undated case.
                mySql &= "WHERE (" & mySqlRangeWhere & ")" & " AND rAVAILABLE='True'"
                mySql &= " ORDER BY rRANGENAME ASC"
                PopComboBox(Me.tbRangeCopy, mySql, "rRANGENAME", False)
            Else
                PopComboBox(Me.tbRangeCopy, "SELECT rRANGENAME FROM s3RANGES WHERE rAVAILABLE='True' ORDER BY rRANGENAME ASC", "rRANGENAME", False)
            End If

            'Populate the Product Drop Downs if they are empty.
            If Me.tbCarcCopy.Properties.Items.Count = 0 Then Me.tbCarcCopy.Properties.Items.AddRange(Me.txtDefCarcass.Properties.Items)
            If Me.tbWtopCopy.Properties.Items.Count = 0 Then Me.tbWtopCopy.Properties.Items.AddRange(Me.txtDefWorktop.Properties.Items)
            If Me.tbDefDoorCopy.Properties.Items.Count = 0 Then Me.tbDefDoorCopy.Properties.Items.AddRange(Me.txtDefHandle.Properties.Items)
            If Me.tbDefDrawerCopy.Properties.Items.Count = 0 Then Me.tbDefDrawerCopy.Properties.Items.AddRange(Me.txtDefDrawerHandle.Properties.Items)

            ' Centres the panel on the orders grid. For example, a grid 800 wide and a panel 300
            ' wide give Left = 250; CInt rounds halves to even.
            Me.pCopy.Left = CInt((Me.dgOrders.Width / 2) - (Me.pCopy.Width / 2))
            Me.pCopy.Top = CInt((Me.dgOrders.Height / 2) - (Me.pCopy.Height / 2))
            Me.pCopy.Visible = True
            Me.tbRangeCopy.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Hides the error panel and sends it behind the other controls so it no longer covers them.
    ''' </summary>
    Private Sub btHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHide.Click
        Me.pErrors.Visible = False
        Me.pErrors.SendToBack()
    End Sub
    Private Sub bbiCopyList1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCopyList1.ItemClick
        ' Multi-select is on only for the copy, so every grid row is selected and placed on the
        ' clipboard; it is switched off again afterwards.
        dgViewOrders.OptionsSelection.MultiSelect = True
        dgViewOrders.SelectAll()
        dgViewOrders.CopyToClipboard()
        dgViewOrders.OptionsSelection.MultiSelect = False
    End Sub

    ''' <summary>
    ''' Prints the factory order for the focused order straight to the printer through a viewer form
    ''' that is never shown. The Finally block disposes the viewer and closes the report whether or
    ''' not printing succeeds.
    ''' </summary>
    Private Sub bbiPrintFOrd1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPrintFOrd1.ItemClick
        If dgViewOrders.FocusedRowHandle >= 0 Then
            Dim rptOrders As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
            Dim myFRV As frmCRView = Nothing
            Try
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                'Try to print the document.
                myFRV = New frmCRView
                rptOrders = s3GBCode.GetReport("FACTORYORDER", myDad)
                myFRV.UseWaitCursor = True
                myFRV.crRPT.ReportSource = rptOrders
                myFRV.crRPT.Zoom(1)
                'Only print header records that are not exploded.
                Dim myFilterForm As String = "{s3ORDERS.SYSID} = " & dgViewOrders.GetRowCellValue(dgViewOrders.FocusedRowHandle, "Order No").ToString & " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and (isnull({s3CUSTOMERADDRESSES.DEFINVOICE}) or {s3CUSTOMERADDRESSES.DEFINVOICE}=true)"
                ' The filter keeps this order only, invoice addresses marked 'Y' whose
                ' default-invoice flag is true or null, and detail lines whose exploded flag is
                ' false or null. It is set before RefreshReport so the printed data uses it.
                myFRV.crRPT.SelectionFormula = myFilterForm
                myFRV.crRPT.RefreshReport()
                myFRV.crRPT.PrintReport()
                Cursor.Current = System.Windows.Forms.Cursors.Default
                s3GBCode.cMsgBoxOK("Ok", "The Factory Order was Printed.", "Print Complete", False, False)
            Catch ex As Exception
                ' Any failure gets only a generic message. The cursor is reset in both branches
                ' because Finally does not reset it.
                Cursor.Current = System.Windows.Forms.Cursors.Default
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Printing the Factory Order.", "Error", False, False)
            Finally
                If myFRV IsNot Nothing Then myFRV.Dispose()
                If rptOrders IsNot Nothing Then
                    rptOrders.Close()
                    rptOrders.Dispose()
                End If
            End Try
        End If
    End Sub

    Private Sub bbiViewOrders1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiViewOrders1.ItemClick
        ' Reloads the orders list; the meaning of the empty filter arguments and the flag lies in
        ' RefreshView.
        RefreshView("", "", True)
    End Sub

    ''' <summary>
    ''' Accepts a deferred delivery date from the storage dialog. The date must be strictly later
    ''' than the actual delivery date; otherwise nothing is saved and the dialog stays open. On
    ''' success a note goes to the top of the internal notes, the notes are saved, the modified
    ''' stamp is refreshed, an audit entry is written when bRecChanges is set, and the dialog
    ''' closes.
    ''' </summary>
    Private Sub btnDefDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefDate.Click
        Dim bAbort As Boolean = False
        ' The actual delivery date text is converted by VB's implicit String-to-Date conversion,
        ' so it must hold a readable date.
        Dim dOldDeliveryDate As Date = txtActDelDate.Text
        ' Formatting to day-first text and converting back keeps only the date part of the picker
        ' value, so times do not affect the comparison.
        Dim dNewDeliveryDate As Date = Format(dtpDefDate.DateTime, "dd/MM/yyyy")
        'Check New Delivery Date.
        If dNewDeliveryDate <= dOldDeliveryDate Then
            bAbort = True
            s3GBCode.cMsgBoxOK("Ok", "The New Deferred Delivery Date you are requesting cannot be before or the same as the Original Delivery Date.", "Date Problem", False, False)
        End If
        'Continue of New Entered Date is Fine.
        If Not bAbort Then
            'Store Text Aginst the Internal Notes.
            Me.txtIntNote.Text = (myDad.lbluser.Text & " : " & Format(Now, "dd/MM/yyyy HH:mm:ss") & " - Has requested the following New Delivery Date (" & Format(Me.dtpDefDate.DateTime, "dd/MM/yyyy").ToString & ") for this Deferred for Storage Order." & vbNewLine & vbNewLine & Me.txtIntNote.Text)
            'Save the Internal Notes.
            UpdateData("s3ORDERINFO", "sNOTES2", "'" & s3GBCode.CheckString(Me.txtIntNote.Text) & "'", "sORDERID=" & iOrdNo)
            ' Same save pattern as the collection date: stamp the user modification, then reload
            ' that information into the form.
            UpdateUserModified()
            GetUserUpdateInfo()
            'RECORD ADDED TO AUDIT_TRAIL TABLE.
            If bRecChanges = True Then RecChange("Tagged a Deferrel Date to the Order.")
            'tell the user we have added the text
            s3GBCode.cMsgBoxOK("Ok", "The New Deferrel Date has been tagged against the Orders Internal Notes.", "Done", False, False)
            ' A form shown with ShowDialog is hidden rather than disposed on Close, so myDefForm
            ' and its panel can be shown again.
            Me.myDefForm.Close()
        End If
    End Sub

    Private Sub btnCancelDefDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelDefDate.Click
        Me.myDefForm.Close()
    End Sub

    Private Sub chkboxIStore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxIStore.CheckedChanged
        ' bOrderLoading stops writes while the form sets the box itself during a load. Otherwise
        ' the in-store flag is saved at once, and checking it opens the deferral dialog.
        If bOrderLoading = False Then
            UpdateData("s3ORDERS", "INSTORE", "'" & chkboxIStore.Checked.ToString & "'", "SYSID=" & iOrdNo)
            If Me.chkboxIStore.Checked = True Then
                ' The panel is moved into the dialog and sized only on the first show; bDefAdded
                ' records that this has been done.
                If bDefAdded = False Then
                    myDefForm.StartPosition = FormStartPosition.CenterScreen
                    myDefForm.ShowInTaskbar = False
                    myDefForm.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
                    myDefForm.ControlBox = False
                    myDefForm.Width = Me.pStore.Width
                    myDefForm.Height = Me.pStore.Height
                    ' Adding pStore to the dialog's controls removes it from its earlier parent,
                    ' since a WinForms control has only one parent.
                    myDefForm.Controls.Add(Me.pStore)
                    Me.pStore.Dock = DockStyle.Fill
                    Me.pStore.Visible = True
                    bDefAdded = True
                End If
                ' Blocks until btnDefDate or btnCancelDefDate closes the dialog.
                Me.myDefForm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub chkboxIStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxIStore.Click

    End Sub

    Private Sub btnUseCollDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseCollDate.Click
        ' The collection date is stored month-first, while the audit text below shows it
        ' day-first.
        UpdateData("s3ORDERINFO", "sCOLLECTDATE", "'" & Format(dtpCollDate.DateTime, "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
        UpdateUserModified()
        GetUserUpdateInfo()
        'RECORD ADDED TO AUDIT_TRAIL TABLE.
        If bRecChanges = True Then RecChange("Changed the Collection Date From '" & Me.txtCollectDate.Text & "' to '" & Format(Me.dtpCollDate.DateTime, "dd/MM/yyyy") & "'.")
        ' The Date is turned into text by implicit conversion in the current culture.
        Me.txtCollectDate.Text = dtpCollDate.DateTime
        'tell the user we have added the text
        s3GBCode.cMsgBoxOK("Ok", "The New Collection Date has been Saved.", "Done", False, False)
        Me.myCollForm.Close()
    End Sub

    Private Sub btnCancelCollDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelCollDate.Click
        Me.myCollForm.Close()
    End Sub

    Private Sub btnCreateCredNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateCredNote.Click
        ' Opens credit notes by calling the grandparent form's navigation handler directly, with
        ' event data built from that item's first link; the item must have at least one link.
        Dim e2 As New NavBarLinkEventArgs(myMum.myMum.nbiCreditNotes.Links(0))
        myMum.myMum.nbiCreditNotes_LinkClicked(sender, e2)
    End Sub

    Private Sub txtCollectDate_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCollectDate.ButtonClick
        ' One-time move of the collection panel into its dialog, the same set-up as the deferral
        ' dialog and guarded by bCollAdded.
        If bCollAdded = False Then
            myCollForm.StartPosition = FormStartPosition.CenterScreen
            myCollForm.ShowInTaskbar = False
            myCollForm.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            myCollForm.ControlBox = False
            myCollForm.Width = Me.pCollDate.Width
            myCollForm.Height = Me.pCollDate.Height
            myCollForm.Controls.Add(Me.pCollDate)
            Me.pCollDate.Dock = DockStyle.Fill
            Me.pCollDate.Visible = True
            bCollAdded = True
        End If
        Try
            ' Loads the picker from the current text with the time removed. Text that is not a
            ' date, such as an empty box, throws and falls back to today.
            dtpCollDate.DateTime = Format(CDate(Me.txtCollectDate.Text), "dd/MM/yyyy")
        Catch ex As Exception
            dtpCollDate.DateTime = Format(Now, "dd/MM/yyyy")
        End Try
        myCollForm.ShowDialog()
    End Sub

    Private Sub txtCollectDate_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCollectDate.EditValueChanged

    End Sub

    Private Sub txtWtopLen_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWtopLen.EditValueChanged

    End Sub

    Private Sub txtWtopDepth_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWtopDepth.EditValueChanged

    End Sub

    Private Sub txtWtopLen_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWtopLen.KeyPress
        ' Digits always pass. Any other key is blocked unless it is the first '.' or a backspace
        ' (code 8). For example, typing '.' into "12.5" is blocked, and Enter (13) is blocked too.
        ' The Asc result is compared to 8 through VB's implicit conversion.
        If Not Char.IsNumber(e.KeyChar) Then
            If InStr(sender.text, ".", CompareMethod.Text) > 0 Then
                If Asc(e.KeyChar).ToString <> 8 Then
                    e.Handled = True
                End If
            Else
                If e.KeyChar <> "." Then
                    If Asc(e.KeyChar).ToString <> 8 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub txtWtopLen_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWtopLen.KeyUp
        ' Tab on key-up sends focus to btnAddItem.
        If e.KeyCode = Keys.Tab Then
            btnAddItem.Focus()
        End If
    End Sub
    Private Sub txtWtopDepth_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWtopDepth.KeyPress
        ' Same key rules as the worktop length box: digits, one decimal point and backspace.
        If Not Char.IsNumber(e.KeyChar) Then
            If InStr(sender.text, ".", CompareMethod.Text) > 0 Then
                If Asc(e.KeyChar).ToString <> 8 Then
                    e.Handled = True
                End If
            Else
                If e.KeyChar <> "." Then
                    If Asc(e.KeyChar).ToString <> 8 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub cboxItemDecEnd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxItemDecEnd.SelectedIndexChanged

    End Sub

    Private Sub btnLUAliases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUAliases.Click
        ShowAlias(txtDefRange)
    End Sub
    ''' <summary>
    ''' Opens the range alias lookup for a text box. The customer's alias set is tried first, then
    ''' its customer type's set; with neither, only a message is shown. Otherwise the lookup grid
    ''' lists the ranges and aliases of that set, and the chosen Range is written back into the box.
    ''' </summary>
    Private Sub ShowAlias(ByVal myTextBox As DevExpress.XtraEditors.TextEdit)
        Dim mySql As String = ""
        Dim mySql2 As String = ""
        Dim bSpecificCust As Boolean = False
        Dim myResult As Long = 0
        myResult = GetID("SYSRANGEALIASCUSTTYPES", "agRANGEALIASCUSTTYPES", "iCUSTID=" & lblCUSTID.Text)
        If myResult <> 0 Then bSpecificCust = True
        If bSpecificCust = False Then
            myResult = GetID("SYSRANGEALIASCUSTTYPES", "agRANGEALIASCUSTTYPES", "iCUSTTYPEID=" & iCustTypeID.ToString)
            If myResult <> 0 Then bSpecificCust = True
        End If
        If bSpecificCust = True Then
            If Trim(myTextBox.Text) <> "" Then
                ' Typed text narrows the list unless it is blank or "NOT REQUIRED"; the text may
                ' match anywhere in the alias or the range name.
                If Trim(myTextBox.Text) <> "NOT REQUIRED" Then
                    mySql2 = " AND (vRANGEALIAS LIKE '%" & s3GBCode.CheckString(myTextBox.Text) & "%' OR s3RANGES.rRANGENAME LIKE '%" & s3GBCode.CheckString(myTextBox.Text) & "%') "
                End If
            End If
            mySql = "SELECT s3RANGES.SYSID AS ID, s3RANGES.rRANGENAME AS Range, agRANGEALIASES.vRANGEALIAS AS Alias "
            mySql &= "FROM agRANGEALIASES RIGHT OUTER JOIN "
            mySql &= "s3RANGES ON agRANGEALIASES.iRANGEID = s3RANGES.SYSID "
            mySql &= "WHERE SYSRANGEALIASCUSTTYPES=" & myResult.ToString & mySql2
            Try
                'Populate the LookupValue into the text box.
                myResult = s3GBCode.ShowLookupGrid(myDad, mySql, myTextBox, "Range", "ID", True)
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Loading the Range Alias Lookup.", "Error", False, False)
            Finally
            End Try
        Else
            s3GBCode.cMsgBoxOK("Ok", "This customer/customer type has no range aliases setup.", "Information", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Returns the next revision number for an order. The descending sort makes ExecuteScalar
    ''' return the highest existing number, which FixNullInt turns into an integer. A result of 0
    ''' gives 1; existing versions 1, 2 and 3 give 4.
    ''' </summary>
    Private Function GetNewOrdRevNo(ByVal myOrdNo As String) As Integer
        Dim myCount As Integer = 0
        Dim mySql As String = ""
        Dim myCmnd3 As New OleDb.OleDbCommand
        mySql = "SELECT iREVISIONNO FROM agREVISIONS WHERE iORDNO= " & myOrdNo & " ORDER BY iREVISIONNO DESC"
        myCmnd3.CommandText = mySql
        myCmnd3.Connection = myDad.myOleConnection
        myCount = s3GBCode.FixNullInt(myCmnd3.ExecuteScalar)
        If myCount = 0 Then
            myCount = 1
        Else
            myCount = myCount + 1
        End If
        GetNewOrdRevNo = myCount
    End Function

    ''' <summary>
    ''' Clears the current flag on every other revision of the order, and sets it on myVerNo only
    ''' when bSetTrue is passed. It then records myVerNo as the order's CURREVISION and updates the
    ''' header label; order 100 version 3 reads "SO100 Version 3".
    ''' </summary>
    Private Sub SetOrderVersionsFalse(ByVal myOrdNo As String, ByVal myVerNo As String, Optional ByVal bSetTrue As Boolean = False)
        Dim mySql As String = ""
        Dim myCmnd3 As New OleDb.OleDbCommand
        mySql = "UPDATE agREVISIONS SET bCURRENTVER ='False' WHERE iORDNO= " & myOrdNo & " AND iREVISIONNO<>" & myVerNo
        myCmnd3.CommandText = mySql
        myCmnd3.Connection = myDad.myOleConnection
        myCmnd3.ExecuteScalar()
        'Ratify it.
        If bSetTrue = True Then
            mySql = "UPDATE agREVISIONS SET bCURRENTVER ='True' WHERE iORDNO= " & myOrdNo & " AND iREVISIONNO=" & myVerNo
            myCmnd3.CommandText = mySql
            myCmnd3.Connection = myDad.myOleConnection
            myCmnd3.ExecuteScalar()
        End If
        UpdateData("s3ORDERS", "CURREVISION", myVerNo, "SYSID=" & myOrdNo)
        lblORDERNO.Text = "SO" & myOrdNo & " Version " & myVerNo
    End Sub
    ''' <summary>
    ''' Reloads the version grid, newest first. Binding an empty table first clears the old rows.
    ''' Focus is restored by row position, not by ID, so after a new version is added the same
    ''' position holds a different version.
    ''' </summary>
    Private Sub GetOrderVersions()
        Dim myDAdSI As System.Data.OleDb.OleDbDataAdapter
        Dim myDTabSI As DataTable
        Dim mySql As String = ""
        Dim myCount As Integer = 0
        ' Taken before rebinding, because rebinding resets the focused row.
        myCount = Me.gvOrderVers.FocusedRowHandle
        myDTabSI = New DataTable("Clear")
        Me.gcOrderVers.DataSource = myDTabSI
        mySql = "SELECT agREVISIONS.SYSREVISIONS AS ID, agREVISIONS.iREVISIONNO AS Version, agREVISIONS.bCURRENTVER AS [Current], agREVISIONS.sNOTES AS Notes, "
        mySql &= "s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Created By], agREVISIONS.dDATETIME AS [Creation Date] "
        mySql &= "FROM agREVISIONS LEFT OUTER JOIN "
        mySql &= "s3STAFF ON agREVISIONS.iUSERID = s3STAFF.USERid "
        mySql &= "WHERE iORDNO=" & iOrdNo
        mySql &= " ORDER BY iREVISIONNO DESC"

        myDAdSI = New OleDb.OleDbDataAdapter(mySql, myDad.myOleConnection)
        myDTabSI = New DataTable("OrderVersions")
        myDAdSI.Fill(myDTabSI)
        Me.gcOrderVers.DataSource = myDTabSI
        Me.gvOrderVers.Columns("ID").Visible = False
        Me.gvOrderVers.Columns("Version").Width = 60
        Me.gvOrderVers.Columns("Notes").Width = 100
        Me.gvOrderVers.Columns("Creation Date").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.gvOrderVers.Columns("Creation Date").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"
        Me.gvOrderVers.Columns("Creation Date").Width = 100
        If myCount >= 0 Then Me.gvOrderVers.FocusedRowHandle = myCount
    End Sub
    Private Sub btnCreateNewVer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateNewVer.Click
        Dim myOStatus As String = ""
        myOStatus = GetID("ORDSTATUS", "s3ORDERS", "SYSID=" & iOrdNo)
        ' Only orders still at enquiry or pre-order status may gain versions.
        If myOStatus = s3GBCode.cnstENQORDER Or myOStatus = s3GBCode.cnstPREORDER Then
            CreateNewOrdVersion()
        Else
            s3GBCode.cMsgBoxOK("Ok", "You cannot create new versions for this order as the order status no longer allows it.", "Information", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Creates a version numbered by GetNewOrdRevNo and snapshots the order into the revision
    ''' tables. The first call writes version 1 as "Original Version." and then calls itself, so
    ''' version 2 is made at once with the typed notes. The notes box is cleared only after that
    ''' inner call, so the inner call still reads the typed notes.
    ''' </summary>
    Private Sub CreateNewOrdVersion()
        Dim myCount As Integer = 0
        Dim mySql As String = ""
        Dim myCmnd3 As New OleDb.OleDbCommand
        myCount = GetNewOrdRevNo(iOrdNo)
        'Set the Version Notes.
        Dim myVerNotes As String = ""
        If myCount = 1 Then
            myVerNotes = "Original Version."
        Else
            myVerNotes = meOrdVerNotes.Text
        End If
        mySql = "INSERT INTO agREVISIONS (SYSREVISIONS,iORDNO,iREVISIONNO,iUSERID,dDATETIME,sNOTES,bCURRENTVER) VALUES ("
        ' The key comes from GetNewSeed. The notes are sent through an OleDb positional parameter,
        ' which is matched by order, not by name.
        mySql &= s3GBCode.GetNewSeed(myDad).ToString & ","
        mySql &= iOrdNo & ","
        mySql &= myCount.ToString & ","
        mySql &= myDad.UserId.ToString & ",'"
        ' The creation time is written as month-first text to the minute.
        mySql &= Format(Now, "MM/dd/yyyy HH:mm") & "',"
        mySql &= "?,'True')"
        myCmnd3.CommandText = mySql
        myCmnd3.Connection = myDad.myOleConnection
        myCmnd3.Parameters.AddWithValue("?", myVerNotes)
        myCmnd3.ExecuteScalar()
        'Now Copy the Items to the revision table.
        CopyNewVerItems(iOrdNo, myCount.ToString)
        CopyNewVerPriceing(iOrdNo, myCount.ToString)
        CopyNewVerServiceCodes(iOrdNo, myCount.ToString)
        CopyNewVerServiceSched(iOrdNo, myCount.ToString)
        ' bSetTrue is False because the inserted row already has bCURRENTVER 'True'. myCount is
        ' converted implicitly to the String parameter.
        SetOrderVersionsFalse(iOrdNo, myCount, False)
        'Immediately create another version.
        If myCount = 1 Then
            CreateNewOrdVersion()
        End If
        Me.meOrdVerNotes.Text = ""
        GetOrderVersions()
    End Sub
    ''' <summary>
    ''' Replaces the stored detail snapshot for one version. Rows for that order and version are
    ''' deleted first so a repeat run leaves no duplicates. SELECT * adds the version number as the
    ''' last value, so the revision table's columns must follow the live table's column order with
    ''' the revision column last.
    ''' </summary>
    Private Sub CopyNewVerItems(ByVal myOrdNo As String, ByVal myVerNo As String)
        Dim mySql As String = ""
        Dim myCmnd3 As New OleDb.OleDbCommand
        mySql = "DELETE FROM agREVISIONSORDERDETAIL WHERE sORDERID=" & myOrdNo & " AND sREVISIONNO=" & myVerNo
        myCmnd3.CommandText = mySql
        myCmnd3.Connection = myDad.myOleConnection
        myCmnd3.ExecuteScalar()
        mySql = "INSERT INTO agREVISIONSORDERDETAIL "
        mySql &= "SELECT *," & myVerNo & " FROM s3ORDERDETAIL WHERE sORDERID=" & myOrdNo
        myCmnd3.CommandText = mySql
        myCmnd3.Connection = myDad.myOleConnection
        myCmnd3.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Restores the live detail lines from a version: it deletes every live line of the order, then
    ''' inserts the columns listed by ReturnOrdDetailCols, which must line up with s3ORDERDETAIL's
    ''' columns.
    ''' </summary>
    Private Sub CopyNewVerItemsToLive(ByVal myOrdNo As String, ByVal myVerNo As String)
        Dim mySql As String = ""
        Dim myCmnd3 As New OleDb.OleDbCommand
        mySql = "DELETE FROM s3ORDERDETAIL WHERE sORDERID=" & myOrdNo
        myCmnd3.CommandText = mySql
        myCmnd3.Connection = myDad.myOleConnection
        myCmnd3.ExecuteScalar()
        mySql = "INSERT INTO s3ORDERDETAIL "
        mySql &= "SELECT " & ReturnOrdDetailCols() & " FROM agREVISIONSORDERDETAIL WHERE sORDERID=" & myOrdNo & " AND sREVISIONNO=" & myVerNo
        myCmnd3.CommandText = mySql
        myCmnd3.Connection = myDad.myOleConnection
        myCmnd3.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Pricing counterpart of CopyNewVerItems, keyed by OrderNo and iREVISIONNO. It has the same
    ''' delete-then-insert order and the same rule that the columns must line up with the version
    ''' value last.
    ''' </summary>
    Private Sub CopyNewVerPriceing(ByVal myOrdNo As String, ByVal myVerNo As String)
        Dim mySql As String = ""
        Dim myCmnd3 As New OleDb.OleDbCommand
        mySql = "DELETE FROM agREVISIONSORDERPRICE WHERE OrderNo=" & myOrdNo & " AND iREVISIONNO=" & myVerNo
        myCmnd3.CommandText = mySql
        myCmnd3.Connection = myDad.myOleConnection
        myCmnd3.ExecuteScalar()
        mySql = "INSERT INTO agREVISIONSORDERPRICE "
        mySql &= "SELECT *," & myVerNo & " FROM agORDERPRICE WHERE OrderNo=" & myOrdNo
        myCmnd3.CommandText = mySql
        myCmnd3.Connection = myDad.myOleConnection
        myCmnd3.ExecuteScalar()
    End Sub

End Class
