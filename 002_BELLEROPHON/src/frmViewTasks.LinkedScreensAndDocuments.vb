' Opens related records from the task screen as docked tabs inside the parent form's main tab
' control: a CRM customer, a sales order or a purchase order, using this form's customerID,
' OrderNum and POrderNum. The parent form (myDad) holds the flags bCRMTaskAdmin, bSalesMenu and
' bPurchMenu, which record whether each host tab is already open. When a flag is set, the existing
' tab is disposed and a fresh one is built in its place. The file also closes a task and its
' alert, with campaign bookkeeping, wires hover help onto every control, handles the task search
' grid, and sends campaign documents to each campaign customer.
Imports s3GeneralVB.s3GBCode


Partial Public Class frmViewTasks
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the CRM screen for customerID in a tab titled "CRM Customers". If the parent flag says
    ''' that tab is already open, the old page is removed and rebuilt, so only one such tab is kept.
    ''' A first opening finishes with frmInit; a replacement finishes with custInfo.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        'this will pop a CRM customer up
        Dim frm As frmCRM
        With myDad
            frm = New frmCRM
            If .bCRMTaskAdmin = False Then
                Dim xtr As New DevExpress.XtraTab.XtraTabPage
                ' A form must have TopLevel set to False before it is added to another control's
                ' Controls collection, otherwise WinForms throws; it is then docked to fill the
                ' tab page.
                frm.TopLevel = False
                frm.Dock = DockStyle.Fill
                frm.Visible = True
                frm.myDad = myDad
                frm.myMum = myDad
                ' Setting the flag sends the next click down the replacing branch.
                .bCRMTaskAdmin = True
                xtr.Controls.Add(frm)
                xtr.Text = "CRM Customers"
                xtr.ImageIndex = 23
                .xtcMain.TabPages.Add(xtr)
                Me.myDad.xtcMain.SelectedTabPage = xtr
                ' custID is assigned after the tab is shown and before the init call, so that call
                ' runs with the customer already set.
                frm.custID = customerID
                frm.frmInit()

            Else
                SelectNewTabPage(.xtcMain, "CRM Customers")
                ' Whichever page is selected after SelectNewTabPage is the one disposed, so this
                ' relies on that call selecting the "CRM Customers" tab.
                .xtcMain.SelectedTabPage.Dispose()
                Dim xtr As New DevExpress.XtraTab.XtraTabPage
                frm.TopLevel = False
                frm.Dock = DockStyle.Fill
                frm.Visible = True
                frm.myDad = myDad
                frm.myMum = myDad
                .bCRMTaskAdmin = True
                xtr.Controls.Add(frm)
                xtr.Text = "CRM Customers"
                xtr.ImageIndex = 23
                .xtcMain.TabPages.Add(xtr)
                Me.myDad.xtcMain.SelectedTabPage = xtr
                frm.custID = customerID
                frm.custInfo()
            End If
        End With
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        ' Any change to this combo rebuilds the task grid.
        Call reLoadGrid()
    End Sub

    ''' <summary>
    ''' Opens sales order OrderNum. It builds a "Sales Orders" host (frmSalesOrds) on the main tab
    ''' control and a nested "New/Amend Sales Orders" tab holding frmSalesNew. It then types the
    ''' order number into the find box and clicks the find button in code. If the host tab is
    ''' already open, it is disposed and rebuilt first.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Dim frm As frmSalesNew

        With Me.myDad
            If .bSalesMenu = False Then
                Dim xtr As New DevExpress.XtraTab.XtraTabPage
                Dim frm2 As New frmSalesOrds
                frm2.TopLevel = False
                frm2.Dock = DockStyle.Fill
                frm2.Visible = True
                frm2.myDad = myDad
                frm2.myMum = myDad
                ' MainForm points the child forms back at this task screen, whereas myDad is the
                ' shared parent.
                frm2.MainForm = Me
                .bSalesMenu = True

                xtr.Controls.Add(frm2)
                xtr.Text = "Sales Orders"
                xtr.ImageIndex = 3
                .xtcMain.TabPages.Add(xtr)
                Me.myDad.xtcMain.SelectedTabPage = xtr
                frm = New frmSalesNew

                If frm2.bSalesNew = False Then
                    frm.TopLevel = False
                    frm.Dock = DockStyle.Fill
                    frm.Visible = True
                    frm.myDad = myDad
                    ' The sales form's parent (mymum) is the Sales Orders host, not the main form,
                    ' because its tab lives inside the host's own tab control.
                    frm.mymum = frm2
                    frm.MainForm = Me
                    frm2.bSalesNew = True
                    Dim xtr2 As New DevExpress.XtraTab.XtraTabPage
                    xtr2.Controls.Add(frm)
                    xtr2.Text = "New/Amend Sales Orders"
                    xtr2.ImageIndex = 0
                    frm2.xtcSalesOrders.TabPages.Add(xtr2)
                    frm2.xtcSalesOrders.SelectedTabPage = xtr2
                    ' The order number is in place before formStart runs; PerformClick then runs
                    ' the find handler exactly as a user click would.
                    frm.txtFindSO.Text = OrderNum
                    frm.formStart("")
                    frm.btnFindSO.PerformClick()

                Else
                    SelectNewTabPage(frm2.xtcSalesOrders, "New/Amend Sales Orders")
                    frm2.xtcSalesOrders.SelectedTabPage.Dispose()
                    frm.txtFindSO.Text = OrderNum
                    frm.btnFindSO.PerformClick()
                    frm.Dock = DockStyle.Fill
                    frm.Visible = True
                    frm.myDad = myDad
                    frm.mymum = frm2
                    frm.MainForm = Me
                    frm2.bSalesNew = True
                    Dim xtr2 As New DevExpress.XtraTab.XtraTabPage
                    xtr2.Controls.Add(frm)
                    xtr2.Text = "New/Amend Sales Orders"
                    xtr2.ImageIndex = 0
                    frm2.xtcSalesOrders.TabPages.Add(xtr2)
                    frm2.xtcSalesOrders.SelectedTabPage = xtr2
                    frm.formStart("")
                    frm.txtFindSO.Text = OrderNum
                    frm.btnFindSO.PerformClick()
                End If
            Else
                ' Host tab already open: the selected page after SelectNewTabPage is disposed,
                ' then host and nested form are created again from scratch.
                SelectNewTabPage(.xtcMain, "Sales Orders")
                .xtcMain.SelectedTabPage.Dispose()
                Dim xtr As New DevExpress.XtraTab.XtraTabPage
                Dim frm2 As New frmSalesOrds
                frm2.TopLevel = False
                frm2.Dock = DockStyle.Fill
                frm2.Visible = True
                frm2.myDad = myDad
                frm2.myMum = myDad
                frm2.MainForm = Me
                .bSalesMenu = True
                xtr.Controls.Add(frm2)
                xtr.Text = "Sales Orders"
                xtr.ImageIndex = 3
                .xtcMain.TabPages.Add(xtr)
                Me.myDad.xtcMain.SelectedTabPage = xtr
                frm = New frmSalesNew
                frm.TopLevel = False
                frm.Dock = DockStyle.Fill
                frm.Visible = True
                frm.myDad = myDad
                frm.mymum = frm2
                frm.MainForm = Me
                frm2.bSalesNew = True
                Dim xtr2 As New DevExpress.XtraTab.XtraTabPage
                xtr2.Controls.Add(frm)
                xtr2.Text = "New/Amend Sales Orders"
                xtr2.ImageIndex = 4
                frm2.xtcSalesOrders.TabPages.Add(xtr2)
                frm2.xtcSalesOrders.SelectedTabPage = xtr2
                frm.txtFindSO.Text = OrderNum
                frm.formStart("")
                frm.btnFindSO.PerformClick()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Opens purchase order POrderNum in the Purchasing screen. It checks, in order: access rights
    ''' for this button, at least one purchasing power row for the user, and the user's ONSTOP flag.
    ''' An on-stop user gets a message, and the Purchasing tab stays open without the PO form.
    ''' Otherwise a standard WinForms tab holding frmPONew is added to tcPurchasing and the amend
    ''' button is clicked in code.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        Dim frm As frmPONew
        With myDad
            ' Access is checked against this form's name and the clicked button's name; the sender
            ' is late-bound to read Name.
            If CanUserAccessNew(myDad, Me.Name, CStr(sender.name), myDad.UserId.ToString, True, False) Then

                Dim rsTmp As New ADODB.Recordset
                Dim sSQL As String

                sSQL = "SELECT s3PURCHASINGPOWER.STAFFID "
                sSQL = sSQL & "FROM s3PURCHASINGPOWER LEFT OUTER JOIN "
                sSQL = sSQL & "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
                sSQL = sSQL & "WHERE s3STAFF.USERid =" & Str(myDad.UserId)

                ' A keyset cursor is needed for RecordCount to return the real row count; a
                ' forward-only cursor reports -1.
                rsTmp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

                Dim lCount As Long

                lCount = rsTmp.RecordCount
                rsTmp.Close()

                ' A count of zero means the user's staff record has no purchasing power row, which
                ' leads to the limits message at the end.
                If lCount > 0 Then
                    'has got Power
                    If myDad.bPurchMenu = False Then
                        Dim frm2 As frmPurchasing
                        frm2 = New frmPurchasing


                        Dim xtr As New DevExpress.XtraTab.XtraTabPage
                        frm2.TopLevel = False
                        frm2.Dock = DockStyle.Fill
                        frm2.Visible = True
                        frm2.myDad = myDad
                        frm2.myMum = myDad
                        frm2.MainForm = Me
                        myDad.bPurchMenu = True

                        xtr.Controls.Add(frm2)
                        xtr.Text = "Purchasing"
                        xtr.ImageIndex = 4
                        myDad.xtcMain.TabPages.Add(xtr)
                        myDad.xtcMain.SelectedTabPage = xtr
                        Dim rsTmp2 As New ADODB.Recordset
                        Dim sSQL2 As String
                        Dim bContinue2 As Boolean
                        bContinue2 = False

                        sSQL2 = "SELECT s3PURCHASINGPOWER.ONSTOP FROM s3PURCHASINGPOWER "
                        sSQL2 = sSQL2 & "LEFT OUTER JOIN "
                        sSQL2 = sSQL2 & "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
                        sSQL2 = sSQL2 & "WHERE s3STAFF.USERid ='" & Str(myDad.UserId) & "'"
                        rsTmp2.Open(sSQL2, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)


                        ' Only the first returned row's ONSTOP is read; the value "Y" blocks
                        ' opening the PO form.
                        If rsTmp2.Fields("ONSTOP").Value = "Y" Then bContinue2 = True
                        rsTmp2.Close()

                        If bContinue2 Then
                            ' The Purchasing tab created above is left open; only the PO form is
                            ' skipped.
                            Call cMsgBoxOK("OK", "Your account is On Stop. Please contact your Line Manager for further details", "Error", False, False)
                        Else
                            frm = New frmPONew

                            If Not frm2.bNewPO Then
                                frm.TopLevel = False
                                frm.Dock = DockStyle.Fill
                                frm.Visible = True
                                frm.myDad = myDad
                                frm.MainForm = Me
                                frm2.bNewPO = True
                                ' tcPurchasing is driven through SelectedIndex, TabCount and
                                ' SelectedTab, so it takes a standard WinForms TabPage rather than
                                ' an XtraTabPage.
                                Dim xtr2 As New System.Windows.Forms.TabPage
                                xtr2.Controls.Add(frm)
                                xtr2.ToolTipText = "Double click to close"
                                xtr2.Text = "New/Amend P.O.'s"
                                xtr2.ImageIndex = 1
                                frm2.tcPurchasing.TabPages.Add(xtr2)
                                ' TabPages.Add appends, so index TabCount - 1 selects the page
                                ' just added. For example, with two existing pages the new one is
                                ' at index 2.
                                frm2.tcPurchasing.SelectedIndex = frm2.tcPurchasing.TabCount - 1
                                ' FormStart runs before the PO number is entered, so the amend
                                ' click that follows sees the number set afterwards.
                                frm.FormStart()
                                frm.txtAmendPO.Text = POrderNum
                                frm.btnAmend.PerformClick()
                            Else
                                ' Replaces an open "New/Amend P.O.'s" tab: whatever is selected
                                ' after SelectTabPage is disposed, and a new page is built.
                                SelectTabPage(frm2.tcPurchasing, "New/Amend P.O.'s")
                                frm2.tcPurchasing.SelectedTab.Dispose()
                                frm.TopLevel = False
                                frm.Dock = DockStyle.Fill
                                frm.Visible = True
                                frm.myDad = myDad
                                frm.MainForm = Me
                                frm2.bNewPO = True
                                Dim xtr2 As New System.Windows.Forms.TabPage
                                xtr2.Controls.Add(frm)
                                xtr2.ToolTipText = "Double click to close"
                                xtr2.Text = "New/Amend P.O.'s"
                                xtr2.ImageIndex = 1
                                frm2.tcPurchasing.TabPages.Add(xtr2)
                                frm2.tcPurchasing.SelectedIndex = frm2.tcPurchasing.TabCount - 1
                                frm.FormStart()
                                frm.txtAmendPO.Text = POrderNum
                                frm.btnAmend.PerformClick()
                            End If
                        End If

                    Else
                        ' Purchasing host already open: it is disposed and rebuilt, and the
                        ' on-stop check is repeated for the new host.
                        SelectNewTabPage(.xtcMain, "Purchasing")
                        .xtcMain.SelectedTabPage.Dispose()
                        Dim frm2 As frmPurchasing
                        frm2 = New frmPurchasing
                        Dim xtr As New DevExpress.XtraTab.XtraTabPage
                        frm2.TopLevel = False
                        frm2.Dock = DockStyle.Fill
                        frm2.Visible = True
                        frm2.myDad = myDad
                        frm2.myMum = myDad
                        frm2.MainForm = Me
                        myDad.bPurchMenu = True

                        xtr.Controls.Add(frm2)
                        xtr.Text = "Purchasing"
                        xtr.ImageIndex = 4
                        myDad.xtcMain.TabPages.Add(xtr)
                        myDad.xtcMain.SelectedTabPage = xtr
                        Dim rsTmp2 As New ADODB.Recordset
                        Dim sSQL2 As String
                        Dim bContinue2 As Boolean
                        bContinue2 = False

                        sSQL2 = "SELECT s3PURCHASINGPOWER.ONSTOP FROM s3PURCHASINGPOWER "
                        sSQL2 = sSQL2 & "LEFT OUTER JOIN "
                        sSQL2 = sSQL2 & "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
                        sSQL2 = sSQL2 & "WHERE s3STAFF.USERid ='" & Str(myDad.UserId) & "'"
                        rsTmp2.Open(sSQL2, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)


                        If rsTmp2.Fields("ONSTOP").Value = "Y" Then bContinue2 = True
                        rsTmp2.Close()

                        If bContinue2 Then
                            Call cMsgBoxOK("OK", "Your account is On Stop. Please contact your Line Manager for further details", "Error", False, False)
                        Else
                            frm = New frmPONew


                            If Not frm2.bNewPO Then
                                frm.TopLevel = False
                                frm.Dock = DockStyle.Fill
                                frm.Visible = True
                                frm.myDad = myDad
                                frm.MainForm = Me
                                frm2.bNewPO = True
                                Dim xtr2 As New System.Windows.Forms.TabPage
                                xtr2.Controls.Add(frm)
                                xtr2.ToolTipText = "Double click to close"
                                xtr2.Text = "New/Amend P.O.'s"
                                xtr2.ImageIndex = 1
                                frm2.tcPurchasing.TabPages.Add(xtr2)
                                frm2.tcPurchasing.SelectedIndex = frm2.tcPurchasing.TabCount - 1
                                frm.FormStart()
                                frm.txtAmendPO.Text = POrderNum
                                frm.btnAmend.PerformClick()
                            Else
                                SelectTabPage(frm2.tcPurchasing, "New/Amend P.O.'s")

                            End If
                        End If
                    End If
                Else
                    ' Reached when the purchasing power count above is zero.
                    cMsgBoxOK("Ok", "You don't have the relevant Purchasing limits Setup. Please see your Line Manager for further details.", "Purchasing Error", False, False)
                End If
            End If
        End With
    End Sub

    Private Sub XtraTabControl1_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XtraTabControl1.TabIndexChanged
        ' The search combos are filled only while the search page XtraTabPage5 is the selected
        ' tab.
        If XtraTabControl1.SelectedTabPage Is XtraTabPage5 Then popSearchCombos()
    End Sub

    ''' <summary>
    ''' Ends the task taskID without opening linked tasks. After confirmation it marks the
    ''' assignment Closed and audits it, then closes its alerts with priority 1 and audits that.
    ''' Next it writes campaign history for a campaign-base task, or links the campaign customer row
    ''' to this task, and reloads the grid. Finally it refreshes the task count on an open customer
    ''' screen.
    ''' </summary>
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click

        Dim r As DataRow
        ' The focused row is read before any change; it supplies iCustID for the campaign customer
        ' update.
        r = GridView1.GetDataRow(GridView1.FocusedRowHandle)

        Dim sSQL As String
        sSQL = ""
        Dim iCampID, iCustid As Integer
        ' The campaign id comes from column ICAMPAIGNID of this task's AGTASKASSIGN row.
        iCampID = getID("AGTASKASSIGN", "SYSTASKASSIGN", taskID, "ICAMPAIGNID")
        iCustid = 0

        If cMsgBox("Yes", "No", "Please confirm that you wish to end this task without opening any linked tasks?", "End Task?", False, False) = MsgBoxResult.Ok Then
            ' One command object is reused for every statement; only CommandText, and later a
            ' parameter, change between executions.
            Dim cmdTaskClose As New OleDb.OleDbCommand
            cmdTaskClose.Connection = myDad.myOleConnection
            Dim sSQL2 As String
            sSQL2 = "Update agTaskAssign set sstatus = 'Closed' where sysTaskAssign = " & taskID
            sSQL = "Update agAlerts set status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
            ' The outer Try covers closing the task. The inner Try covers the alert and campaign
            ' steps, so a failure there comes after the task is already closed and audited, and
            ' the grid is reset.
            Try
                cmdTaskClose.CommandText = sSQL2
                cmdTaskClose.ExecuteScalar()
                audit(myDad.UserId, "agtaskassign", "Task Closed", taskID, myDad)
                Try
                    Dim sTaskName As String
                    ' The task name is fetched before the alert update because the campaign
                    ' history text embeds it.
                    sTaskName = GetText("sTASKNAME", "AGTASKADMIN, AGTASKASSIGN", "AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND AGTASKASSIGN.SYSTASKASSIGN = " & taskID, myDad)
                    cmdTaskClose.CommandText = sSQL
                    cmdTaskClose.ExecuteScalar()
                    audit(myDad.UserId, "agalerts", "Alert Closed", taskID, myDad)
                    cMsgBoxOK("OK", "Task has been closed, no further tasks have been assigned.", "Task Closed", False, False)
                    If bCampBaseTask Then
                        ' The date is formatted with cnstDTBINFORMAT and SYSTASKID is written as
                        ' 0. sACTION goes in through the ? placeholder; OleDb binds placeholders
                        ' by position, so the parameter's name is only a label.
                        sSQL = " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sACTION, USERID) VALUES (" & GetNewSeed(myDad) & ", " & iCampID & ", " & 0 & " , '" & Format(Date.Now, cnstDTBINFORMAT) & "', ?," & myDad.UserId & ");"
                        cmdTaskClose.CommandText = sSQL
                        cmdTaskClose.Parameters.AddWithValue("sACTION", "Task " & sTaskName & " closed (via end task)., campaign ended.")
                        cmdTaskClose.ExecuteScalar()
                    Else
                        ' For a task that is not a campaign base but belongs to a campaign, the
                        ' campaign customer row for the focused row's customer is pointed at this
                        ' task.
                        If iCampID > 0 Then
                            iCustid = r("iCustID")
                            sSQL = "UPDATE AGCAMPAIGNCUSTS SET SYSTASKID = " & taskID & " WHERE SYSCAMPAIGNID = " & iCampID & " AND SYSCUSTID = " & iCustid
                            cmdTaskClose.Connection = myDad.myOleConnection
                            cmdTaskClose.CommandText = sSQL
                            cmdTaskClose.ExecuteScalar()
                        End If
                    End If
                    reLoadGrid()
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error ending task.", "Error", True, False)
                    ' On failure the grid focus returns to the first row, and the task details are
                    ' redisplayed after the reload.
                    GridView1.SelectRow(0)
                    selectedRow = 0
                    reLoadGrid()
                    displayTaskInfo()
                End Try

                'TEST IF CUSTOMER SCREEN OPEN IS AND , IF SO, UPDATE VIEW AND HEADER
                If Not myCustScreen Is Nothing Then
                    ' Open tasks are recounted for the customer number shown on the customer
                    ' screen. For example, 3 gives the caption "Customer Tasks (3)" and 0 gives
                    ' "Customer Tasks".
                    Dim numOfTasks As Integer
                    ' The label text is placed in the SQL unquoted, so it is compared with
                    ' customerno as written.
                    numOfTasks = myCustScreen.numFound("agtaskassign, s3customer", "iCustID", "sysid = icustid and sstatus = 'Open' and customerno = " & myCustScreen.lblCUSTNO.Text)
                    myCustScreen.xtpTasks.Text = 0
                    If numOfTasks > 0 Then
                        myCustScreen.TextEdit1.Text = "This customer has " & numOfTasks & " tasks assigned to them." & Environment.NewLine
                        myCustScreen.xtpTasks.Text = "Customer Tasks (" & numOfTasks & ")"
                    Else
                        myCustScreen.xtpTasks.Text = "Customer Tasks"
                    End If

                End If

            Catch ex As Exception
                cMsgBoxOK("OK", "Error ending task.", "Error", True, False)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Hover handler that opens help for the control under the mouse. Its Text is the help title,
    ''' falling back to "Help" when Text is empty or cannot be read through late binding, which
    ''' throws for a sender without that member.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sHelpString As String
        Try
            sHelpString = sender.text
        Catch ex As Exception
            sHelpString = "Help"
        End Try
        If sHelpString = "" Then sHelpString = "Help"
        ' ShowHelp is keyed by this form's name and the hovered control's name.
        ShowHelp(Me.Name, sender.Name, myDad, sHelpString, Nothing)
    End Sub


    ''' <summary>
    ''' Walks the control tree depth first, handling children before their parent, and attaches
    ''' DoHelp to MouseHover on controls at every level; a failure to attach is ignored for that
    ''' control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctrol As Control
        For Each ctrol In ParentCont.Controls
            If ctrol.Controls.Count > 0 Then ItterateControls(ctrol)
            Try
                AddHandler ctrol.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Wiring happens once, on Load, after the designer has created every control.
        ItterateControls(Me)
    End Sub

    Private Sub grdTaskSearch_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdTaskSearch.DoubleClick
        Dim r As DataRow
        ' The focused row handle must be 0 or more, which excludes the negative handles the
        ' DevExpress grid uses for group rows and for no focus.
        If GridView5.RowCount >= 0 And GridView5.FocusedRowHandle >= 0 Then
            ' Switches to the first page and reloads it in single-task view for the double-clicked
            ' assignment.
            XtraTabControl1.SelectedTabPage = XtraTabPage1
            r = GridView5.GetDataRow(GridView5.FocusedRowHandle)
            view = "task"
            taskID = r("sysTaskAssign")
            ' RTrim removes trailing padding from the stored status before it becomes the combo
            ' text.
            ComboBoxEdit3.Text = RTrim(r("Status"))
            reLoadGrid()
        End If
    End Sub

    Private Sub cbTaskType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTaskType.SelectedIndexChanged
        reLoadGrid()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clears the grid filter and the filter combos; this method does not call reLoadGrid
        ' itself.
        GridView1.ActiveFilterString = ""
        ComboBoxEdit3.Text = ""
        ComboBoxEdit4.Text = ""
        cbMonthFilter.Text = ""
    End Sub

    ''' <summary>
    ''' For each customer in campaign campID, prints the document set on task template taskID,
    ''' filtered by customer number, but only when the template's TASKACTION is "Send Email". A
    ''' failure for one customer shows a message and the loop moves on to the next. The taskID
    ''' parameter hides the form's field of the same name.
    ''' </summary>
    Public Sub sendFile(ByVal campID As Integer, ByVal taskID As Integer)
        Dim cmdTask As New OleDb.OleDbCommand
        cmdTask.Connection = myDad.myOleConnection
        cmdTask.CommandText = "SELECT TASKACTION FROM AGTASKADMIN WHERE SYSTASKADMIN = " & taskID
        Dim sAction As String = FixNull(cmdTask.ExecuteScalar)

        ' One Parameter object is reused; only sValue changes per customer, with the filter set to
        ' CUSTOMERNO "Equal To" on s3CUSTOMER.
        Dim p As Parameter
        p = New Parameter
        p.sActField = "CUSTOMERNO"
        p.sFrField = "Customer Number"
        p.sOperation = "Equal To"
        p.sTable = "s3CUSTOMER"

        Dim sSQL As String
        sSQL = "SELECT s3CUSTOMER.CUSTOMERNO, s3CUSTOMER.SYSID FROM agCAMPAIGNCUSTS INNER JOIN s3CUSTOMER ON agCAMPAIGNCUSTS.SYSCUSTID = s3CUSTOMER.SYSID WHERE SYSCAMPAIGNID = " & campID
        Dim rs1 As New ADODB.Recordset
        rs1.ActiveConnection = myDad.myConnection
        rs1.Open(sSQL)
        ' The EOF test skips MoveFirst on an empty recordset, where ADO raises an error.
        If rs1.EOF = False Then
            rs1.MoveFirst()
            Do While rs1.EOF = False
                p.sValue = rs1.Fields("CUSTOMERNO").Value
                ' A new one-element array is built for each customer, but it holds the same
                ' Parameter instance.
                Dim paramList() As Parameter = {p}
                Try
                    ' The action is tested inside the loop, so for other actions the customers are
                    ' still walked but nothing is printed.
                    If sAction = "Send Email" Then
                        PrintReport(getDocumentName(taskID), paramList, myDad, Nothing, True, "")
                    End If
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error sending report for customer " & p.sValue & ".", "Error", True, False)
                End Try

                rs1.MoveNext()

            Loop
        End If
        rs1.Close()
        cmdTask.Dispose()
    End Sub

    ''' <summary>
    ''' Returns DOCUMENTNAME of the task template, passed through FixNull; taskID is ByRef but only
    ''' read.
    ''' </summary>
    Public Function getDocumentName(ByRef taskID As Integer) As String
        Dim cmdWP As New OleDb.OleDbCommand
        cmdWP.Connection = myDad.myOleConnection
        cmdWP.CommandText = "SELECT DOCUMENTNAME FROM AGTASKADMIN WHERE SYSTASKADMIN = " & taskID
        Return FixNull(cmdWP.ExecuteScalar)
    End Function

    ''' <summary>
    ''' True when the template row sysTASKID has a non-null TASKDOCUMENT. For example, a count of 1
    ''' gives True, and a missing row or a null document gives 0 and False.
    ''' </summary>
    Public Function hasDocument(ByVal sTASKID As Integer) As Boolean
        Dim cmdT As New OleDb.OleDbCommand
        cmdT.Connection = myDad.myOleConnection
        cmdT.CommandText = "SELECT COUNT(SYSTASKADMIN) FROM AGTASKADMIN WHERE TASKDOCUMENT IS NOT NULL AND SYSTASKADMIN = " & sTASKID
        If FixNullInt(cmdT.ExecuteScalar) > 0 Then Return True Else Return False
    End Function

End Class
