Partial Public Class frmNewCampaign
    Inherits DevExpress.XtraEditors.XtraForm

    '********************************************************************
    ' DESCRIPTION/COMMENTS : This form is used by the firm to add customers to campaigns.
    '********************************************************************

    '********************************************************************
    ' Procedure Name : btnAddCampaign_Click
    ' DESCRIPTION/COMMENTS : This procedure is used to save a new campaign to the database.
    '********************************************************************
    Private Sub btnAddCampaign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCampaign.Click

        Dim sCamp As String             'Holds the SQL.
        Dim iCallOut As Integer         'Holds the id of the call out task.
        Dim iCustDemo As Integer        'Holds the id of the customer Demonstration task.
        Dim sAddType As String          'Holds the type of address the task should use to email customers.

        If Not (txtCampName.Text = "") Then
            ' Only the date parts are compared, so any time today is accepted as a start.
            If dtCampStart.DateTime.Date < Date.Now.Date Then
                cMsgBoxOK("OK", "The start date of the campaign needs to be on or after today's date.", "Error", True, True)
                Return
            ElseIf dtCampEnd.DateTime < dtCampStart.DateTime Then
                cMsgBoxOK("OK", "The end date of the campaign needs to be after the start date of the campaign.", "Error", True, True)
                Return
            ElseIf dtCampEnd.DateTime = dtCampStart.DateTime Then
                ' The end equals the start only when both date and time match; the end is then
                ' moved to 23:59 of that day so the campaign covers the whole day.
                dtCampEnd.DateTime = dtCampEnd.DateTime.Date & " 23:59"
            End If

            sCamp = ""
            iCallOut = GetID("SYSTASKADMIN", "AGTASKADMIN", "STASKNAME = '" & CheckString(lbCampTasks.SelectedValue) & "'", myDad)
            iCustDemo = GetID("SYSTASKADMIN", "AGTASKADMIN", "STASKNAME = '" & CheckString(lbCampCustTasks.SelectedValue) & "'", myDad)
            ' checkCampaignName returns true when the name is already used, so the campaign is
            ' only saved when it returns false.
            If Not (checkCampaignName(txtCampName.Text)) Then   'Checks to see if there is already a campaign with the name the user has 
                'entered. If the campaign name does return true then that means there is already a campaign with that name in the system.

                campaignID = GetNewSeed(myDad)  'gets a new seed for the agCampaigns table and sets it to campaign id

                Dim sAddCode As String
                sAddCode = ""

                ' The address code is only set while the radio group is shown. Otherwise, or for
                ' any index other than 0 to 2, an empty code is saved.
                If rgSendEmailAddress.Visible Then

                    Select Case rgSendEmailAddress.SelectedIndex

                        Case 0
                            sAddCode = "delivery"
                        Case 1
                            sAddCode = "headOffice"
                        Case 2
                            sAddCode = "invoice"
                    End Select

                End If

                ' The campaign name and the history action are bound to the two ? marks by
                ' position, not by name, so the AddWithValue calls below must stay in the same
                ' order as the marks in this text.
                sCamp = "INSERT INTO AGCAMPAIGNS(SYSCAMPAIGNID, SCAMPAIGNNAME, SYSTASKID, SYSCUSTTASKID, DSTARTDATE, DENDDATE, campStatus, SAddType, bAutoStart) VALUES (" & _
                        campaignID & ", ?, " & iCallOut & ", " & iCustDemo & _
                        ", '" & Format(dtCampStart.DateTime, cnstDTBINFORMAT) & "', '" & _
                        Format(dtCampEnd.DateTime, cnstDTBINFORMAT) & "', 'Not Started', '" & sAddCode & "','" & chAutoStart.Checked & "');"
                sCamp &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & _
                            GetNewSeed(myDad) & ", " & campaignID & ", " & iCallOut & " , '" & _
                            Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', ?," & myDad.UserId & ");"

                If chAutoStart.Checked Then
                    ' The auto start row uses the campaign id as the event id and the campaign
                    ' start date as its time, with no customer, order or purchase order.
                    sCamp &= "INSERT INTO AGEVENTACTION(SYSEVENTACTION, IEVENTID, ICUSTID, DDATETIME, IORDERID, IPOID) " & _
                            "VALUES " & " (" & GetNewSeed(myDad) & ", " & campaignID & _
                            ", 0, " & "'" & Format(dtCampStart.DateTime, cnstDTBINFORMAT) & "', " & _
                            "0,0)"

                End If

                Try

                    myCMD.CommandText = sCamp 'add the new campaign to the database
                    myCMD.Parameters.Clear()
                    myCMD.Parameters.AddWithValue("@CampName", txtCampName.Text)
                    myCMD.Parameters.AddWithValue("@Action", "New campaign " & txtCampName.Text & " added")
                    ' All the INSERT statements run as one batch on the shared command; the
                    ' returned value is not used.
                    myCMD.ExecuteScalar()
                    myCMD.Parameters.Clear()
                    ' Once the campaign is saved, update is turned off and adding customers is
                    ' turned on for the new campaign.
                    btnUpdate.Enabled = False
                    lblMessage.Text = "The campaign " & txtCampName.Text & " has now been added to the system."
                    lblMessage.Visible = True
                    btnAddCustomers.Enabled = True
                    'allows the user to add customers to the campaign that they have just added.
                    getCampaigns(campaignID, False)    'refresh the list of campaigns
                    rowChange(findHandle(campaignID))   'change to the new row
                Catch ex As Exception
                    ' The parameters are also cleared on failure so the shared command does not
                    ' carry them into its next use.
                    myCMD.Parameters.Clear()
                    cMsgBoxOK("OK", "There has been an error adding the campaign.", "Error", True, True)
                End Try
            Else
                cMsgBoxOK("OK", "There is already a campaign with that name in the system.", "Error", True, True)
            End If
        Else
            cMsgBoxOK("OK", "You need to name the campaign you wish to add to the system.", "Error", True, True)
        End If

    End Sub

