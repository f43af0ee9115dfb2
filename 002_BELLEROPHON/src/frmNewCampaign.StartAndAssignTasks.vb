' Starts a campaign, or adds a customer to one already started, by writing task assignments,
' campaign history and alerts through the shared command myCMD. startCampaign drives the flow. For
' a campaign not yet started, it assigns the campaign-level task through assignTask and marks the
' campaign Started. It then walks each active campaign customer, fills report parameters,
' optionally emails the task's document and calls assignCustTasks. getAssignee resolves staff from
' the task's job role for both assignment methods. Most methods reuse myCMD, so each sets
' CommandText itself and clears Parameters once a placeholder query has run.
Imports System.Data.OleDb
Partial Public Class frmNewCampaign
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' A positive newTaskID replaces the task selected on the form; zero or a negative value falls
    ''' back to the selection.
    ''' </summary>
    Public Sub startCampaign(Optional ByVal newTaskID As Integer = 0)
        Dim cMessage As String = "", custAddType As String = "", taskID As Integer, assignCustID As Integer, campThere As Boolean, outSt As String,
                cText, cNumber, thisDoc As String, thisTaskID As Integer = 0, taskAction As String = "", custList As String = ""
        campThere = campStarted(campaignID)
        outSt = ""
        Dim sqlStr As String = ""
        Dim cust_rst As Integer
        Dim cust_ID As Integer
        Dim hasDetails As Boolean
        Dim rsParams As ADODB.Recordset
        Dim docID As Integer
        Dim rParams() As s3GBCode.Parameter
        Dim i As Integer
        Dim tRtn As s3GBCode.Parameter
        Dim fldName As String
        If newTaskID > 0 Then
            thisTaskID = newTaskID
        Else
            thisTaskID = getSelectedTask(campaignID)
        End If

        ' The "cust" lookup supplies the task assigned to each customer, while thisTaskID drives
        ' the campaign-level assignment, the task action and the document to send.
        assignCustID = getSelectedTask(campaignID, "cust")
        If campThere Then
            ' A started campaign only gets the customer added; no history, emails or status change
            ' happen here.
            addNewCustToCampaign(thisTaskID, assignCustID)
        Else
            ' Starting requires at least one active customer; with none, the message in the Else
            ' branch is shown and nothing is written.
            myCMD.CommandText = "SELECT COUNT(SYSCUSTID) FROM agCAMPAIGNCUSTS WHERE SYSCAMPAIGNID = " & campaignID & " AND bACTIVE = 'TRUE'"
            If s3GBCode.FixNullInt(myCMD.ExecuteScalar) > 0 Then
                ' assignTask returns the new AGTASKASSIGN key, or 0 when its insert failed, and
                ' that value is stored as the campaign's current task.
                taskID = assignTask(thisTaskID)
                sqlStr = "UPDATE AGCAMPAIGNS SET campStatus = 'Started', SYSCURRTASKID = " & taskID & " WHERE SYSCAMPAIGNID = " & campaignID
                ' Two statements go in one batch; the single ? is a positional OleDb placeholder
                ' filled by the parameter added below, so the campaign name needs no quote
                ' escaping. The history row carries task 0.
                sqlStr &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sAction, userID) VALUES (" & s3GBCode.GetNewSeed(myDad) & ", " & campaignID & ", 0, '" & Format(Date.Now, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "', ?," & myDad.UserId & ");"
                myCMD.CommandText = sqlStr
                myCMD.Parameters.Clear()
                myCMD.Parameters.Add("@sAction", OleDbType.VarWChar).Value = "Campaign " & txtCampName.Text & " started."
                ' A failed status update or history insert is swallowed and the per-customer pass
                ' still runs.
                Try
                    myCMD.ExecuteScalar()
                Catch ex As Exception

                End Try
                ' Cleared so the later placeholder-free commands don't carry the @sAction
                ' parameter.
                myCMD.Parameters.Clear()
                myCMD.CommandText = "SELECT TASKACTION FROM AGTASKADMIN WHERE SYSTASKADMIN = " & thisTaskID
                taskAction = s3GBCode.FixNull(myCMD.ExecuteScalar)
                ' One recordset serves every customer: it is opened per customer and closed after
                ' assignCustTasks, or in the Catch if an error left it open.
                rsParams = New ADODB.Recordset
                rsParams.ActiveConnection = myDad.myConnection
                thisDoc = getDocumentName(thisTaskID)
                ' The document's report row is found by file name, with CheckString applied before
                ' the name is embedded in the literal.
                docID = s3GBCode.GetID("SYSREPORTS", "AGREPORTS", "SFILENAME = '" & s3GBCode.CheckString(thisDoc) & "'", myDad)
                sqlStr = "SELECT s3CUSTOMER.CUSTOMERNO, s3CUSTOMER.SYSID, s3CUSTOMER.ACCOUNTNO FROM agCAMPAIGNCUSTS INNER JOIN s3CUSTOMER ON agCAMPAIGNCUSTS.SYSCUSTID = s3CUSTOMER.SYSID WHERE SYSCAMPAIGNID = " & campaignID & " AND bACTIVE = 'TRUE'"
                cust_rst = 0
                cText = ""
                custList = ""
                Dim custr As New ADODB.Recordset
                custr.ActiveConnection = myDad.myConnection
                custr.Open(sqlStr)
                If Not custr.EOF Then
                    custr.MoveFirst()
                    Do While Not custr.EOF
                        Try
                            ' Both are reset per customer, so one customer's email address can't
                            ' carry over to the next.
                            cText = ""
                            cust_rst = 0
                            cust_ID = custr.Fields("SYSID").Value
                            If Not campThere Then
                                ' Each parameter row of the report names a table and column whose
                                ' value for this customer becomes a filter value.
                                rsParams.Open("SELECT * FROM AGREPORTPARAMETERS WHERE SYSREPORTS = " & docID)
                                If rsParams.EOF = False Then
                                    i = 0
                                    ' With i at 0 this creates one slot; each row then grows the
                                    ' array to i+1 elements, so three parameter rows give indexes
                                    ' 0 to 2.
                                    ReDim rParams(i)
                                    rsParams.MoveFirst()
                                    Do Until rsParams.EOF
                                        ReDim Preserve rParams(i)
                                        tRtn = New s3GBCode.Parameter
                                        fldName = ""
                                        ' The table decides the key: customer rows match SYSID =
                                        ' customer ID, while address rows match the
                                        ' default-address flag chosen below plus CUSTOMERID.
                                        If rsParams.Fields("SFIELDTABLE").Value.ToString.ToUpper = "S3CUSTOMER" Then
                                            fldName = "SYSID"
                                            myCMD.CommandText = "SELECT " & QuoteName(rsParams.Fields("SACTFIELDNAME").Value) & " FROM " & QuoteName(rsParams.Fields("SFIELDTABLE").Value) & " WHERE " & fldName & " = " & cust_ID
                                        ElseIf rsParams.Fields("SFIELDTABLE").Value.ToString.ToUpper = "S3CUSTOMERADDRESSES" Then
                                            ' The address type is read again for every
                                            ' address-table parameter row of every customer.
                                            myCMD.CommandText = "SELECT SADDTYPE FROM AGCAMPAIGNS WHERE SYSCAMPAIGNID = " & campaignID
                                            custAddType = s3GBCode.FixNull(myCMD.ExecuteScalar)
                                            Select Case custAddType
                                                ' A campaign saved while its task had no document has no address type: the
                                                ' screen's own first choice, delivery, is taken.
                                                Case "delivery", ""
                                                    fldName = "defDELIVERY"
                                                Case "headOffice"
                                                    fldName = "defHEADOFFICE"
                                                Case "invoice"
                                                    fldName = "defINVOICE"
                                            End Select
                                            myCMD.CommandText = "SELECT SYSID FROM " & QuoteName(rsParams.Fields("SFIELDTABLE").Value) & " WHERE " & fldName & " = 'TRUE' AND CUSTOMERID = " & cust_ID
                                            ' Runs the command built on the previous line: the
                                            ' SYSID of the customer's default address. The address row's
                                            ' EMAIL becomes the recipient for this customer.
                                            sqlStr = "SELECT EMAIL FROM S3CUSTOMERADDRESSES WHERE SYSID = " & s3GBCode.FixNullInt(myCMD.ExecuteScalar)
                                            myCMD.CommandText = sqlStr
                                            ' cText is set only in this branch, so a document
                                            ' whose parameters never use the address table leaves
                                            ' every customer without a recipient.
                                            cText = s3GBCode.FixNull(myCMD.ExecuteScalar)
                                            ' The parameter's value comes from the same default
                                            ' address row that supplied the email.
                                            myCMD.CommandText = "SELECT " & QuoteName(rsParams.Fields("SACTFIELDNAME").Value) & " FROM " & QuoteName(rsParams.Fields("SFIELDTABLE").Value) & " WHERE " & fldName & " = 'TRUE' AND CUSTOMERID = " & cust_ID
                                        Else
                                            myCMD.CommandText = "SELECT " & QuoteName(rsParams.Fields("SACTFIELDNAME").Value) & " FROM " & QuoteName(rsParams.Fields("SFIELDTABLE").Value) & " WHERE " & fldName & " = " & cust_ID
                                        End If
                                        tRtn.sActField = rsParams.Fields("SACTFIELDNAME").Value
                                        tRtn.sFrField = rsParams.Fields("sFrField").Value
                                        tRtn.sOperation = rsParams.Fields("SOP").Value
                                        tRtn.sTable = rsParams.Fields("SFIELDTABLE").Value
                                        ' The value for this row is fetched from whichever command
                                        ' the branch above built.
                                        tRtn.sValue = s3GBCode.FixNull(myCMD.ExecuteScalar)
                                        rParams(i) = tRtn
                                        i = i + 1
                                        rsParams.MoveNext()

                                    Loop

                                    ' And, not AndAlso, so hasDocument is queried even when the
                                    ' action is something other than sending email.
                                    If taskAction = "Send Email" And hasDocument(thisTaskID) Then
                                        If cText = "" Then
                                            ' Names accumulate as "Ann, Bob, " and are reported
                                            ' together after the loop.
                                            custList &= s3GBCode.GetText("Name", "s3Customer", "SYSID=" & cust_ID, myDad) & ", "
                                        End If
                                        Try
                                            If Not cText = "" Then
                                                s3GBCode.SendReportEmail(thisDoc, rParams, cText, "mail@mailer.example", myDad, True, campaignID, cust_ID)
                                                ' The flag is written to the campaign-level
                                                ' assignment row, so each customer's outcome
                                                ' overwrites the previous one's.
                                                sqlStr = "UPDATE AGTASKASSIGN SET SEMAILSENT = 'Yes' WHERE SYSTASKASSIGN = " & taskID
                                                myCMD.CommandText = sqlStr
                                                myCMD.ExecuteScalar()
                                            Else
                                                sqlStr = "UPDATE AGTASKASSIGN SET SEMAILSENT = 'No' WHERE SYSTASKASSIGN = " & taskID
                                                myCMD.CommandText = sqlStr
                                                myCMD.ExecuteScalar()
                                            End If
                                        Catch ex As Exception
                                            ' A send failure is recorded as 'No' and handled here,
                                            ' so it doesn't reach the outer Catch and the customer
                                            ' task is still assigned.
                                            sqlStr = "UPDATE AGTASKASSIGN SET SEMAILSENT = 'No' WHERE SYSTASKASSIGN = " & taskID
                                            myCMD.CommandText = sqlStr
                                            myCMD.ExecuteScalar()
                                        End Try

                                    End If

                                End If
                                ' Runs whether or not an email went out; only an exception earlier
                                ' in this customer's pass skips it.
                                assignCustTasks(assignCustID, cust_ID)
                                rsParams.Close()
                            End If
                        Catch ex As Exception
                            ' Closing only an open recordset avoids a second exception, and leaves
                            ' it closed for the next customer's Open.
                            If rsParams.State <> ADODB.ObjectStateEnum.adStateClosed Then rsParams.Close()
                            s3GBCode.cMsgBoxOK("OK", "There has been an error assigning the customer task, this task will not be assigned. If the task is emailing a document please check the document in the reports module.", "Error", True, True)
                        End Try
                        ' MoveNext sits outside the Try, so a failure for one customer is reported,
                        ' skips only that customer, and the loop still advances.
                        custr.MoveNext()
                    Loop
                End If
                custr.Close()

                If Not custList = "" Then
                    ' Dropping one character removes the trailing space, so "Ann, Bob, " is shown
                    ' as "Ann, Bob,".
                    custList = custList.Substring(0, custList.Length - 1)
                    s3GBCode.cMsgBoxOK("OK", "The following customer(s) don't have an email address set up and so have not been sent an email. " & custList, "Email Address Needed", True, True)
                End If
            Else
                s3GBCode.cMsgBoxOK("OK", "There are no customers assigned to this campaign yet.", "No Customers", True, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Quotes a table or column name taken from AGREPORTPARAMETERS using the quote characters the
    ''' OleDb provider reports for myCMD's connection.
    ''' </summary>
    Private Function QuoteName(ByVal name As Object) As String
        Using cb As New OleDbCommandBuilder()
            Return cb.QuoteIdentifier(name.ToString(), myCMD.Connection)
        End Using
    End Function
    Public Function getDocumentName(ByRef taskID As Integer) As String
        ' The task's document name serves both as the report file name for the AGREPORTS lookup
        ' and as the document passed to SendReportEmail.
        myCMD.CommandText = "SELECT DOCUMENTNAME FROM AGTASKADMIN WHERE SYSTASKADMIN = " & taskID
        Return s3GBCode.FixNull(myCMD.ExecuteScalar)
    End Function
    Public Function assignTask(ByVal taskID As Integer) As Integer
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim staffTo As String, dateToComp, fromDate As Date
        Dim assignee, newid, escaID, iReportID As Integer
        Dim sqlStr As String
        Dim thisDoc As String
        Dim taskName = s3GBCode.GetText("sTASKNAME", "AGTASKADMIN", "SYSTASKADMIN = " & taskID, myDad)
        ' A time constraint of 3 at 10:15 gives a due time three days later at 10:15. Zero instead
        ' means end of today, 23:59, built as a string and converted to a Date.
        Dim numberOfDays As Integer = s3GBCode.GetID("iTimeConstraint", "agTaskAdmin", "sysTaskAdmin = " & taskID, myDad)
        dateToComp = Date.Now.AddDays(numberOfDays)
        If numberOfDays = 0 Then
            dateToComp = Date.Now.Date & " 23:59"
        End If
        ' This seed is both the assignment's key and the return value; the history row takes its
        ' own seed.
        newid = s3GBCode.GetNewSeed(myDad)
        assignee = getAssignee(taskID, "assignee")

        escaID = getAssignee(taskID, "escalation")
        ' Forename and surname are read separately only to word the history entry.
        staffTo = s3GBCode.GetText("ForeName", "S3STAFF", "SYSID = " & assignee, myDad)
        staffTo = staffTo & " " & s3GBCode.GetText("Surname", "S3STAFF", "SYSID = " & assignee, myDad)
        ' icustID 0 marks this as the campaign-level assignment rather than a customer's.
        sqlStr = "insert into agtaskassign(systaskassign, systaskadmin, iparenttask, icustID, ICAMPAIGNID, sysstaffid, iescalationid, sstatus, assignDate, completiondate) "
        sqlStr &= " values (" & newid & ", " & taskID & ", " & 0 & ", " & 0 & ", " & campaignID & ", " & assignee & ", " & escaID & ",'Open','" & Format(Date.Now, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "','" & Format(dateToComp, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "');"
        ' CheckString is applied to the task and staff names because they are embedded inside a
        ' quoted literal.
        sqlStr &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sAction, userID) VALUES (" & s3GBCode.GetNewSeed(myDad) & ", " & campaignID & ", " & newid & " , '" & Format(Date.Now, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "', 'Task " & s3GBCode.CheckString(taskName) & " assigned to " & s3GBCode.CheckString(staffTo) & ".'," & myDad.UserId & ");"
        myCMD.CommandText = sqlStr
        Try
            myCMD.ExecuteScalar()
            ' The alert's due date is the campaign end date plus the constraint, not the
            ' dateToComp stored on the row.
            createAlert(newid, assignee, Date.Now, dtCampEnd.DateTime.AddDays(numberOfDays), "Open", True, taskName, 0, 0, 0, 0)
            Return newid

        Catch ex As Exception
        End Try
    End Function
    Sub assignCustTasks(ByVal taskID As Integer, ByVal custID As Integer)
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim dateToComp As Date
        Dim assignee, newid, escaID As Integer
        Dim sqlStr As String
        ' One seed keys the assignment row, its alert and the link written back to the campaign
        ' customer.
        Dim newCASeed As Integer = s3GBCode.GetNewSeed(myDad)
        Dim numberOfDays As Integer = s3GBCode.GetID("iTimeConstraint", "agTaskAdmin", "sysTaskAdmin = " & taskID, myDad)
        dateToComp = Date.Now.AddDays(numberOfDays)
        If numberOfDays = 0 Then
            dateToComp = Date.Now.Date & " 23:59"
        End If
        assignee = getAssignee(taskID, "assignee")
        escaID = getAssignee(taskID, "escalation")
        sqlStr = "insert into agtaskassign(systaskassign, systaskadmin, iparenttask, icustID, icampaignid, sysstaffid, iescalationid, sstatus, assignDate, completiondate) "
        sqlStr &= " values (" & newCASeed & ", " & taskID & ", " & 0 & ", " & custID & ", " & campaignID & ", " & assignee & ", " & escaID & ",'Open','" & Format(Date.Now, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "','" & Format(dateToComp, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "');"
        myCMD.CommandText = sqlStr
        Try
            myCMD.ExecuteScalar()
            createAlert(newCASeed, assignee, Date.Now, dateToComp, "Open", False, s3GBCode.GetText("STASKNAME", "AGTASKADMIN", "SYSTASKADMIN = " & taskID, myDad), 0, 0, 0, 0)

            ' Sits in the same Try after the insert, so the customer is linked to the assignment
            ' only when the insert and alert succeeded.
            sqlStr = " UPDATE AGCAMPAIGNCUSTS SET SYSTASKID = " & newCASeed & " WHERE SYSCUSTID = " & custID & " AND SYSCAMPAIGNID = " & campaignID & ";"
            myCMD.CommandText = sqlStr
            myCMD.ExecuteScalar()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Follows the task's role to the default staff table; staffType picks the assigned or
    ''' escalation staff column. ExecuteScalar takes the first row's value, and an exception yields
    ''' 0.
    ''' </summary>
    Function getAssignee(ByVal taskID As Integer, ByRef staffType As String) As Integer
        Dim sqlstr As String = ""
        Dim selStr As String = ""
        Select Case staffType
            Case "assignee"
                selStr = "agCUSTSTAFFDEFAULT.staffID"
            Case "escalation"
                selStr = "agCUSTSTAFFDEFAULT.escStaffID"
        End Select

        sqlstr = "SELECT " & selStr
        sqlstr &= " FROM         agTASKADMIN INNER JOIN"
        sqlstr &= " agJOBROLES ON agTASKADMIN.iRoleID = agJOBROLES.sysJobRoles INNER JOIN"
        sqlstr &= " agCUSTSTAFFDEFAULT ON agJOBROLES.sysJobRoles = agCUSTSTAFFDEFAULT.iRoleID"
        sqlstr &= " WHERE     (agTASKADMIN.SYSTASKADMIN = " & taskID & ")"
        myCMD.CommandText = sqlstr
        Try
            Return s3GBCode.FixNullInt(myCMD.ExecuteScalar)

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' AddDays throws when the result leaves the Date range; the message is shown and the default
    ''' Date is returned.
    ''' </summary>
    Private Function CalcDaysToComp(ByVal dateSelected As Date, ByVal numberOfDays As Integer) As Date
        Try
            Return dateSelected.AddDays(numberOfDays)
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Calculating Days to Complete.", "Error", False, False)
        End Try
    End Function

    Public Function checkCampaignName(ByRef cName As String) As Boolean
        ' Counts campaigns sharing the name on the form; the positional ? is filled by the
        ' parameter below.
        myCMD.CommandText = "SELECT COUNT(sCAMPAIGNNAME) FROM AGCAMPAIGNS WHERE sCAMPAIGNNAME = ?"
        myCMD.Parameters.Clear()
        myCMD.Parameters.Add("@sCampaignName", OleDbType.VarWChar).Value = txtCampName.Text
        Dim nameCount As Object
        Try
            nameCount = myCMD.ExecuteScalar
        Finally
            ' Cleared in Finally so later commands on myCMD start without this parameter, even
            ' when the query fails.
            myCMD.Parameters.Clear()
        End Try
        ' Any existing campaign with the same name gives True; nameCount is compared late-bound
        ' because it is typed Object.
        If nameCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
