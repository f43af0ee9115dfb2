' Shows one campaign's history, its active customers with their per-customer task details, and the
' state of its current task, and lets the user move the campaign along its task chain, end it, or
' drop a customer. getCampCusts binds a master/detail customer grid and then calls getCampInfo,
' which fills the info panel and sets taskID. getHistory is the only place that sets campaignID,
' so it must run before assignNextTask or btnEndCampaign. getCampCusts sets campName, which
' btnRemCust needs. Every write path finishes by reloading the history and customer grids, and
' that reload refreshes taskID through getCampInfo.
Imports ADODB
Imports s3BellCode.s3GBCode
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Services
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Public Class frmCampaignHistory
    ''' <summary>
    ''' Owning form. It supplies the OleDb connection (myOleConnection), the ADODB connection
    ''' (myConnection) and UserId, and it is passed to every lookup helper, so it must be assigned
    ''' before any method here runs.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myCampaignMain As frmCampaigns
    ''' <summary>
    ''' endCampaign updates this form's button and list. If it is Nothing, the exception is raised
    ''' only after both database updates in endCampaign have run, and endCampaign's empty Catch
    ''' swallows it.
    ''' </summary>
    Public myNewCampaign As frmNewCampaign
    ''' <summary>
    ''' Set by getCampCusts. btnRemCust uses it both in its prompt and to look the campaign id up
    ''' again by name.
    ''' </summary>
    Dim campName As String = ""
    ''' <summary>
    ''' Assigned only in getHistory, and only for ids above 0. assignNextTask and btnEndCampaign
    ''' read it.
    ''' </summary>
    Dim campaignID As Integer
    ''' <summary>
    ''' sysTaskAssign of the campaign's current assignment, written by getCampInfo. It is 0 when the
    ''' campaign has no current assignment, and assignNextTask and btnEndCampaign then target
    ''' assignment 0.
    ''' </summary>
    Dim taskID As Integer
    ''' <summary>
    ''' sysTaskAdmin of the child task template picked by the last assignNextTask call.
    ''' </summary>
    Dim childTaskID As Integer
    ''' <summary>
    ''' Customer number parsed from the last expanded or clicked customer. It is -1 when that value
    ''' is not an integer.
    ''' </summary>
    Dim custID As Integer = -1
    ''' <summary>
    ''' Detail view of the master row that was expanded most recently. Each expansion replaces it.
    ''' </summary>
    Dim grdViewCustDetails As DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>
    ''' Loads the campaign's history rows, newest first, into the history grid. For an id of 0 or
    ''' less it does nothing, so campaignID and the grid keep their old values.
    ''' </summary>
    Public Sub getHistory(ByVal campID As Integer)
        If campID > 0 Then
            Me.campaignID = campID
            ' Clears the name filter on the customer view. txtFilter keeps its text until
            ' getCampCusts clears it.
            grdViewCampCustomers.ActiveFilterString = ""
            txtHistView.Text = "Viewing campaign history of " & s3GBCode.GetText("SCAMPAIGNNAME", "agCAMPAIGNS", "sysCampaignID = " & campID, myDad)
            ' The task tables sit on the preserved side of the RIGHT OUTER JOIN. History rows with
            ' no matching assignment, such as those written with SYSTASKID 0, still appear. Each
            ' history row does need matching s3STAFF and s3USER rows because of the inner joins.
            Dim sQuery As String = "SELECT     agCAMPAIGNHISTORY.SYSCAMPAIGNHISTORY, SACTION AS [Action], s3USER.USERNAME as [Actioned By], "
            ' SQL Server style 100 turns the date into text, so the Added column holds strings.
            ' The ORDER BY below still sorts on the raw dDATE.
            sQuery &= " convert(varchar,ddate,100) as [Added]"
            sQuery &= " FROM         agTASKADMIN INNER JOIN"
            sQuery &= " agTASKASSIGN ON agTASKADMIN.sysTaskAdmin = agTASKASSIGN.sysTaskAdmin RIGHT OUTER JOIN"
            sQuery &= " s3STAFF AS s3STAFF_1 INNER JOIN"
            sQuery &= " agCAMPAIGNHISTORY INNER JOIN"
            sQuery &= " agCAMPAIGNS ON agCAMPAIGNHISTORY.SYSCAMPAIGNID = agCAMPAIGNS.sysCampaignID ON s3STAFF_1.USERid = agCAMPAIGNHISTORY.userID INNER JOIN"
            sQuery &= " s3USER ON agCAMPAIGNHISTORY.userID = s3USER.SYSID ON agTASKASSIGN.sysTaskAssign = agCAMPAIGNHISTORY.SYSTASKID"
            sQuery &= " WHERE agCAMPAIGNS.sysCampaignID = " & campID & " ORDER BY agCAMPAIGNHISTORY.dDATE DESC"
            Dim cmd As New OleDbDataAdapter(sQuery, myDad.myOleConnection)
            Dim dSet As New DataTable
            cmd.Fill(dSet)
            grdCampHist.DataSource = dSet
            ' The history key stays in the DataTable but is hidden from the user.
            grdViewCampHist.Columns("SYSCAMPAIGNHISTORY").Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Fills the information panel. If the campaign's current assignment (SYSCURRTASKID) is
    ''' found, its id goes into taskID. Otherwise only the campaign row is read, taskID is 0 and all
    ''' three task buttons are disabled.
    ''' </summary>
    Public Sub getCampInfo(ByVal campID As Integer)
        Dim sql As String = ""
        Dim rs As New ADODB.Recordset
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        ' Two connections are in play here. The campaign and task row comes through an ADODB
        ' recordset, and the two date lookups go through the OleDb command.
        rs.ActiveConnection = myDad.myConnection
        ' The campaign joins its current assignment through SYSCURRTASKID with INNER JOINs. If
        ' SYSCURRTASKID is 0 or matches no assignment, no row comes back and the Else branch runs.
        ' The LEFT joins leave Success Task and Failure Task null when the template has no child
        ' on that branch.
        sql = "SELECT     agCAMPAIGNS.sCampaignName, agCAMPAIGNS.dStartDate, agCAMPAIGNS.dEndDate, agTASKADMIN.sTaskName, agTASKASSIGN.sStatus, "
        sql &= "  agTASKADMIN_1.sTaskName AS [Success Task], agTASKADMIN_2.sTaskName AS [Failure Task], agTASKASSIGN.SYSTASKASSIGN"
        sql &= "  FROM         agCAMPAIGNS INNER JOIN"
        sql &= "  agTASKASSIGN ON agCAMPAIGNS.SYSCURRTASKID = agTASKASSIGN.sysTaskAssign INNER JOIN"
        sql &= "  agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin LEFT OUTER JOIN"
        sql &= "  agTASKADMIN AS agTASKADMIN_2 ON agTASKADMIN.iChildFailure = agTASKADMIN_2.sysTaskAdmin LEFT OUTER JOIN"
        sql &= "  agTASKADMIN AS agTASKADMIN_1 ON agTASKADMIN.iChildSuccess = agTASKADMIN_1.sysTaskAdmin"
        sql &= "  WHERE SYSCAMPAIGNID = " & campID & " ORDER BY SYSTASKASSIGN DESC"
        rs.Open(sql)
        If Not rs.EOF Then
            rs.MoveFirst()
            ' Last update is the newest history row for the campaign. In this branch it is shown
            ' with a 24-hour time appended.
            cmd.CommandText = "SELECT TOP(1)DDATE FROM AGCAMPAIGNHISTORY WHERE SYSCAMPAIGNID = " & campID & " ORDER BY DDATE DESC"
            txtLastUpdate.Text = Format(cmd.ExecuteScalar, cnstDTBOUTFORMAT & " H:mm:ss")
            ' The add date is the oldest history row whose action text contains both NEW CAMPAIGN
            ' and ADDED.
            cmd.CommandText = "SELECT TOP(1)DDATE FROM AGCAMPAIGNHISTORY WHERE SYSCAMPAIGNID = " & campID & " AND SACTION LIKE '%NEW CAMPAIGN%' AND SACTION LIKE '%ADDED%' ORDER BY DDATE"
            txtAddDate.Text = Format(cmd.ExecuteScalar, cnstDTBOUTFORMAT & " H:mm:ss")
            cmd.CommandText = "SELECT TOP(1)dStartDate FROM agCAMPAIGNS WHERE SYSCAMPAIGNID = " & campID
            txtCampName.Text = FixNull(rs.Fields("SCAMPAIGNNAME").Value)
            txtCampStart.Text = Format(rs.Fields("DSTARTDATE").Value, cnstDTBOUTFORMAT)
            txtCampEnd.Text = Format(rs.Fields("DENDDATE").Value, cnstDTBOUTFORMAT)
            txtCurrTask.Text = FixNull(rs.Fields("STASKNAME").Value)
            ' Trim strips padding from sStatus so that the exact "Closed" and "Open" comparisons
            ' below can match.
            txtTaskStatus.Text = FixNull(Trim(rs.Fields("sSTATUS").Value))
            txtNextFailureTask.Text = FixNull(rs.Fields("Failure Task").Value)
            txtNextSuccessTask.Text = FixNull(rs.Fields("Success Task").Value)
            ' This is the visible row count of the customer view, so it depends on getCampCusts
            ' having bound the grid and cleared its filter first.
            txtCustQuant.Text = grdViewCampCustomers.RowCount
            ' taskID becomes the current assignment. assignNextTask and btnEndCampaign act on it.
            taskID = FixNullInt(rs.Fields("SYSTASKASSIGN").Value)
            ' Button rules. A Closed task disables all three buttons. Otherwise a next-task button
            ' is enabled only when its child name is non-blank. End is disabled only when both
            ' child names are blank and the status is not Open. For example, Open with no children
            ' gives both next buttons off and End on. Any other status with only a success child
            ' gives success on, failure off and End on.
            If txtTaskStatus.Text = "Closed" Then
                btnNextFailureTask.Enabled = False
                btnNextSuccessTask.Enabled = False
                btnEndCampaign.Enabled = False
            Else
                btnNextFailureTask.Enabled = True
                btnNextSuccessTask.Enabled = True
                btnEndCampaign.Enabled = True
                If txtNextFailureTask.Text = "" Then
                    btnNextFailureTask.Enabled = False
                End If
                If txtNextSuccessTask.Text = "" Then
                    btnNextSuccessTask.Enabled = False
                End If
                If txtNextFailureTask.Text = "" And txtNextSuccessTask.Text = "" And txtTaskStatus.Text <> "Open" Then
                    btnEndCampaign.Enabled = False
                Else
                    btnEndCampaign.Enabled = True
                End If
            End If
        Else
            ' The recordset is closed so the same object can be reopened with the campaign-only
            ' query.
            rs.Close()
            taskID = 0
            ' Fallback for a campaign without a current assignment. The status box shows the
            ' campaign's own campStatus, for example Finished after endCampaign has reset
            ' SYSCURRTASKID to 0.
            sql = "SELECT     agCAMPAIGNS.sCampaignName AS CampName, agCAMPAIGNS.dStartDate, agCAMPAIGNS.dEndDate, agCAMPAIGNS.campStatus AS CampStatus"
            sql &= " FROM         agCAMPAIGNS WHERE agCAMPAIGNS.SYSCAMPAIGNID = " & campID
            rs.Open(sql)
            If Not rs.EOF Then
                rs.MoveFirst()
                txtCampName.Text = FixNull(rs.Fields("CampName").Value)
                txtCampStart.Text = Format(rs.Fields("DSTARTDATE").Value, cnstDTBOUTFORMAT)
                txtCampEnd.Text = Format(rs.Fields("DENDDATE").Value, cnstDTBOUTFORMAT)
                cmd.CommandText = "SELECT TOP(1)DDATE FROM AGCAMPAIGNHISTORY WHERE SYSCAMPAIGNID = " & campID & " ORDER BY DDATE DESC"
                ' Unlike the main branch, the dates here are shown without a time part.
                txtLastUpdate.Text = Format(cmd.ExecuteScalar, cnstDTBOUTFORMAT)
                cmd.CommandText = "SELECT TOP(1)DDATE FROM AGCAMPAIGNHISTORY WHERE SYSCAMPAIGNID = " & campID & " AND SACTION LIKE '%NEW CAMPAIGN%' AND SACTION LIKE '%ADDED%' ORDER BY DDATE"
                txtAddDate.Text = Format(cmd.ExecuteScalar, cnstDTBOUTFORMAT)
                txtCustQuant.Text = grdViewCampCustomers.RowCount
                txtCurrTask.Text = ""
                txtTaskStatus.Text = FixNull(rs.Fields("CampStatus").Value)
                txtNextFailureTask.Text = ""
                txtNextSuccessTask.Text = ""
                taskID = 0
                btnEndCampaign.Enabled = False
                btnNextSuccessTask.Enabled = False
                btnNextFailureTask.Enabled = False
            End If
        End If
        rs.Close()
        ' Both grids lose their focused row. After every reload, btnRemCust refuses to act until
        ' the user selects a customer again.
        grdViewCampHist.FocusedRowHandle = -1
        grdViewCampCustomers.FocusedRowHandle = -1
    End Sub
    ''' <summary>
    ''' Builds two tables over the same active-customer rows: a summary per customer and a detail
    ''' table with type, post code and address choice. They are linked on Customer Number so the
    ''' grid can show each customer's details as a child level.
    ''' </summary>
    Public Sub getCampCusts(ByVal campID As Integer)
        If campID > 0 Then
            ' Setting the Text property does not raise KeyUp, so the grid filter is also cleared
            ' explicitly on the next line.
            txtFilter.Text = ""
            grdViewCampCustomers.ActiveFilterString = ""
            ' campName is refreshed here and is later used by btnRemCust to find the campaign
            ' again.
            campName = s3GBCode.GetText("SCAMPAIGNNAME", "agCAMPAIGNS", "sysCampaignID = " & campID, myDad)
            txtCampCusts.Text = "Campaign Customers of " & campName
            Dim masterSQL As String = "SELECT     s3CUSTOMER.NAME AS Name, s3CUSTOMER.CUSTOMERNO AS [Customer Number], agTASKADMIN.sTaskName AS [Campaign Task], "
            masterSQL &= " agTASKASSIGN.sStatus AS [Task Status], agTASKASSIGN.assignDate AS [Assign Date], agTASKASSIGN.completionDate AS [Completion Date]"
            masterSQL &= " FROM         agTASKASSIGN INNER JOIN"
            ' agCAMPAIGNCUSTS is on the preserved side of the RIGHT OUTER JOIN. A customer with no
            ' task assignment is still listed, with null task columns.
            masterSQL &= " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin RIGHT OUTER JOIN"
            masterSQL &= " agCAMPAIGNCUSTS INNER JOIN"
            masterSQL &= " s3CUSTOMER ON agCAMPAIGNCUSTS.SYSCUSTID = s3CUSTOMER.SYSID INNER JOIN"
            masterSQL &= " s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID ON agTASKASSIGN.sysTaskAssign = agCAMPAIGNCUSTS.SYSTASKID"
            ' bACTIVE = 'TRUE' hides customers that btnRemCust has set to 'FALSE'.
            masterSQL &= " WHERE     (agCAMPAIGNCUSTS.SYSCAMPAIGNID =  " & campID & ") AND (agCAMPAIGNCUSTS.bACTIVE = 'TRUE')"

            Dim detailSQL As String = "SELECT     s3CUSTOMER.CUSTOMERNO AS [Customer Number], s3CUSTOMERTYPES.DESCRIPTION AS [Customer Type], agCAMPAIGNCUSTS.postCode AS [Post Code], "
            detailSQL &= " agTASKADMIN.sTaskName AS [Campaign Task], agTASKASSIGN.sStatus AS [Task Status], agTASKASSIGN.assignDate AS [Assign Date], "
            detailSQL &= " agTASKASSIGN.completionDate AS [Completion Date], "
            ' Maps the stored address code to a label. A code other than these three gives a null
            ' Address Used.
            detailSQL &= " CASE WHEN agCAMPAIGNCUSTS.adTYPE = 'defInvoice' THEN 'Invoice Address Used' WHEN agCAMPAIGNCUSTS.adTYPE = 'defHEADOFFICE' THEN 'Head Office Address Used'"
            detailSQL &= " WHEN agCAMPAIGNCUSTS.adTYPE = 'defDELIVERY' THEN 'Delivery Address Used' END AS [Address Used]"
            detailSQL &= " FROM         agTASKASSIGN INNER JOIN"
            detailSQL &= " agTASKADMIN ON agTASKASSIGN.sysTaskAdmin = agTASKADMIN.sysTaskAdmin RIGHT OUTER JOIN"
            detailSQL &= " agCAMPAIGNCUSTS INNER JOIN"
            detailSQL &= " s3CUSTOMER ON agCAMPAIGNCUSTS.SYSCUSTID = s3CUSTOMER.SYSID INNER JOIN"
            detailSQL &= " s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID ON agTASKASSIGN.sysTaskAssign = agCAMPAIGNCUSTS.SYSTASKID"
            detailSQL &= " WHERE     (agCAMPAIGNCUSTS.SYSCAMPAIGNID =  " & campID & ") AND (agCAMPAIGNCUSTS.bACTIVE = 'TRUE')"
            Dim cmd As New OleDbDataAdapter(masterSQL, myDad.myOleConnection)
            Dim CmdDetails As New OleDbDataAdapter(detailSQL, myDad.myOleConnection)
            Dim dSet As New DataSet
            cmd.Fill(dSet, "Custs")
            CmdDetails.Fill(dSet, "Details")
            Dim dcParent As DataColumn = dSet.Tables("Custs").Columns("Customer Number")
            Dim dcChild As DataColumn = dSet.Tables("Details").Columns("Customer Number")
            ' The last argument is createConstraints False. No unique or foreign key constraint is
            ' added, so duplicate Customer Numbers in the master table or unmatched detail rows do
            ' not make Add throw.
            dSet.Relations.Add("Customer Details", dcParent, dcChild, False)
            ' Only the master table is bound. The detail rows reach the grid through the Customer
            ' Details relation.
            grdCCampCustomers.DataSource = dSet.Tables("Custs")
            ' getCampInfo runs last because it reads the customer view's row count, which is only
            ' correct after this binding.
            getCampInfo(campID)
        End If
    End Sub
    ''' <summary>
    ''' Apostrophes are doubled so that they stay inside the filter literal. Typing O'Neil gives
    ''' Name like '%O''Neil%', which matches any name containing that text.
    ''' </summary>
    Private Sub txtFilter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilter.KeyUp
        ' KeyUp fires after the pressed key reaches the text, so the filter uses the text as it
        ' stands after this key.
        grdViewCampCustomers.ActiveFilterString = "Name like '%" & Replace(txtFilter.Text, "'", "''") & "%'"
    End Sub
    ''' <summary>
    ''' Removes the focused customer from the campaign after confirmation. The customer must exist
    ''' in the view and be focused, and the focus is reset after every reload.
    ''' </summary>
    Private Sub btnRemCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemCust.Click
        Dim dRow As DataRow
        Dim sQuery As String = ""
        Dim lCust As Integer
        Dim lCamp As Integer
        Dim cmd As New OleDbCommand()
        cmd.Connection = myDad.myOleConnection
        If Not grdViewCampCustomers.RowCount > 0 Then
            cMsgBoxOK("OK", "There are no customers to remove from the campaign.", "Error", True, True)
            Exit Sub
        End If
        If grdViewCampCustomers.FocusedRowHandle >= 0 Then
            dRow = grdViewCampCustomers.GetDataRow(grdViewCampCustomers.FocusedRowHandle)
            ' Resolves the customer's SYSID from its Customer Number, and the campaign's id from
            ' campName rather than from campaignID.
            lCust = CType(GetID("SYSID", "S3CUSTOMER", "CUSTOMERNO = '" & Replace(dRow.Item("CUSTOMER NUMBER").ToString, "'", "''") & "'", myDad), Integer)
            lCamp = CType(GetID("SYSCAMPAIGNID", "AGCAMPAIGNS", "SCAMPAIGNNAME = '" & Replace(campName, "'", "''") & "'", myDad), Integer)
            ' The removal proceeds only when cMsgBox returns 1.
            If cMsgBox("Confirm", "Cancel", "Please confirm that you wish to remove the customer " & dRow.Item("Name") & " from the campaign " & campName & "?", "Confirm Removal", False, False) = 1 Then
                ' One batch sent in a single ExecuteScalar call. It deactivates the link, writes a
                ' history row with SYSTASKID 0, closes every assignment of this customer in the
                ' campaign, and closes the alerts of those assignments.
                sQuery = "UPDATE agCAMPAIGNCUSTS SET BACTIVE ='FALSE' WHERE SYSCUSTID = " & lCust & " AND SYSCAMPAIGNID = " & lCamp & ";"
                sQuery &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, SACTION, userID) VALUES (" & GetNewSeed(myDad) & "," & lCamp & ",0,'" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', 'Customer " & Replace(dRow.Item("Name").ToString, "'", "''") & " removed from campaign.'," & myDad.UserId & ");"
                sQuery &= "UPDATE AGTASKASSIGN SET SSTATUS = 'CLOSED' WHERE ICUSTID = " & lCust & " AND ICAMPAIGNID = " & lCamp & ";"
                sQuery &= "UPDATE AGALERTS SET STATUS = 'CLOSED' WHERE SYSTASKASSIGN IN (SELECT SYSTASKASSIGN FROM AGTASKASSIGN WHERE ICUSTID = " & lCust & " AND ICAMPAIGNID = " & lCamp & ");"
                Try
                    cmd.CommandText = sQuery
                    cmd.ExecuteScalar()
                    ' Both grids are reloaded. The removed customer disappears because its bACTIVE
                    ' is now 'FALSE'.
                    getHistory(lCamp)
                    getCampCusts(lCamp)
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error removing the customer from the campaign.", "Error", True, True)
                End Try

            End If
        Else
            cMsgBoxOK("OK", "There is no customer selected to remove from the campaign, please select a customer and try again.", "Error", True, True)
        End If
    End Sub
    ''' <summary>
    ''' Colours history rows by the display text of a Task Status column. Any exception while
    ''' reading that text leaves the status empty, so the row is painted white.
    ''' </summary>
    Private Sub grdViewCampHist_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles grdViewCampHist.RowStyle
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If e.RowHandle >= 0 Then
            Dim status As String = ""
            Try
                status = RTrim(View.GetRowCellDisplayText(e.RowHandle, View.Columns("Task Status")))
            Catch ex As Exception
            End Try
            If status = "Closed" Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.BackColor2 = Color.White
            ElseIf status = "Open" Then
                e.Appearance.BackColor = Color.Green
                e.Appearance.BackColor2 = Color.White
            Else
                e.Appearance.BackColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' Expands the focused master row and collapses all others, so at most one customer's details
    ''' are open. It treats each index from 0 to RowCount - 1 as a row handle.
    ''' </summary>
    Private Sub grdViewCampCustomers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewCampCustomers.Click
        Dim c As Integer = 0
        For c = 0 To grdViewCampCustomers.RowCount - 1
            If c <> grdViewCampCustomers.FocusedRowHandle Then
                grdViewCampCustomers.CollapseMasterRow(c)
            Else
                grdViewCampCustomers.ExpandMasterRow(c)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs whenever a customer row is expanded. It keeps that row's detail view, records the
    ''' customer number, hides the repeated Customer Number column in the detail, and collapses
    ''' every other master row.
    ''' </summary>
    Private Sub grdViewCampCustomers_MasterRowExpanded(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs) Handles grdViewCampCustomers.MasterRowExpanded
        Dim c As Integer = 0
        ' Relation index 0 is the only relation, Customer Details, that getCampCusts adds. The
        ' late-bound sender call needs Option Strict Off.
        Me.grdViewCustDetails = CType(sender.GetDetailView(e.RowHandle, 0), DevExpress.XtraGrid.Views.Grid.GridView)
        Dim dRow As DataRow = grdViewCampCustomers.GetDataRow(e.RowHandle)
        ' A Customer Number that does not convert to an integer leaves custID at -1.
        If Not Integer.TryParse(dRow("Customer Number").ToString, custID) Then custID = -1
        ' A Click handler is attached to the detail view each time a row is expanded.
        AddHandler grdViewCustDetails.Click, AddressOf grdViewCustDetails_Click
        grdViewCustDetails.Columns("Customer Number").Visible = False
        For c = 0 To grdViewCampCustomers.RowCount - 1
            If c <> e.RowHandle Then
                grdViewCampCustomers.CollapseMasterRow(c)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reads detail row 0 instead of the clicked row. The relation is keyed on Customer Number, so
    ''' every row in one detail view carries the same number.
    ''' </summary>
    Private Sub grdViewCustDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dRow As DataRow = grdViewCustDetails.GetDataRow(0)
        If Not Integer.TryParse(dRow("Customer Number").ToString, custID) Then custID = -1

    End Sub
    ''' <summary>
    ''' Colours customer rows by the trimmed Task Status. Closed gives coral, Open gives light
    ''' green, and anything else, including an empty status or a read failure, gives white.
    ''' </summary>
    Private Sub grdViewCampCustomers_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles grdViewCampCustomers.RowStyle
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If e.RowHandle >= 0 Then
            Dim status As String = ""
            Try
                status = RTrim(View.GetRowCellDisplayText(e.RowHandle, View.Columns("Task Status")))
            Catch ex As Exception
            End Try

            If status = "Closed" Then
                e.Appearance.BackColor = Color.Coral
                e.Appearance.BackColor2 = Color.White
            ElseIf status = "Open" Then
                e.Appearance.BackColor = Color.LightGreen
                e.Appearance.BackColor2 = Color.White
            Else
                e.Appearance.BackColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the success branch of the current task template.
    ''' </summary>
    Private Sub btnNextTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextSuccessTask.Click
        ' The string is a column name that assignNextTask concatenates into its SQL, so only the
        ' two column names used by these buttons fit.
        assignNextTask("iChildSuccess")
    End Sub
    Private Sub btnNextFailureTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextFailureTask.Click
        ' Follows the failure branch.
        assignNextTask("iChildFailure")
    End Sub
    ''' <summary>
    ''' Adds a whole number of days, which may be negative, to the date. If the result would fall
    ''' outside the Date range, a message is shown and the function returns the default Date value,
    ''' because the result is never assigned.
    ''' </summary>
    Private Function CalcDaysToComp(ByVal dateSelected As Date, ByVal numberOfDays As Integer) As Date
        Try
            CalcDaysToComp = dateSelected.AddDays(numberOfDays)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Calculating Days to Complete.", "Error", False, False)
        End Try
    End Function
    ''' <summary>
    ''' Advances the campaign along one branch. It creates the child assignment, records it as
    ''' current with two history rows, raises an alert, and closes the old assignment and its
    ''' alerts. If the branch has no child, it closes the current assignment and marks the campaign
    ''' Finished. Both paths reload the grids, and that reload moves taskID to the new current
    ''' assignment.
    ''' </summary>
    Public Sub assignNextTask(ByVal taskType As String)
        Cursor.Current = Cursors.WaitCursor
        ' campaignID must already be set by getHistory. The value is copied so that the reloads at
        ' the end use the same id.
        Dim campID As Integer = campaignID
        Dim pTask As String = ""
        ' pTask is only used in the history text, for example "completed successfully".
        If taskType = "iChildSuccess" Then
            pTask = "successfully"
        Else
            pTask = "unsuccessfully"
        End If
        'On click assign the next task to the customer'
        'query the task table with the child task id in question'
        Dim sqlS As String = "SELECT     tad." & taskType & ", tas.iCustID, c.TYPE, tad.succInhAssignee, tas.sysStaffID, tas.iEscalationID"
        sqlS &= " FROM         agTASKADMIN AS tad INNER JOIN"
        sqlS &= " agTASKASSIGN AS tas ON tad.sysTaskAdmin = tas.sysTaskAdmin LEFT OUTER JOIN"
        sqlS &= " s3CUSTOMER AS c ON tas.iCustID = c.SYSID"
        sqlS &= " WHERE     (tad." & taskType & " > 0) AND sysTaskAssign = " & taskID
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        rs.Open(sqlS)
        If Not rs.EOF Then
            rs.MoveFirst()
            childTaskID = CType(FixNullInt(rs.Fields(0).Value), Integer)
            Dim customerID As Integer = CType(FixNullInt(rs.Fields("iCustID").Value), Integer)
            Dim customerTYPE As Integer = CType(FixNullInt(rs.Fields("type").Value), Integer)
            'grab the role of of the assignee of the child task'
            Dim rs2 As New ADODB.Recordset()
            Dim nextTaskTime As Integer = 0
            rs2.ActiveConnection = myDad.myConnection
            ' Loads the child template. It supplies iRoleID for the rota, iTimeConstraint as days
            ' to complete, sTaskName for the alert subject, and startDelay in days.
            Dim sqlS2 As String = "Select * from agTaskAdmin tad Where tad.sysTaskAdmin = " & childTaskID
            rs2.Open(sqlS2)
            If Not rs2.EOF Then
                rs2.MoveFirst()
                Dim rs3 As New ADODB.Recordset()
                rs3.ActiveConnection = myDad.myConnection
                Dim nextAssID As Integer = CType(FixNullInt(rs2.Fields("iRoleID").Value), Integer)
                nextTaskTime = CType(FixNullInt(rs2.Fields("iTimeConstraint").Value), Integer)
                Dim nextParentTaskName As String = FixNull(rs2.Fields("sTaskName").Value)
                Dim newID As Integer = GetNewSeed(myDad)
                Dim AssID As Integer
                Dim EscID As Integer
                ' When the template passes the assignee on, the current assignee and escalation
                ' staff are reused unchanged.
                If FixNullBool(rs.Fields("succinhassignee").Value) = CType("True", Boolean) Then

                    AssID = CType(rs.Fields("sysStaffID").Value, Integer)
                    EscID = CType(rs.Fields("iEscalationID").Value, Integer)
                Else

                    'SUSTAIN THE SUCCESSIONAL ROTA MECHANISM'
                    rs3.Open("Select csd.sysid as defID, s.sysid as AssignID, s.forename + ' ' + s.surname as AssignName, s2.sysid as EscID, s2.forename + ' ' + s2.surname as EscName from s3Staff s, s3Staff s2, agcuststaffdefault csd where csd.staffID = s.sysID and csd.escstaffid = s2.sysid and iroleID = " & nextAssID & " order by assignment asc")
                    If Not rs3.EOF Then
                        rs3.MoveFirst()
                        'reassign the assignee order by increasing their succession unit'
                        Dim cmd As New OleDbCommand()
                        Dim sql2 As String
                        cmd.Connection = myDad.myOleConnection
                        ' Gives the chosen default row a fresh seed as its assignment value. This
                        ' moves it to the back of the order as long as the new seed is above the
                        ' other rows' values, so the next task for this role goes to someone else.
                        sql2 = "update agcuststaffdefault set assignment = " & GetNewSeed(myDad) & " where sysID = " & rs3.Fields("defID").Value
                        cmd.CommandText = sql2
                        Try
                            cmd.ExecuteScalar()
                        Catch ex As Exception
                            cMsgBoxOK("OK", "Error updating task assignment rota", "Error", True, True)
                        End Try
                        AssID = CType(rs3.Fields("AssignID").Value, Integer)
                        EscID = CType(rs3.Fields("EscID").Value, Integer)
                    End If
                    rs3.Close()
                End If
                ' The start date is now plus startDelay days, and completion is that start plus
                ' iTimeConstraint. For example, a delay of 2 and a constraint of 5 give a start
                ' two days from now and a due date seven days from now. Both are written with
                ' hours and minutes only.
                Dim AssDate As Date = CalcDaysToComp(Date.Now, CType(rs2.Fields("startDelay").Value, Integer))
                Dim sql As String = "insert into agtaskassign(systaskassign, systaskadmin, iparenttask, icustID, icampaignid, sysstaffid, iescalationid, sstatus, assignDate, completiondate) "
                sql &= "values (" & newID & ", " & childTaskID & ", " & taskID & ", " & customerID & " ," & campID & ", " & AssID & ", " & EscID & ", 'Open', '" & Format(AssDate, cnstDTBINFORMAT & " H:mm") & "','" & Format(CalcDaysToComp(AssDate, nextTaskTime), cnstDTBINFORMAT & " H:mm") & "')"
                Dim cmd2 As New OleDbCommand
                cmd2.Connection = myDad.myOleConnection
                cmd2.CommandText = sql
                Try
                    ' The names for the history text are read before the insert: the task being
                    ' completed, the new assignee and the new task.
                    Dim PTcmplName As String = GetText("sTASKNAME", "AGTASKADMIN, AGTASKASSIGN", "AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND AGTASKASSIGN.SYSTASKASSIGN = " & taskID, myDad)
                    Dim nextUserName As String = GetText("ForeName", "S3STAFF", "SYSID = " & AssID, myDad)
                    nextUserName &= " " & GetText("Surname", "S3STAFF", "SYSID = " & AssID, myDad)
                    Dim nextNextTaskcompleteName As String = GetText("sTASKNAME", "AGTASKADMIN", "SYSTASKADMIN = " & childTaskID, myDad)
                    ' Nothing after a failed insert runs. The history rows, the alert and the
                    ' closing of the old task are all skipped, and the catch below reports the
                    ' error.
                    cmd2.ExecuteScalar()
                    audit(myDad.UserId, "agtaskassign", "insert", newID, myDad)
                    ' SYSCURRTASKID now points at the new assignment. The getCampInfo reload
                    ' therefore picks it up as taskID and sets the buttons from its children.
                    sql = "UPDATE AGCAMPAIGNS SET SYSCURRTASKID = " & newID & " WHERE SYSCAMPAIGNID = " & campaignID & ";"
                    sql &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & GetNewSeed(myDad) & ", " & campID & ", " & taskID & " , '" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', 'Task " & Replace(PTcmplName, "'", "''") & " completed " & pTask & ".'," & myDad.UserId & ");"
                    sql &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & GetNewSeed(myDad) & ", " & campID & ", " & childTaskID & " , '" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', 'New task " & Replace(nextNextTaskcompleteName, "'", "''") & " raised and assigned to " & Replace(nextUserName, "'", "''") & "'," & myDad.UserId & ");"
                    cmd2.Connection = myDad.myOleConnection
                    cmd2.CommandText = sql
                    cmd2.ExecuteScalar()
                    ' The alert's reminder date is the completion date. Priority is 0, the parent
                    ' is the completed assignment, and the child is 0.
                    createAlert(newID, AssID, AssDate, CalcDaysToComp(AssDate, nextTaskTime), nextParentTaskName, 0, "Open", taskID, 0, nextTaskTime)
                    'need to close this task
                    Dim cmd3 As New OleDbCommand
                    Dim sql4 As String
                    cmd3.Connection = myDad.myOleConnection
                    ' Links the old assignment to its child and closes it. Its alerts are closed
                    ' only if this update succeeds, because of the nested Try.
                    Dim sql3 As String = "Update agTaskAssign set iChildTask = " & newID & ", sStatus = 'Closed', taskOnTime = 'Yes' where sysTaskAssign = " & taskID
                    sql4 = "Update agAlerts set iChildTask = " & newID & ", status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
                    Try
                        cmd3.CommandText = sql3
                        cmd3.ExecuteScalar()
                        audit(myDad.UserId, "agTaskAssign", "Update", taskID, myDad)
                        Try
                            cmd3.CommandText = sql4
                            cmd3.ExecuteScalar()
                            audit(myDad.UserId, "agAlerts", "Update", taskID, myDad)
                        Catch ex As Exception
                            cMsgBoxOK("OK", "Error closing alert", "Error", True, True)
                        End Try
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error closing task", "Error", True, True)
                    End Try
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error adding child success task.", "Error", True, True)
                End Try
            End If
            rs2.Close()
        Else
            ' No child on this branch. SYSCURRTASKID is left unchanged, so after the reload
            ' getCampInfo finds the now Closed assignment and disables all three buttons.
            cMsgBoxOK("OK", "There are no tasks linked to this task.", "Task Finished", False, True)
            Dim cmd4 As New OleDbCommand
            Dim sql5, sql6, sql7 As String
            cmd4.Connection = myDad.myOleConnection
            sql5 = "Update agTaskAssign set iChildTask = 0, sStatus = 'Closed', taskOnTime = 'Yes' where sysTaskAssign = " & taskID
            sql6 = "Update agAlerts set iChildTask = 0, status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
            ' The campaign is marked Finished only if closing the alerts succeeded, since both
            ' statements share the inner Try.
            sql7 = "UPDATE AGCAMPAIGNS SET CAMPSTATUS = 'Finished' WHERE SYSCAMPAIGNID = " & campaignID
            Try
                cmd4.CommandText = sql5
                cmd4.ExecuteScalar()
                audit(myDad.UserId, "agTaskAssign", "Update", taskID, myDad)
                Try
                    cmd4.CommandText = sql6
                    cmd4.ExecuteScalar()
                    cmd4.CommandText = sql7
                    cmd4.ExecuteScalar()
                    audit(myDad.UserId, "agAlerts", "Update", taskID, myDad)

                Catch ex As Exception
                    cMsgBoxOK("OK", "Error closing alert", "Error", True, True)
                End Try
            Catch ex As Exception
                cMsgBoxOK("OK", "Error closing task", "Error", True, True)
            End Try
        End If
        ' The reloads run on both paths. getCampCusts also calls getCampInfo, which refreshes
        ' taskID.
        rs.Close()

        'populate next task gridcontrol
        getHistory(campID)
        getCampCusts(campID)
        Cursor.Current = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Inserts an alert row for the assignment. StartDate is startDate, and both dRemindDate and
    ''' EndDate are remindDate. The reminder and escalation flags start as 'False'. It then notifies
    ''' the staff member's user.
    ''' </summary>
    Public Sub createAlert(ByVal taskID As Integer, ByVal staffID As Integer, ByVal startDate As Date, ByVal remindDate As Date, ByVal subject As String, ByVal priority As Integer, ByVal status As String, ByVal parent As Integer, ByVal child As Integer, ByVal timeConstraint As Integer)
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        Dim remDate As Date = remindDate
        Dim sql As String
        Dim taskName As String = GetText("STASKNAME", "AGTASKADMIN, AGTASKASSIGN", "AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND SYSTASKASSIGN = " & taskID, myDad)
        Dim dayNumber As String = CType(remDate.DayOfWeek, String)
        Dim newID As Integer = GetNewSeed(myDad)
        sql = "Insert into agAlerts(sysAlertID, sysTaskAssign, sysStaffID, StartDate, dRemindDate, EndDate, Subject, Status, Priority, sNotes, iparenttask, ichildtask, bRemindSent, bEscSent) "
        sql &= " Values (" & newID & "," & taskID & "," & staffID & ",'" & Format(startDate, cnstDTBINFORMAT & " HH:mm:ss") & "', '" & Format(remDate, cnstDTBINFORMAT & " HH:mm:ss") & "','" & Format(remindDate, cnstDTBINFORMAT & " HH:mm:ss") & "', '" & Replace(subject, "'", "''") & "', '" & Replace(status, "'", "''") & "', " & priority & ", '', " & parent & "," & child & ", 'False','False')"
        cmd.CommandText = sql
        ' Any failure in the insert or the lookups shows the generic alert error. A notification
        ' failure has its own message and leaves the inserted row in place.
        Try
            cmd.ExecuteScalar()
            audit(myDad.UserId, "agAlerts", "insert", newID, myDad)
            ' Maps the staff row to its user id. When that id is 0 or less, no system alert or
            ' email is sent.
            Dim userID As Integer = GetID("userID", "S3STAFF", "SYSID = " & staffID, myDad)
            Dim staffEmail As String = GetText("EMAIL", "s3Staff", "userID = " & userID, myDad)
            If userID > 0 Then
                'Create system Alert
                Try
                    ' The date is joined to the text using the default Date-to-String conversion.
                    Dim alert As String = "A new task has been assigned to you. Details should be in your alert calendar on date " & remindDate
                    SystemALERT(myDad, userID, alert)
                    ' Email goes out only when the staff email is non-empty and emailEnabled
                    ' allows it for this task.
                    If staffEmail.Length > 0 AndAlso emailEnabled(taskID, myDad) Then
                        SendEmail("crm@crm-mail.example", staffEmail, "New Task Assigned", alert, False, Nothing, "")
                    End If
                Catch ex As Exception
                    MsgBox("Error with systemAlert", MsgBoxStyle.Critical, "Error")
                End Try
            End If
        Catch ex As Exception
            MsgBox("There has been an error in adding the alert.", MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Closes every assignment of the campaign, marks it Finished and sets SYSCURRTASKID to 0. From
    ''' then on getCampInfo takes its fallback branch and shows campStatus with all buttons
    ''' disabled. Any exception, including one from the myNewCampaign refresh, is swallowed.
    ''' </summary>
    Public Sub endCampaign(ByRef campID As Integer)
        ' mark campaign end 
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "UPDATE AGTASKASSIGN SET SSTATUS = 'Closed', TaskOnTime = 'Ended by campaign closure' WHERE ICAMPAIGNID = " & campID
        Try
            cmd.ExecuteScalar()
            cmd.CommandText = "UPDATE AGCAMPAIGNS SET CAMPSTATUS = 'Finished', SYSCURRTASKID = 0 WHERE SYSCAMPAIGNID = " & campID
            cmd.ExecuteScalar()
            ' Updates the owning new-campaign form to match. This only runs if both updates
            ' succeeded.
            myNewCampaign.btnStartEndCampaign.Text = "Restart Campaign"
            myNewCampaign.getCampaigns(campID, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, closes the current assignment and its alerts, logs a history row with
    ''' SYSTASKID 0, finishes the campaign through endCampaign, and reloads all three views.
    ''' </summary>
    Private Sub btnEndCampaign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndCampaign.Click
        Dim sql3 As String
        Dim sql4 As String
        Dim cmd As New OleDbCommand
        Dim sql5 As String
        Dim taskName As String
        Dim sQuery As String = ""
        ' Continues only when cMsgBox returns 1.
        If cMsgBox("Yes", "No", "Please confirm that you wish to end this task without opening any linked tasks?", "End Task?", False, False) = 1 Then
            cmd.Connection = myDad.myOleConnection
            sql3 = "Update agTaskAssign set sstatus = 'Closed' where sysTaskAssign = " & taskID
            sql4 = "Update agAlerts set status = 'Closed', Priority = 1 where sysTaskAssign = " & taskID
            Try
                cmd.CommandText = sql3
                cmd.ExecuteScalar()
                audit(myDad.UserId, "agtaskassign", "Task Closed", taskID, myDad)
                Try
                    ' The task name is read after the status update so that the history text can
                    ' name the closed task.
                    taskName = GetText("sTASKNAME", "AGTASKADMIN, AGTASKASSIGN", "AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND AGTASKASSIGN.SYSTASKASSIGN = " & taskID, myDad)
                    cmd.CommandText = sql4
                    cmd.ExecuteScalar()
                    audit(myDad.UserId, "agalerts", "Alert Closed", taskID, myDad)
                    cMsgBoxOK("OK", "Task has been closed, no further tasks have been assigned.", "Task Closed", False, False)
                    sQuery = " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sACTION, USERID) VALUES (" & GetNewSeed(myDad) & ", " & campaignID & ", " & 0 & " , '" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', 'Task " & Replace(taskName, "'", "''") & " closed via end campaign button, campaign ended.'," & myDad.UserId & ");"
                    cmd.CommandText = sQuery
                    cmd.ExecuteScalar()
                    ' mark campaign end 
                    sql5 = "UPDATE AGCAMPAIGNS SET CAMPSTATUS = 'Finished', SYSCURRTASKID = 0 WHERE SYSCAMPAIGNID = " & campaignID
                    cmd.CommandText = sql5
                    cmd.ExecuteScalar()
                    endCampaign(campaignID)
                    getHistory(campaignID)
                    ' getCampInfo is called here and again inside getCampCusts. After endCampaign
                    ' both calls land in the fallback branch.
                    getCampInfo(campaignID)
                    getCampCusts(campaignID)
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error ending task.", "Error", True, False)
                End Try
            Catch ex As Exception
                cMsgBoxOK("OK", "Error ending task.", "Error", True, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows help for the control under the mouse. The control's Text property is read late-bound,
    ''' and when it is missing or empty the help title falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim strCtlText As String
        Try
            strCtlText = sender.text
        Catch ex As Exception
            strCtlText = "Help"
        End Try
        If strCtlText = "" Then strCtlText = "Help"
        ' The form name and the control name are passed so that ShowHelp can find the entry.
        ShowHelp(Me.Name, sender.Name, myDad, strCtlText, Nothing)
    End Sub
    'Add a handler for the mouse hover to all controls on this form
    Private Sub ItterateControls(ByVal ParentCont As Control)
        ' Visits children before their parent, depth first. Only descendants of ParentCont get the
        ' handler, not ParentCont itself, and a control whose handler cannot be added is skipped.
        Dim subs As Control
        For Each subs In ParentCont.Controls
            If subs.Controls.Count > 0 Then ItterateControls(subs)
            Try
                AddHandler subs.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next subs
    End Sub

    ''' <summary>
    ''' Hooks the help handler once, on Load. Controls added after Load are not covered.
    ''' </summary>
    Private Sub frmMachineManagement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Search the current form and for all objects on the form
        ItterateControls(Me)
    End Sub

End Class