#Region "Automatic running campaigns"

    '********************************************************************
    ' Procedure Name : addNewCustToCampaign
    ' Parameters     : campTaskID, custCampTaskID
    ' Returns        : None
    ' DESCRIPTION/COMMENTS : Adds new customers to the campaign.
    '********************************************************************
    Public Sub addNewCustToCampaign(ByVal campTaskID As Integer, ByVal custCampTaskID As Integer)

        Dim iCustID As Integer = 0                      'Holds the id of a customer.
        Dim sSQL As String = ""                         'Holds the SQL.
        Dim rsSQL As ADODB.Recordset                    'Holds the SQL.
        Dim sParam As String = ""
        Dim iCustType As Integer = 0
        Dim iCount As Integer = 0

        ' This is checked once for the whole run. If the campaign has not started, no customer is
        ' e-mailed or given a task, and the list is still refreshed.
        Dim bCampStarted As Boolean = campStarted(campaignID)

        Dim sNewCust As String = "SELECT     agCAMPAIGNCUSTS.SYSCAMPAIGNCUSTS, agCAMPAIGNCUSTS.SYSCAMPAIGNID, agCAMPAIGNCUSTS.SYSCUSTID, agCAMPAIGNCUSTS.SYSCUSTTYPEID, "
        sNewCust &= " agCAMPAIGNCUSTS.ADDED, agCAMPAIGNCUSTS.ADDEDDATE, agCAMPAIGNCUSTS.SYSTASKID, CUSTOMERNO"
        sNewCust &= " FROM         agCAMPAIGNCUSTS INNER JOIN"
        sNewCust &= " s3CUSTOMER ON agCAMPAIGNCUSTS.SYSCUSTID = s3CUSTOMER.SYSID"
        ' Only customers of this campaign with no next task (NULL or 0) are picked up.
        sNewCust &= " WHERE SYSCAMPAIGNID = " & campaignID & " AND (SYSTASKID IS NULL OR SYSTASKID = 0)"

        Dim rsCust As New ADODB.Recordset
        rsCust.ActiveConnection = myDad.myConnection

        myCMD.CommandText = "SELECT TASKACTION FROM AGTASKADMIN WHERE SYSTASKADMIN = " & campTaskID
        Dim sTaskAction As String = FixNull(myCMD.ExecuteScalar)

        rsSQL = New ADODB.Recordset
        rsSQL.ActiveConnection = myDad.myConnection

        ' The report is found by the file name of the task's document.
        Dim modellerReport As String = getDocumentName(campTaskID)
        Dim sDocID As Integer = GetID("SYSREPORTS", "AGREPORTS", "SFILENAME = '" & CheckString(modellerReport) & "'", myDad)

        rsCust.Open(sNewCust)

        Dim emailAddress As String = ""                 'Holds the address that the task should use.
        Dim email As String = ""

        If Not rsCust.EOF Then  'if there are customers with no next task

            rsCust.MoveFirst() 'move to the first record so find out the details of the customer.


            While Not rsCust.EOF

                iCustID = rsCust.Fields("SYSCUSTID").Value
                iCustType = GetID("TYPE", "S3CUSTOMER", "SYSID = " & iCustID, myDad) 'get the type of customer for the customer

                Try

                    If bCampStarted Then 'If the campaign has already been started then perform the task.
                        If hasDocument(campTaskID) And sTaskAction = "Send Email" Then  'If the task is sending out an email and the document
                            'exists then perform the task.

                            rsSQL.Open("SELECT * FROM AGREPORTPARAMETERS WHERE SYSREPORTS = " & sDocID)

                            If Not rsSQL.EOF Then
                                Dim count As Integer = 0
                                ' The array starts with one element and ReDim Preserve grows it to
                                ' count + 1 on each row, so the third parameter row goes into
                                ' params(2) of a three-element array.
                                Dim params(count) As Parameter
                                rsSQL.MoveFirst()

                                While Not rsSQL.EOF
                                    ReDim Preserve params(count)
                                    Dim oParam As Parameter = Nothing
                                    Dim fieldName As String = ""
                                    If rsSQL.Fields("SFIELDTABLE").Value.ToString.ToUpper = "S3CUSTOMER" Then
                                        fieldName = "SYSID"
                                        myCMD.CommandText = "SELECT " & rsSQL.Fields("SACTFIELDNAME").Value & _
                                                            " FROM " & rsSQL.Fields("SFIELDTABLE").Value & _
                                                            " WHERE " & fieldName & " = " & iCustID
                                    ElseIf rsSQL.Fields("SFIELDTABLE").Value.ToString.ToUpper = "S3CUSTOMERADDRESSES" Then
                                        ' The address type saved with the campaign decides which
                                        ' default address flag picks the customer's address.
                                        myCMD.CommandText = "SELECT SADDTYPE FROM AGCAMPAIGNS WHERE SYSCAMPAIGNID = " & campaignID
                                        emailAddress = FixNull(myCMD.ExecuteScalar)

                                        Select Case emailAddress

                                            ' A campaign saved while its task had no document has no address type: the
                                            ' screen's own first choice, delivery, is taken.
                                            Case "delivery", ""
                                                fieldName = "defDELIVERY"

                                            Case "headOffice"
                                                fieldName = "defHEADOFFICE"

                                            Case "invoice"
                                                fieldName = "defINVOICE"

                                        End Select

                                        myCMD.CommandText = "SELECT SYSID" & _
                                                        " FROM " & rsSQL.Fields("SFIELDTABLE").Value & _
                                                        " WHERE " & fieldName & " = " & "'TRUE'" & " AND CUSTOMERID = " & iCustID

                                        ' The SYSID of the customer's default address picks the
                                        ' address whose EMAIL is sent to. sNewCust is
                                        ' reused here; rsCust is already open, so the customer
                                        ' loop is not affected.
                                        sNewCust = "SELECT EMAIL FROM S3CUSTOMERADDRESSES WHERE SYSID = " & FixNullInt(myCMD.ExecuteScalar)

                                        myCMD.CommandText = sNewCust

                                        email = FixNull(myCMD.ExecuteScalar)

                                        ' The command is set back to the address field query so
                                        ' the ExecuteScalar that fills sValue returns the field
                                        ' value and not the e-mail.
                                        myCMD.CommandText = "SELECT " & rsSQL.Fields("SACTFIELDNAME").Value & _
                                                        " FROM " & rsSQL.Fields("SFIELDTABLE").Value & _
                                                        " WHERE " & fieldName & " = 'TRUE'" & " AND CUSTOMERID = " & iCustID

                                    Else
                                        myCMD.CommandText = "SELECT " & rsSQL.Fields("SACTFIELDNAME").Value & _
                                                                          " FROM " & rsSQL.Fields("SFIELDTABLE").Value & _
                                                                          " WHERE " & fieldName & " = " & iCustID

                                    End If

                                    oParam.sActField = rsSQL.Fields("SACTFIELDNAME").Value
                                    oParam.sFrField = rsSQL.Fields("sFrField").Value
                                    oParam.sOperation = rsSQL.Fields("SOP").Value
                                    oParam.sTable = rsSQL.Fields("SFIELDTABLE").Value
                                    oParam.sValue = FixNull(myCMD.ExecuteScalar)
                                    params(count) = oParam
                                    'add the parameter to the array and extend the array by 1
                                    count += 1
                                    rsSQL.MoveNext()
                                End While

                                If sTaskAction = "Send Email" And hasDocument(campTaskID) Then

                                    ' email only holds an address if one of the report's
                                    ' parameters comes from S3CUSTOMERADDRESSES; otherwise it is
                                    ' still empty.
                                    SendReportEmail(modellerReport, params, email, "mail@company.example", myDad, True, campaignID, iCustID)

                                End If
                            End If
                            ' The report parameters are closed inside this branch so they can be
                            ' opened again for the next customer.
                            rsSQL.Close()
                        End If

                        ' The next task is assigned after any e-mail, and also when the task sends
                        ' no document.
                        assignCustTasks(custCampTaskID, iCustID) 'Call the procedure that assign the next tasks.
                    End If
                Catch ex As Exception
                    ' A failure for one customer is reported and the loop goes on to the next
                    ' customer.
                    cMsgBoxOK("OK", "There has been an error assigning the customer task, this task will not be assigned. If the task is emailing a document please check the document in the reports module.", "Error", True, True)
                    If rsSQL.State <> ADODB.ObjectStateEnum.adStateClosed Then rsSQL.Close()
                End Try
                rsCust.MoveNext()
            End While

            ' The history list is refreshed once after all customers, and only when there were
            ' any.
            myCampHist.getCampCusts(campaignID) 'refresh the list of task for the campaign

        End If

        rsCust.Close()

    End Sub

#End Region

End Class
