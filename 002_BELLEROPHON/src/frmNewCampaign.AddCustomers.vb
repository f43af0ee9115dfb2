' Adds customers to the current campaign, chosen by customer type, customer name or postcode
' prefix, and records each change in the campaign history. The click handler reads the checked
' entries in lbCustSearchResults and asks isAlreadyCust and isAlreadyActiveCust about each
' customer. It then adds one of three kinds of statement to a single SQL string: an insert for a
' new member, an update plus a history row for an inactive member, or nothing for an active one.
' The membership checks and the final batch all run through the shared myCMD, so the batch text is
' only assigned to it once every check has finished. After the batch runs, a campaign that had
' already started is restarted and the grid and history panels are reloaded.
Imports ADODB
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraTreeList

Partial Public Class frmNewCampaign
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Relies on campaignID having been set by rowChange or getCampInfo. addCount totals every
    ''' customer inserted or reactivated across all checked entries, while insCount is reset for
    ''' each entry so that entry can get its own summary history row.
    ''' </summary>
    Private Sub btnAddCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustomers.Click

        Dim isAct As Boolean
        Dim isNotAct As Boolean
        Dim campStart As Boolean

        ' A campaignID of 0 means no campaign is loaded, so the handler stops before any database
        ' work.
        If campaignID = 0 Then
            cMsgBoxOK("OK", "There is no campaign selected to add the customers to, please reselect the campaign on try again.", "Error", True, True)
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        Dim addCount As Integer = 0
        Dim insCount As Integer = 0
        Dim counter As Integer = 0
        Dim sSQL As String = ""
        Dim singleSQL As String = ""
        Dim addSQL As String = ""
        Dim custID As Integer = 0
        Dim custTypeID As Integer = 0
        ' Read before the batch runs, so the restart decision further down uses the campaign's
        ' state from before the customers were added.
        campStart = campStarted(campaignID)

        ' One recordset is reused for every checked entry, which is why each Open below is matched
        ' by a Close before the loop moves to the next entry.
        Dim rsTMP As New Recordset

        isAct = False
        isNotAct = False

        rsTMP.ActiveConnection = myDad.myConnection
        Dim selIndex As Integer = rgAddCustomers.SelectedIndex
        ' Ticking only "Check All" still gives a count above zero. No SQL is built, and the label
        ' then reports 0 customers added.
        If lbCustSearchResults.CheckedItems.Count > 0 Then
            Select Case selIndex
                ' Customer types: each checked description is turned into a type ID, and every
                ' customer of that type that is not already an active member is selected.
                Case 0
                    For counter = 0 To lbCustSearchResults.CheckedItems.Count - 1
                        insCount = 0
                        If lbCustSearchResults.CheckedItems(counter) <> "Check All" Then
                            custTypeID = GetID("SYSID", "S3CUSTOMERTYPES", "DESCRIPTION = '" & CheckString(lbCustSearchResults.CheckedItems(counter).ToString) & "'", myDad)
                            ' The subquery filters out only active members. Inactive members still
                            ' come back and are reactivated by the ElseIf branch below.
                            sSQL = "SELECT s3CUSTOMER.SYSID, TYPE, NAME FROM s3CUSTOMER WHERE TYPE = " & custTypeID & " AND s3CUSTOMER.SYSID NOT IN (SELECT SYSCUSTID FROM AGCAMPAIGNCUSTS WHERE SYSCAMPAIGNID = " & campaignID & " AND BACTIVE = 'TRUE')"
                            rsTMP.Open(sSQL)
                            If Not rsTMP.EOF Then
                                rsTMP.MoveFirst()
                                Do While Not rsTMP.EOF
                                    ' Each check runs its own query through myCMD. That is why the
                                    ' statements gather in singleSQL and are not executed until
                                    ' every row has been checked.
                                    isAct = isAlreadyActiveCust(rsTMP.Fields("SYSID").Value, campaignID)
                                    isNotAct = isAlreadyCust(rsTMP.Fields("SYSID").Value, campaignID)
                                    ' isAct implies isNotAct, so this gives three cases: not a
                                    ' member (insert), an inactive member (reactivate and log), or
                                    ' an active member (skip).
                                    If isNotAct = False And isAct = False Then
                                        singleSQL = singleSQL & "INSERT INTO AGCAMPAIGNCUSTS(SYSCAMPAIGNCUSTS, SYSCAMPAIGNID, SYSCUSTID, SYSCUSTTYPEID, ADDED, ADDEDDATE, BACTIVE) VALUES "
                                        ' Each new row takes its key from GetNewSeed. Statements
                                        ' end with semicolons so the whole string runs as one
                                        ' batch.
                                        singleSQL = singleSQL & "(" & GetNewSeed(myDad) & "," & campaignID & ", " & rsTMP.Fields("SYSID").Value & "," & rsTMP.Fields("TYPE").Value & "," & myDad.UserId & ",'" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "','True');"
                                        addCount = addCount + 1
                                        insCount = insCount + 1
                                    ElseIf isNotAct = True And isAct = False Then
                                        'add history
                                        singleSQL = singleSQL & "UPDATE AGCAMPAIGNCUSTS SET BACTIVE = 'TRUE', SYSTASKID = 0 WHERE SYSCAMPAIGNID = " & campaignID & " AND SYSCUSTID = " & rsTMP.Fields("SYSID").Value & ";"

                                        ' Each reactivated customer gets its own history row, on
                                        ' top of the per-type summary written after the loop.
                                        singleSQL = singleSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sAction, userID) VALUES ("
                                        singleSQL = singleSQL & GetNewSeed(myDad) & ", " & campaignID & ", 0 , '" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', 'Customer " & CheckString(Convert.ToString(rsTMP.Fields("NAME").Value)) & " readded to campaign'," & myDad.UserId & ");"
                                        addCount = addCount + 1
                                        insCount = insCount + 1
                                    End If

                                    rsTMP.MoveNext()
                                Loop
                            End If
                            rsTMP.Close()
                            ' insCount counts both inserts and reactivations. For example, 3 new
                            ' customers plus 1 reactivated one give a summary reading "4 new
                            ' customer(s) added".
                            If insCount > 0 Then
                                singleSQL = singleSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sAction, userID) VALUES ("
                                singleSQL = singleSQL & GetNewSeed(myDad) & ", " & campaignID & ", 0 , '" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', 'Added customer type " & CheckString(lbCustSearchResults.CheckedItems(counter).ToString) & " to campaign. " & CheckString(txtCampName.Text) & ". " & insCount & " new customer(s) added.'," & myDad.UserId & ");"
                            End If
                        End If

                    Next

                ' Customer names: each checked name is matched exactly to one customer ID, and no
                ' per-entry summary row is written. The history row for a new customer is added
                ' before its insert.
                Case 1
                    singleSQL = ""
                    For counter = 0 To lbCustSearchResults.CheckedItems.Count - 1
                        insCount = 0
                        If lbCustSearchResults.CheckedItems(counter) <> "Check All" Then
                            custID = GetID("SYSID", "S3CUSTOMER", "NAME = '" & CheckString(lbCustSearchResults.CheckedItems(counter).ToString) & "'", myDad)

                            isAct = isAlreadyActiveCust(custID, campaignID)
                            isNotAct = isAlreadyCust(custID, campaignID)
                            If isNotAct = False And isAct = False Then
                                singleSQL = singleSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sAction, userID) VALUES ("
                                singleSQL = singleSQL & GetNewSeed(myDad) & ", " & campaignID & ", 0 , '" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', 'Added customer " & CheckString(lbCustSearchResults.CheckedItems(counter).ToString) & " to campaign. " & CheckString(txtCampName.Text) & ".'," & myDad.UserId & ");"

                                ' The name lookup gives only the ID, so the customer type is read
                                ' in a separate lookup.
                                custTypeID = GetID("TYPE", "S3CUSTOMER", "SYSID = " & custID, myDad)

                                singleSQL = singleSQL & "INSERT INTO AGCAMPAIGNCUSTS(SYSCAMPAIGNCUSTS, SYSCAMPAIGNID, SYSCUSTID, SYSCUSTTYPEID, ADDED, ADDEDDATE, BACTIVE) VALUES "
                                singleSQL = singleSQL & "(" & GetNewSeed(myDad) & "," & campaignID & ", " & custID & "," & custTypeID & "," & myDad.UserId & ",'" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "','True');"
                                addCount = addCount + 1
                                insCount = insCount + 1
                            ElseIf isNotAct = True And isAct = False Then
                                singleSQL = singleSQL & "UPDATE AGCAMPAIGNCUSTS SET BACTIVE = 'TRUE', SYSTASKID = 0 WHERE SYSCAMPAIGNID = " & campaignID & " AND SYSCUSTID = " & custID & ";"

                                singleSQL = singleSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sAction, userID) VALUES ("
                                singleSQL = singleSQL & GetNewSeed(myDad) & ", " & campaignID & ", 0 , '" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', 'Customer " & CheckString(Convert.ToString(GetText("NAME", "S3CUSTOMER", "SYSID = " & custID, myDad))) & " readded to campaign'," & myDad.UserId & ");"

                                addCount = addCount + 1
                                insCount = insCount + 1
                            End If
                        End If
                    Next
                ' Postcode: rgAddType chooses which default-address flag column on
                ' s3CUSTOMERADDRESSES must be TRUE. postReq is the matching wording for the
                ' history text.
                Case 2
                    Dim strufield As String = ""
                    Dim postReq As String = ""
                    Select Case rgAddType.SelectedIndex
                        Case 0 'delivery
                            strufield = "defDELIVERY"
                            postReq = "default delivery"
                        Case 1 'head office
                            strufield = "defHEADOFFICE"
                            postReq = "default head office"
                        Case 2 'invoice
                            strufield = "defInvoice"
                            postReq = "default invoice"

                        ' No address type chosen: the cursor is reset and the handler leaves
                        ' before any SQL is built.
                        Case Else
                            strufield = ""
                            Cursor.Current = Cursors.Arrow
                            cMsgBoxOK("OK", "You haven't selected a default address for the post code.", "Error", True, True)
                            Exit Sub
                    End Select
                    singleSQL = ""
                    If Not strufield = "" Then
                        For counter = 0 To lbCustSearchResults.CheckedItems.Count - 1
                            insCount = 0
                            If lbCustSearchResults.CheckedItems(counter) <> "Check All" Then

                                sSQL = "SELECT s3CUSTOMER.SYSID, TYPE, POSTCODE FROM s3CUSTOMER INNER JOIN s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID "
                                ' The prefix length follows the checked entry. For example, "SW"
                                ' becomes SUBSTRING(POSTCODE, 1, 2) = 'SW'.
                                sSQL = sSQL & " WHERE (SUBSTRING(POSTCODE, 1, " & (lbCustSearchResults.CheckedItems(counter).ToString.Length) & ") = '" & CheckString(lbCustSearchResults.CheckedItems(counter).ToString) & "'"
                                ' strufield is placed directly in the query as a column name, so
                                ' it must stay one of the three values set above.
                                sSQL = sSQL & " AND " & strufield & " = 'TRUE' AND s3CUSTOMER.SYSID NOT IN (SELECT SYSCUSTID FROM AGCAMPAIGNCUSTS WHERE SYSCAMPAIGNID = " & campaignID & " AND (bACTIVE = 'TRUE')))"
                                rsTMP.Open(sSQL)
                                If Not rsTMP.EOF Then
                                    rsTMP.MoveFirst()
                                    Do While Not rsTMP.EOF
                                        custID = rsTMP.Fields("SYSID").Value
                                        isAct = isAlreadyActiveCust(custID, campaignID)
                                        isNotAct = isAlreadyCust(custID, campaignID)
                                        If isNotAct = False And isAct = False Then
                                            custTypeID = GetID("TYPE", "S3CUSTOMER", "SYSID = " & custID, myDad)
                                            singleSQL = singleSQL & "INSERT INTO AGCAMPAIGNCUSTS(SYSCAMPAIGNCUSTS, SYSCAMPAIGNID, SYSCUSTID, SYSCUSTTYPEID, ADDED, ADDEDDATE, BACTIVE) VALUES "
                                            singleSQL = singleSQL & "(" & GetNewSeed(myDad) & "," & campaignID & ", " & custID & "," & custTypeID & "," & myDad.UserId & ",'" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "','True');"
                                            addCount = addCount + 1
                                            insCount = insCount + 1
                                        ElseIf isNotAct = True And isAct = False Then
                                            'add history
                                            singleSQL = singleSQL & "UPDATE AGCAMPAIGNCUSTS SET BACTIVE = 'TRUE', SYSTASKID = 0 WHERE SYSCAMPAIGNID = " & campaignID & " AND SYSCUSTID = " & rsTMP.Fields("SYSID").Value & ";"

                                            singleSQL = singleSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sAction, userID) VALUES ("
                                            singleSQL = singleSQL & GetNewSeed(myDad) & ", " & campaignID & ", 0 , '" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', 'Customer " & CheckString(Convert.ToString(GetText("NAME", "S3CUSTOMER", "SYSID = " & custID, myDad))) & " readded to campaign'," & myDad.UserId & ");"

                                            addCount = addCount + 1
                                            insCount = insCount + 1
                                        End If
                                        rsTMP.MoveNext()
                                    Loop
                                End If
                                rsTMP.Close()
                                ' The summary names the address type and the postcode prefix. It
                                ' is written only when at least one customer from that prefix was
                                ' inserted or reactivated.
                                If insCount > 0 Then
                                    singleSQL = singleSQL & " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sAction, userID) VALUES ("
                                    singleSQL = singleSQL & GetNewSeed(myDad) & ", " & campaignID & ", " & 0 & " , '" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', 'Added " & postReq & " postcode " & CheckString(lbCustSearchResults.CheckedItems(counter).ToString) & " to campaign, " & insCount & " new customer(s) added.'," & myDad.UserId & ");"
                                End If

                            End If
                        Next
                    End If

                ' No search criteria chosen: the handler leaves here, which also skips the history
                ' and grid refresh at the end.
                Case Else
                    Cursor.Current = Cursors.Arrow
                    cMsgBoxOK("OK", "You haven't selected a search criteria.", "Error", True, True)
                    Exit Sub
            End Select

            ' An empty batch, where nothing was eligible, skips execution and the restart but
            ' still shows the count label below.
            If Not singleSQL = "" Then

                myCMD.CommandText = singleSQL

                Try
                    ' ExecuteScalar sends the whole batch as one command, and its return value is
                    ' ignored. If it fails, the handler leaves without refreshing anything.
                    myCMD.ExecuteScalar()
                Catch ex As Exception
                    Cursor.Current = Cursors.Arrow
                    cMsgBoxOK("OK", "There has been an error adding the customer(s) to the campaign.", "Error", True, True)
                    Exit Sub
                End Try
                ' For a running campaign, startCampaign(0) is called again and the grid is
                ' reloaded. rowChange then reloads the campaign details and history through
                ' getCampInfo, so the handler can exit early and skip the refresh at the bottom.
                If campStart = True Then
                    startCampaign(0)
                    getCampaigns(campaignID, False)
                    rowChange(0)
                    LabelControl9.Visible = True
                    LabelControl9.Text = addCount & " new customer(s) have been added to the campaign " & txtCampName.Text & "."
                    If addCount = 0 Then
                        LabelControl9.Text = LabelControl9.Text & System.Environment.NewLine & "Please check that the customer(s) you've added is not already a customer of the campaign."
                    End If
                    Exit Sub
                ElseIf campStart = False Then
                    ' A campaign that has not started is only offered a start when its start date
                    ' is today. A result of 1 means the user chose "Start".
                    If dtCampStart.DateTime.Date = Date.Now.Date Then
                        If cMsgBox("Start", "Start Later", "The campaign you've entered it due to start today, would you like to start it now?", "Start Campaign?", False, False) = 1 Then
                            startCampaign(0)
                        End If

                    End If
                End If
            End If
            ' Reached when the batch was empty or when the campaign had not started.
            LabelControl9.Visible = True
            LabelControl9.Text = addCount & " new customer(s) have been added to the campaign " & txtCampName.Text & "."
            If addCount = 0 Then
                LabelControl9.Text = LabelControl9.Text & System.Environment.NewLine & "Please check that the customer(s) you've added is not already a customer of the campaign."
            End If
        Else
            cMsgBoxOK("OK", "You've not selected any customers to add to the campaign.", "Error", True, True)
        End If

        ' Runs on every path that gets this far, including the one where nothing was checked, so
        ' the history panels and the grid always reflect the database.
        addHistory(campaignID)

        getCampaigns(campaignID, False)

        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' True when the customer has at least one task assignment whose task equals taskID and is also
    ''' the campaign's customer task (SYSCUSTTASKID). This replaces myCMD's current CommandText.
    ''' </summary>
    Public Function custHasTask(ByVal custID As Integer, ByVal campID As Integer, ByVal taskID As Integer) As Boolean
        Dim sSQL As String = ""
        sSQL = "SELECT COUNT(agTASKASSIGN.sysTaskAssign) FROM agTASKASSIGN INNER JOIN agCAMPAIGNS ON agTASKASSIGN.sysTaskAdmin = agCAMPAIGNS.SYSCUSTTASKID"
        sSQL = sSQL & " WHERE ICUSTID = " & custID & " And SYSCAMPAIGNID = " & campID & " AND agTASKASSIGN.sysTaskAdmin = " & taskID
        myCMD.CommandText = sSQL

        If FixNullInt(myCMD.ExecuteScalar) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Counts membership rows for this customer and campaign whether they are active or not, so an
    ''' inactive member also returns True.
    ''' </summary>
    Public Function isAlreadyCust(ByVal custID As Integer, ByVal campID As Integer) As Boolean

        myCMD.CommandText = "SELECT COUNT(SYSCUSTID) FROM agCAMPAIGNCUSTS WHERE SYSCUSTID = " & custID & " AND SYSCAMPAIGNID = " & campID
        If FixNullInt(myCMD.ExecuteScalar) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Counts only rows with BACTIVE = 'TRUE'. Any customer for whom this returns True also returns
    ''' True from isAlreadyCust.
    ''' </summary>
    Public Function isAlreadyActiveCust(ByVal custID As Integer, ByVal campID As Integer) As Boolean

        myCMD.CommandText = "SELECT COUNT(SYSCUSTID) FROM agCAMPAIGNCUSTS WHERE SYSCUSTID = " & custID & " AND SYSCAMPAIGNID = " & campID & " AND BACTIVE = 'TRUE'"
        If FixNullInt(myCMD.ExecuteScalar) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
