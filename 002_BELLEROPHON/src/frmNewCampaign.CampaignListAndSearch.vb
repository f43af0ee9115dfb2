' Drives the campaign list and customer search on the new-campaign form. getCampaigns fills the
' campaign grid, picks a row and passes its ID to getCampInfo. getCampInfo reads that campaign's
' name, dates, tasks and auto-start flag into the editors, sets the start/end button from its
' status and reloads the history panel through addHistory. Grid clicks go through rowChange to the
' same getCampInfo. The search radio group and btnFindCusts fill a checked list of customer types,
' names or postcodes, all using the connections held by myDad. campaignID keeps the last loaded
' campaign, which checkAction relies on.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraReports
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmNewCampaign
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' A rowHandle of -1 means "use the focused row"; any other value moves the grid focus there
    ''' first. Only a campID above zero loads anything, so zero or a negative ID leaves every editor
    ''' as it was.
    ''' </summary>
    Public Sub getCampInfo(ByVal campID As Integer, Optional ByVal rowHandle As Integer = -1)
        Dim aRow As DataRow
        Dim sSQL As String = ""
        Dim myRS As ADODB.Recordset

        If rowHandle > -1 Then
            grdViewCampaigns.FocusedRowHandle = rowHandle
        Else
            rowHandle = grdViewCampaigns.FocusedRowHandle
        End If

        If campID > 0 Then
            ' The row is read now but only used after the loop, for its "Email Sent" column.
            aRow = grdViewCampaigns.GetDataRow(rowHandle)

            ' Storing the ID on the form lets later calls such as checkAction work on this
            ' campaign without being passed it.
            campaignID = campID
            myCampaigns.myCampaignProg.myDad = myDad
            myCampaigns.myCampaignProg.campaignTasks(campID)

            sSQL = "SELECT     agCAMPAIGNS.sCampaignName, agCAMPAIGNS.dStartDate, agCAMPAIGNS.dEndDate, agCAMPAIGNS.bAutoStart, agTASKADMIN.sTaskName, agTASKADMIN.taskDocument, "
            sSQL &= " agTASKADMIN.documentName, agTASKADMIN_1.sTaskName AS CustTaskName"
            ' Both task lookups are LEFT OUTER JOINs, so a campaign with no task or no customer
            ' task still returns its row.
            sSQL &= " FROM         agCAMPAIGNS LEFT OUTER JOIN"
            sSQL &= " agTASKADMIN ON agCAMPAIGNS.SYSTASKID = agTASKADMIN.sysTaskAdmin LEFT OUTER JOIN"
            sSQL &= " agTASKADMIN AS agTASKADMIN_1 ON agCAMPAIGNS.SYSCUSTTASKID = agTASKADMIN_1.sysTaskAdmin"
            sSQL &= " WHERE sysCampaignID = " & campID

            myRS = New ADODB.Recordset
            myRS.ActiveConnection = myDad.myConnection
            myRS.Open(sSQL)

            If Not myRS.EOF Then
                myRS.MoveFirst()

                ' Every returned row overwrites the same fields, so the last row wins, and the
                ' history reloads once per row. A task missing from agTASKADMIN comes back as a
                ' null task name, which leaves nothing selected in its list.
                Do Until myRS.EOF
                    txtCampName.Text = myRS.Fields("sCampaignName").Value
                    dtCampStart.DateTime = myRS.Fields("dStartDate").Value
                    dtCampEnd.DateTime = myRS.Fields("dEndDate").Value
                    lbCampTasks.SelectedIndex = lbCampTasks.Items.IndexOf(myRS.Fields("sTaskName").Value)
                    lbCampCustTasks.SelectedIndex = lbCampCustTasks.Items.IndexOf(myRS.Fields("CustTaskName").Value)

                    If FixNullBool(myRS.Fields("bAutoStart").Value) Then
                        chAutoStart.Checked = True
                    Else
                        chAutoStart.Checked = False
                    End If

                    ' A started campaign offers "End Campaign" and hides auto-start. Otherwise the
                    ' CAMPSTATUS text decides: exactly "Not Started" gives "Start Campaign", and
                    ' any other status, including empty, gives "Restart Campaign". The button is
                    ' enabled in all three cases.
                    If campStarted(campID) Then
                        txtCampStatus.Text = "Started"
                        btnStartEndCampaign.Text = "End Campaign"
                        chAutoStart.Visible = False
                        btnStartEndCampaign.Enabled = True
                    Else
                        txtCampStatus.Text = GetText("CAMPSTATUS", "AGCAMPAIGNS", "SYSCAMPAIGNID = " & campID, myDad)
                        chAutoStart.Visible = True
                        If txtCampStatus.Text = "Not Started" Then
                            btnStartEndCampaign.Text = "Start Campaign"
                            btnStartEndCampaign.Enabled = True
                        Else
                            btnStartEndCampaign.Text = "Restart Campaign"
                            btnStartEndCampaign.Enabled = True
                        End If
                    End If
                    addHistory(campID)

                    myRS.MoveNext()
                Loop

                ' The email warning is only checked when a row handle is known and the grid has
                ' rows. A value of exactly "No" shows the message and Send Email button. Any other
                ' value, including null, hides them.
                If rowHandle > -1 And grdViewCampaigns.RowCount > 0 Then
                    If FixNull(aRow("Email Sent")) = "No" Then
                        lblMessage.Visible = True
                        lblMessage.Text = "The current task for the campaign task requires an email to be sent, this email hasn't been sent." & Environment.NewLine
                        lblMessage.Text &= "Please click the 'Send Email' button to send the email to the campaign customers."
                        btnSendEmail.Visible = True
                    Else
                        btnSendEmail.Visible = False
                        lblMessage.Visible = False
                        lblMessage.Text = ""
                    End If
                End If

            End If
            ' Closing sits inside the campID check because the recordset is only opened there.
            myRS.Close()
        End If

    End Sub

    ''' <summary>
    ''' Scans grid rows from 0 upward and returns the first handle whose sysCampaignID matches, or
    ''' -1. For example, with IDs 7, 12 and 15 in that order, CampID 12 returns 1 and CampID 20
    ''' returns -1.
    ''' </summary>
    Public Function findHandle(ByVal CampID As Integer) As Integer
        Dim Counter As Integer
        Dim foundHandle As Integer = -1
        Dim aRow As DataRow

        For Counter = 0 To grdViewCampaigns.RowCount - 1
            aRow = grdViewCampaigns.GetDataRow(Counter)

            If FixNullInt(aRow("sysCampaignID")) = CampID Then
                foundHandle = Counter
                Exit For
            End If
        Next
        Return foundHandle
    End Function

    Public Sub getCampaigns(Optional ByVal campID As Integer = 0, Optional ByVal bInfo As Boolean = False)

        'Get the campaign title only
        Dim sSQL As String = "SELECT sysCampaignID, sCampaignName AS [Title], dStartDate as [Start], dEndDate as [End] FROM AGCAMPAIGNS"

        ' The full query is used when bInfo is False, which is the default. It adds status,
        ' email-sent flag and task IDs, ordered by start date.
        If Not bInfo Then

            'Default to getting campaign with all info
            sSQL = "SELECT     agCAMPAIGNS.sysCampaignID, agCAMPAIGNS.sCampaignName AS [Title], agCAMPAIGNS.dStartDate AS [Start], agCAMPAIGNS.dEndDate AS [End], "
            sSQL &= " agCAMPAIGNS.campStatus AS [Status], agTASKASSIGN.sEmailSent as [Email Sent], agCAMPAIGNS.SYSCURRTASKID, agCAMPAIGNS.SYSTASKID"
            ' The RIGHT OUTER JOIN keeps every campaign even when it has no current task
            ' assignment; its "Email Sent" then comes back null.
            sSQL &= " FROM         agTASKASSIGN RIGHT OUTER JOIN"
            sSQL &= " agCAMPAIGNS ON agTASKASSIGN.sysTaskAssign = agCAMPAIGNS.SYSCURRTASKID"

            sSQL &= " ORDER BY DSTARTDATE"

            Dim myDT As DataTable = New DataTable
            Dim DataAdpt As OleDbDataAdapter = New OleDbDataAdapter(sSQL, myDad.myOleConnection)
            DataAdpt.Fill(myDT)

            grdCampaigns.DataSource = myDT

            ' The ID columns are hidden but stay in the table, so findHandle, rowChange and
            ' getCampInfo can still read sysCampaignID.
            grdViewCampaigns.Columns("sysCampaignID").Visible = False
            grdViewCampaigns.Columns("SYSCURRTASKID").Visible = False
            grdViewCampaigns.Columns("SYSTASKID").Visible = False

            ' With no campID, the focused row is reloaded. When the grid has rows but no focus (a
            ' negative handle), row 0 is used instead.
            If campID = 0 Then

                Dim myRow As DataRow

                If grdViewCampaigns.RowCount > 0 And grdViewCampaigns.FocusedRowHandle < 0 Then
                    myRow = grdViewCampaigns.GetDataRow(0)
                Else
                    myRow = grdViewCampaigns.GetDataRow(grdViewCampaigns.FocusedRowHandle)
                End If

                If grdViewCampaigns.RowCount > 0 Then

                    btnAddCustomers.Enabled = True
                    btnUpdate.Enabled = True
                    lblMessage.Visible = False

                    getCampInfo(FixNullInt(myRow("sysCampaignID")))
                Else
                    'There are no campaigns, so clearing the current fields.
                    dtCampStart.DateTime = Date.Now()
                    dtCampEnd.DateTime = Date.Now()
                    ' With no campaigns, both task lists fall back to their first entry, and both
                    ' radio groups are cleared.
                    lbCampTasks.SelectedIndex = 0
                    lbCampCustTasks.SelectedIndex = 0
                    txtCustSearch.Text = ""
                    rgAddCustomers.SelectedIndex = -1
                    rgAddType.SelectedIndex = -1
                End If
            Else
                If grdViewCampaigns.RowCount > 0 Then
                    ' getCampInfo is called without a row handle, so it reads the focus just set
                    ' here; an ID not in the grid sets the focus to -1.
                    grdViewCampaigns.FocusedRowHandle = findHandle(campID)
                    getCampInfo(campID)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' A selectedRow of 0 is treated as "use the focused row", so passing row 0 and passing nothing
    ''' end the same way.
    ''' </summary>
    Public Sub rowChange(Optional ByVal selectedRow As Integer = 0)

        If selectedRow = 0 Then
            selectedRow = grdViewCampaigns.FocusedRowHandle
        End If

        ' With an empty grid nothing is loaded and the buttons are left as they are.
        If grdViewCampaigns.RowCount > 0 Then

            'grab the data from the focused row
            Dim aRow As DataRow = grdViewCampaigns.GetDataRow(selectedRow)

            ' The campaign is read from the passed handle, but getCampInfo then receives the
            ' focused handle. After a click these are the same row.
            selectedRow = grdViewCampaigns.FocusedRowHandle
            campaignID = FixNullInt(aRow("sysCampaignID"))

        Else
            Exit Sub
        End If

        getCampInfo(campaignID, selectedRow)

        btnAddCustomers.Enabled = True
        btnUpdate.Enabled = True

        ' The buttons are enabled only after a campaign has loaded, so an empty grid leaves them
        ' unchanged.
        LabelControl9.Visible = False

    End Sub

    ''' <summary>
    ''' Passes the focused handle, which rowChange uses both to read the campaign ID and to keep the
    ''' focus.
    ''' </summary>
    Private Sub grdViewCampaigns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewCampaigns.Click

        rowChange(grdViewCampaigns.FocusedRowHandle)

    End Sub

    ''' <summary>
    ''' Refreshes the history panel for one campaign in a fixed order: history entries, then the
    ''' campaign's customers, then its details.
    ''' </summary>
    Public Sub addHistory(ByVal campID As Integer)
        myCampHist.getHistory(campID)
        myCampHist.getCampCusts(campID)
        myCampHist.getCampInfo(campID)
    End Sub
    Private Sub rgAddCustomers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgAddCustomers.SelectedIndexChanged

        Dim myRS As New Recordset
        myRS.ActiveConnection = myDad.myConnection
        Dim sSQL As String = ""
        Dim i As Integer

        ' The list is rebuilt with "Check All" as item 0, so real results start at index 1.
        lbCustSearchResults.Items.Clear()
        lbCustSearchResults.Items.Add("Check All", CheckState.Unchecked)

        Select Case rgAddCustomers.SelectedIndex
            Case 0
                'Customer Types
                'Splits out into the customer types from crm
                sSQL = "SELECT DESCRIPTION FROM S3CUSTOMERTYPES ORDER BY DESCRIPTION"
                rgAddType.Visible = False
                LabelControl7.Visible = False
            Case 1
                'Customer Names
                lbCustSearchResults.Items.Clear()
                rgAddType.Visible = False
                LabelControl7.Visible = False
                Exit Sub
            Case 2
                'Postcode
                'Are using CRM versions, just load all of the post areas
                'Are using regular version, load the first two characters of each postcode
                If cnstbCRMVer Then
                    ' In the CRM version, sSQL carries a fixed comma-separated list instead of a
                    ' query. It is split into list items below and never opened as SQL.
                    sSQL = "AB,AL,B,BA,BB,BD,BH,BL,BN,BR,BS,BT,CA,CB,CF,CH,CM,CO,CR,CT,CV,CW,DA,DD,DE,DG,DH,DL,DN,DT,DY,E,EC,EH,EN,EX,FK,FY,G,GL,GU,HA,HD,HG,HP,HR,HS,HU,HX,IG,IP,IV,KA,KT,KW,KY,L,LA,LD,LE,LL,LN,LS,LU,M,ME,MK,ML,N,NE,NG,NN,NP,NR,NW,OL,OX,PA,PE,PH,PL,PO,PR,RG,RH,RM,S,SA,SE,SG,SK,SL,SM,SN,SO,SP,SR,SS,ST,SW,SY,TA,TD,TF,TN,TQ,TR,TS,TW,UB,W,WA,WC,WD,WF,WN,WR,WS,WV,YO,ZE"
                Else
                    ' Otherwise the first two characters of each postcode in S3UKPOST are listed
                    ' once each.
                    sSQL = "SELECT DISTINCT(SUBSTRING(PCD, 1,2)) AS [PostCode] FROM S3UKPOST GROUP BY PCD ORDER BY [PostCode]"
                End If
                rgAddType.Visible = True
                LabelControl7.Visible = True
            Case Else
                rgAddType.Visible = False
                LabelControl7.Visible = False
                Exit Sub
        End Select

        Cursor.Current = Cursors.WaitCursor

        ' Only the CRM postcode case uses the split list; every other case that reaches here opens
        ' sSQL against the database.
        If cnstbCRMVer And rgAddCustomers.SelectedIndex = 2 Then
            Dim sPostCodes As String() = sSQL.Split(",")

            For i = 0 To sPostCodes.Length - 1
                lbCustSearchResults.Items.Add(sPostCodes(i), CheckState.Unchecked)
            Next
        Else
            myRS.Open(sSQL)

            If Not myRS.EOF Then
                myRS.MoveFirst()

                Do Until myRS.EOF
                    ' Only the first column is read, which each of these queries returns as its
                    ' single value.
                    lbCustSearchResults.Items.Add(myRS.Fields(0).Value, CheckState.Unchecked)
                    myRS.MoveNext()
                Loop
            End If

            myRS.Close()

        End If

        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Every search matches the text anywhere in the value (LIKE '%text%'), after it goes through
    ''' CheckString. The results replace the list, again below a "Check All" item.
    ''' </summary>
    Private Sub btnFindCusts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindCusts.Click
        Dim myRS As New Recordset
        myRS.ActiveConnection = myDad.myConnection
        Dim sSQL As String = ""
        Dim iChars As Integer = 0

        lbCustSearchResults.Items.Clear()
        lbCustSearchResults.Items.Add("Check All", CheckState.Unchecked)

        Select Case rgAddCustomers.SelectedIndex
            Case 0
                'Customer Types
                sSQL = "SELECT DESCRIPTION FROM S3CUSTOMERTYPES WHERE DESCRIPTION LIKE '%" & CheckString(txtCustSearch.Text) & "%' ORDER BY DESCRIPTION"
            Case 1
                'Customer Name
                sSQL = "SELECT NAME FROM S3CUSTOMER WHERE NAME LIKE '%" & CheckString(txtCustSearch.Text) & "%' ORDER BY NAME"
            Case 2
                'Post code
                If FixNullInt(txtCustSearch.Text.Length < 2) Then
                    iChars = 2
                Else
                    iChars = FixNullInt(txtCustSearch.Text.Length)
                End If

                sSQL = "SELECT DISTINCT(SUBSTRING(PCD, 1, " & iChars & ")) AS [PostCode] FROM S3UKPOST GROUP BY PCD HAVING " _
                 & "SUBSTRING(PCD, 1, " & iChars & ") LIKE '%" & CheckString(txtCustSearch.Text) & "%' ORDER BY [PostCode]"
            Case Else
                ' With no search type selected, the list keeps only its "Check All" item and no
                ' query runs.
                cMsgBoxOK("OK", "You haven't selected a search criteria.", "Error", True, True)
                Exit Sub
        End Select

        Cursor.Current = Cursors.WaitCursor

        myRS.Open(sSQL)

        If Not myRS.EOF Then
            myRS.MoveFirst()

            Do Until myRS.EOF
                lbCustSearchResults.Items.Add(myRS.Fields(0).Value, CheckState.Unchecked)
                myRS.MoveNext()
            Loop

        Else
            ' When nothing matches, the list still holds "Check All" and the message is shown.
            cMsgBoxOK("OK", "Nothing found, please try again.", "No records found", True, True)

        End If

        myRS.Close()

        Cursor.Current = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Returns True when the current campaignID has at least one history row with exactly this
    ''' action text. Single quotes are doubled so the text stays inside the SQL literal, and the
    ''' result depends on campaignID already being set by getCampInfo.
    ''' </summary>
    Public Function checkAction(ByVal sAction As String) As Boolean
        myCMD.CommandText = "SELECT COUNT(SACTION) FROM AGCAMPAIGNHISTORY WHERE SACTION = '" & Replace(sAction, "'", "''") & "' AND SYSCAMPAIGNID = " & campaignID

        If FixNullInt(myCMD.ExecuteScalar) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
