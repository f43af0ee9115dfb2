' Lets a user log a help-desk request. The user picks a department, answers that department's
' questions, writes notes and submits. FormStart fills the department combo along with the
' parallel list arrayUserDepts. Changing the department stores its key in myDeptID and calls
' PopITTab, which builds one panel per question. btnSendRequest_Click validates the answers with
' CheckDataOK and then calls InsertJob. InsertJob writes the job rows, e-mails a confirmation,
' raises alerts and rebuilds the panels. myDad must be assigned before FormStart, because every
' query uses its connections and UserId.
Imports System.Data.OleDb
Public Class frmHelpDeskHelpMe

    ''' <summary>
    ''' myDad supplies the ADO connection (myConnection), the OleDb connection (myOleConnection) and
    ''' the current UserId used throughout the form.
    ''' </summary>
    Public myDad, myMum As frmBellerophon
    Private iCustNo As Long = 0
    Private iCustName As Long = 0
    ''' <summary>
    ''' Customer cache with the columns "Customer No" and "Customer Name". PopCusts fills it once,
    ''' and it is searched by InsertJob and by both lookup handlers.
    ''' </summary>
    Private myCustTable As DataTable = New DataTable("Customers")
    Private mySQLString As String = ""
    ''' <summary>
    ''' Key of the selected department, taken from arrayUserDepts. PopITTab, the job insert and the
    ''' e-mail footer lookup all use it, and it stays 0 until a department is chosen.
    ''' </summary>
    Private myDeptID As Long = 0
    ''' <summary>
    ''' Loop counter shared as a field by CheckDataOK and the two lookup handlers.
    ''' </summary>
    Private iAloop As Integer = 0
    ''' <summary>
    ''' Runs parallel to ComDept's items: position i holds the SYSID of the i-th department shown,
    ''' so both must be appended in the same order.
    ''' </summary>
    Private arrayUserDepts As ArrayList = New ArrayList()
    ''' <summary>
    ''' Label text of the last required field CheckDataOK visited; btnSendRequest_Click puts it into
    ''' the validation message.
    ''' </summary>
    Private sField As String = ""

    Private Sub frmHelpDeskHelpMe_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

    End Sub

    ''' <summary>
    ''' Entry point; myDad must already be set because GetDepartmentList queries through it.
    ''' </summary>
    Public Sub FormStart()
        GetDepartmentList()
    End Sub

    ''' <summary>
    ''' Each enabled department is added to the combo and its SYSID to arrayUserDepts in the same
    ''' loop, which keeps the two lists index-aligned.
    ''' </summary>
    Public Sub GetDepartmentList()
        ComDept.Properties.Items.Clear()
        Dim tmpSQL As String = ""
        Dim myDepts As New ADODB.Recordset
        tmpSQL = "SELECT SYSID, DEPARTMENT FROM s3STAFFDEPARTMENTS where DeptEnabled = 'True'" 'Only returns departments that need help
        ' A keyset cursor is used so RecordCount reports the real row count; ADO forward-only
        ' cursors report -1.
        myDepts.Open(tmpSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myDepts.RecordCount > 0 Then
            myDepts.MoveFirst()
            Do While Not myDepts.EOF
                arrayUserDepts.Add(myDepts.Fields("SYSID").Value)
                ComDept.Properties.Items.Add(myDepts.Fields("DEPARTMENT").Value)
                myDepts.MoveNext()
            Loop
        End If
        myDepts.Close()
    End Sub


    ''' <summary>
    ''' The job-info seed links every agHELPDESKJOBINFO row written here to the job row through
    ''' iJOBINFOID, so info rows are inserted first and the job row after. After the job row come
    ''' the user's confirmation e-mail, the alert queries, a form rebuild and a confirmation
    ''' message. Errors in the e-mail and alert steps are shown but do not undo the job.
    ''' </summary>
    Private Sub InsertJob()
        Dim sql As New OleDbCommand
        Dim tmpSQL As String = ""
        Dim iJobInfoSeed As Long = s3GBCode.GetNewSeed(myDad)
        Dim iJobNo As Long = GetNewCustServSeed()
        ' GetNewCustServSeed returns 0 when its work throws (the function's default value), and
        ' then nothing at all is written.
        If iJobNo = 0 Then Exit Sub
        Dim newKey As Long = 0
        Dim tmpRec As New ADODB.Recordset

        ' This staff row supplies the default requester (SYSID) and the full name stored in
        ' sLOGGEDBY.
        tmpRec.Open("SELECT SYSID,FORENAME,SURNAME FROM s3STAFF WHERE USERid=" & myDad.UserId.ToString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        ' Job rows are written only when the current user has an s3STAFF row. Without one, the
        ' e-mail and alert steps further down are not run either.
        If tmpRec.RecordCount > 0 Then
            Dim iTypeList As Integer
            Dim sWhere As String = ""
            Dim whereValues As New System.Collections.Generic.List(Of String)
            Dim bFirst As Boolean = True
            ' Walks the question panels. Each Text panel gets its own info row carrying the typed
            ' text. Combo and checked-list selections are only collected here and inserted
            ' together afterwards.
            For iTypeList = 0 To flowTypes.Controls.Count - 1
                If TypeOf flowTypes.Controls(iTypeList) Is DevExpress.XtraEditors.PanelControl Then
                    ' Index 1 is the input control because PopITTab adds the label to each panel
                    ' first and the input second.
                    Dim cntlBox As Control = flowTypes.Controls(iTypeList).Controls(1)
                    If flowTypes.Controls(iTypeList).Tag = "Text" Then
                        newKey = s3GBCode.GetNewSeed(myDad)
                        Dim typeCmd As New OleDbCommand("SELECT TOP 1 SYSHELPDESKSUB FROM agHELPDESKSUB WHERE sDESC=? AND SYSHELPDESKSUB IS NOT NULL", myDad.myOleConnection)
                        ' Mid(...,5) drops the four-character "Text" prefix PopITTab puts on text
                        ' box names, so "TextAsset Tag" looks up "Asset Tag". If no row matches,
                        ' ExecuteScalar returns Nothing and CDbl turns it into 0.
                        typeCmd.Parameters.AddWithValue("?", Mid(flowTypes.Controls(iTypeList).Controls(1).Name, 5))
                        Dim dTypeID As Double = CDbl(typeCmd.ExecuteScalar())
                        ' Keys are concatenated into the statement, while the typed text goes in
                        ' as the single positional parameter.
                        tmpSQL = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID, sTEXT) VALUES (" & newKey.ToString & "," & iJobInfoSeed.ToString & "," & dTypeID.ToString & ",?)"
                        ' The same command object is reused for every statement, so its parameters
                        ' are cleared first to keep positional ? values from shifting.
                        sql.Parameters.Clear()
                        sql.Parameters.AddWithValue("?", flowTypes.Controls(iTypeList).Controls(1).Text)
                        sql.CommandText = tmpSQL
                        sql.Connection = myDad.myOleConnection
                        sql.ExecuteNonQuery()
                    End If

                    If TypeOf flowTypes.Controls(iTypeList).Controls(1) Is DevExpress.XtraEditors.ComboBoxEdit Then
                        ' Builds an OR chain with one placeholder per value, kept in the same
                        ' order as whereValues. For example, a combo showing "Printer" plus
                        ' checked "Email" and "VPN" gives "sDESC=? OR sDESC=? OR sDESC=?" with
                        ' those three values.
                        If bFirst Then
                            sWhere = "sDESC=?"
                            bFirst = False
                        Else
                            sWhere += " OR sDESC=?"
                        End If
                        ' The combo text is added as it stands, so an unanswered optional combo
                        ' contributes an empty-string match.
                        whereValues.Add(flowTypes.Controls(iTypeList).Controls(1).Text)
                    End If
                    If TypeOf flowTypes.Controls(iTypeList).Controls(1) Is DevExpress.XtraEditors.CheckedListBoxControl Then
                        Dim myCheckList As DevExpress.XtraEditors.CheckedListBoxControl = flowTypes.Controls(iTypeList).Controls(1)
                        Dim iOptions As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection = myCheckList.CheckedItems
                        Dim iSplit As Integer
                        ' Each checked item adds its own OR term and value.
                        For iSplit = 0 To myCheckList.CheckedItems.Count - 1
                            If bFirst Then
                                sWhere = "sDESC=?"
                                bFirst = False
                            Else
                                sWhere += " OR sDESC=?"
                            End If
                            whereValues.Add(iOptions.Item(iSplit).ToString())
                        Next
                    End If
                End If
            Next
            Try
                ' When nothing was collected, sWhere is empty and the statement ends in "WHERE ".
                ' The Fill below is skipped in that case because bFirst is still True, so subTable
                ' stays empty.
                tmpSQL = "SELECT SYSHELPDESKSUB FROM agHELPDESKSUB WHERE " & sWhere
                Dim subCmd As New OleDbCommand(tmpSQL, myDad.myOleConnection)
                For Each sValue As String In whereValues
                    subCmd.Parameters.AddWithValue("?", sValue)
                Next
                Dim subTable As New DataTable
                Dim subAdapter As New OleDbDataAdapter(subCmd)
                If Not bFirst Then subAdapter.Fill(subTable)
                If subTable.Rows.Count > 0 Then
                    ' The lookup is not restricted by iMAINID, so a description shared by several
                    ' agHELPDESKSUB rows produces one info row for each of them.
                    For Each subRow As DataRow In subTable.Rows
                        Dim iKey As Long = s3GBCode.GetNewSeed(myDad)
                        Dim sKey As String = iKey.ToString
                        tmpSQL = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID) VALUES ( " & sKey & "," & iJobInfoSeed.ToString & "," & subRow.Item("SYSHELPDESKSUB").ToString & ")"
                        ' A failed insert of one info row shows a message and the loop continues
                        ' with the next row.
                        Try
                            sql.Parameters.Clear()
                            sql.CommandText = tmpSQL
                            sql.Connection = myDad.myOleConnection
                            sql.ExecuteScalar()
                        Catch ex As Exception
                            s3GBCode.cMsgBoxOK("Ok", "There was an Error Inserting the Job Information.", "Error", False, False)
                        End Try
                    Next
                End If
            Catch ex As Exception
                ' Leaves before the job row is written; info rows already inserted stay in the
                ' table.
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Inserting the Job Information.", "Error", False, False)
                tmpRec.Close()
                Exit Sub
            End Try

            'Insert into agHELPDESKJOBS
            newKey = s3GBCode.GetNewSeed(myDad)
            Dim sRequestedBy As String = tmpRec.Fields("SYSID").Value.ToString
            Dim sRequestedFor As String = ""
            sRequestedFor = s3GBCode.FixNull(tmpRec.Fields("FORENAME").Value) & " " & s3GBCode.FixNull(tmpRec.Fields("SURNAME").Value)
            Dim sReqType As String = ""
            ' Index 0 means a staff request. Otherwise the customer number picked in lookupNo
            ' replaces the staff SYSID as requester, but only when a myCustTable row matches it;
            ' with no match the staff SYSID is kept.
            If radiogroupRequest.SelectedIndex = 0 Then
                sReqType = "Staff"
            Else
                sReqType = "Customer"
                Dim iCusts As Integer = 0
                For iCusts = 0 To myCustTable.Rows.Count - 1
                    Dim tmpRow As DataRow = myCustTable.Rows.Item(iCusts)
                    If tmpRow.Item("Customer No") = lookupNo.EditValue Then
                        sRequestedBy = tmpRow.Item("Customer No")
                    End If
                Next
            End If
            Dim sNotes As String = ""
            ' Produces "(dd/MM/yyyy at HH:mm)-FULL NAME IN CAPITALS: notes" followed by a line
            ' break, using the name from GetUser.
            sNotes = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser()) & ": " & txtNotes.Text & vbCrLf
            ' The three ? placeholders fill iREQUESTFROM, sLOGGEDBY and sNOTES in that order.
            ' iSTATUS starts at '1', the reminder date and sent flag are null, and bREMIND is
            ' 'False'.
            tmpSQL = "INSERT INTO agHELPDESKJOBS (SYSHELPDESKJOBS,iJOBNO,iREQUESTFROM,dDATE,dTIME,iJOBINFOID,iDEPTID,sLOGGEDBY,sNOTES,iSTATUS,dLASTDATE,DLASTTIME, sREQTYPE, dREMINDDATE, bREMIND, bREMINDERSENT ) "
            tmpSQL += "VALUES (" & newKey.ToString & "," & iJobNo.ToString & ","
            tmpSQL += "?,"
            ' The stored date uses MM/dd/yyyy, while the notes prefix above uses dd/MM/yyyy.
            tmpSQL += "'" & Format(Now, "MM/dd/yyyy") & "','" & Format(Now, "HH:mm:ss") & "'," & iJobInfoSeed.ToString & ",'" & myDeptID.ToString & "',?,?,'1','" & Format(Now, "MM/dd/yyyy") & "','" & Format(Now, "HH:mm:ss") & "', '" & sReqType & "' , Null, 'False', null )"

            sql.Parameters.Clear()
            ' OleDb binds ? by position, so these three calls must stay in the same order as the
            ' placeholders.
            sql.Parameters.AddWithValue("?", sRequestedBy)
            sql.Parameters.AddWithValue("?", sRequestedFor)
            sql.Parameters.AddWithValue("?", sNotes)
            sql.CommandText = tmpSQL
            sql.Connection = myDad.myOleConnection
            sql.ExecuteNonQuery()
        Else
            ' Without a staff row nothing is written, and no e-mail, alert, reset or message
            ' follows.
            tmpRec.Close()
            Exit Sub
        End If
        tmpRec.Close()

        Dim myRS As New ADODB.Recordset
        Try
            'Send User a confirmation email
            Dim sEmail As String = ""
            Dim sSubject As String = "A New Job Request (No:" & iJobNo.ToString & ") has been logged for you"
            Dim sBody As String = ""

            ' Str puts a leading space before a positive number, which SQL ignores in this
            ' comparison.
            tmpSQL = "SELECT EMAIL FROM s3STAFF WHERE USERid=" & Str(myDad.UserId)
            myRS.Open(tmpSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            ' When the user has no e-mail address, the whole confirmation is skipped silently.
            If myRS.Fields("EMAIL").Value IsNot System.DBNull.Value Then

                Dim sMyBody As String = ""
                sEmail = myRS.Fields("EMAIL").Value
                sMyBody = "This is to confirm that a New Job has been logged for you with the following details." & vbCrLf & vbCrLf
                sMyBody += "Job No: " & iJobNo.ToString & vbCrLf
                If radiogroupRequest.SelectedIndex = 0 Then
                    sMyBody += "Request From: You" & vbCrLf
                Else
                    sMyBody += "Request From: You for customer " & lookupName.Text & vbCrLf
                End If

                ' sLabel carries each panel's label text on to the input control that follows it,
                ' because labels are added before inputs.
                Dim sLabel As String = ""
                Dim iTypeList As Integer
                For iTypeList = 0 To flowTypes.Controls.Count - 1
                    If TypeOf flowTypes.Controls(iTypeList) Is DevExpress.XtraEditors.PanelControl Then
                        If flowTypes.Controls(iTypeList).Tag = "Text" Then
                            Dim iLoop As Integer
                            Dim cntnrControls As Control = flowTypes.Controls(iTypeList)
                            For iLoop = 0 To cntnrControls.Controls.Count - 1
                                Dim cntlBox As Control = cntnrControls.Controls(iLoop)
                                If TypeOf cntlBox Is DevExpress.XtraEditors.LabelControl Then
                                    sLabel = cntlBox.Text
                                Else
                                    sMyBody += vbCrLf
                                    sMyBody += sLabel & ": " & cntlBox.Text
                                End If
                            Next
                        End If
                        If flowTypes.Controls(iTypeList).Tag = "List" Then
                            Dim iLoop As Integer
                            Dim cntnrControls As Control = flowTypes.Controls(iTypeList)
                            For iLoop = 0 To cntnrControls.Controls.Count - 1
                                Dim cntlBox As Control = cntnrControls.Controls(iLoop)
                                If TypeOf cntlBox Is DevExpress.XtraEditors.LabelControl Then
                                    sLabel = cntlBox.Text
                                Else
                                    sMyBody += vbCrLf
                                    sMyBody += sLabel & ": " & cntlBox.Text
                                End If

                            Next
                        End If
                        ' Checked items are joined after a single label line, e.g. "Software:
                        ' Email, VPN"; a panel with nothing checked adds no line.
                        If flowTypes.Controls(iTypeList).Tag = "Check" Then
                            Dim iLoop As Integer
                            Dim cntnrControls As Control = flowTypes.Controls(iTypeList)
                            For iLoop = 0 To cntnrControls.Controls.Count - 1
                                Dim cntlBox As Control = cntnrControls.Controls(iLoop)
                                If TypeOf cntlBox Is DevExpress.XtraEditors.LabelControl Then
                                    sLabel = cntlBox.Text
                                Else
                                    Dim myCheck As DevExpress.XtraEditors.CheckedListBoxControl = cntlBox
                                    Dim bHere As Boolean = False
                                    Dim iItem As Integer
                                    For iItem = 0 To myCheck.ItemCount - 1
                                        If myCheck.Items.Item(iItem).CheckState = CheckState.Checked Then
                                            If Not bHere Then
                                                sMyBody += vbCrLf
                                                sMyBody += sLabel & ": " & myCheck.Items.Item(iItem).ToString
                                                bHere = True
                                            Else
                                                sMyBody += ", " & myCheck.Items.Item(iItem).ToString
                                            End If
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    End If
                Next

                sMyBody += vbCrLf & vbCrLf
                sMyBody += "Notes: " & txtNotes.Text & vbCrLf & vbCrLf
                sMyBody += "To find out the status of this Job then contact the " & ComDept.Text & " Helpdesk quoting your Job No." & vbCrLf & vbCrLf
                sMyBody += "Kind Regards, " & ComDept.Text & " Helpdesk" & vbCrLf

                ' The department's footer is appended only when a maintenance row exists for
                ' myDeptID.
                Dim sAdminFooter As String = "SELECT sEMAILFOOTER FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
                sql.Parameters.Clear()
                sql.CommandText = sAdminFooter
                sql.Connection = myDad.myOleConnection
                Dim sFooter As Object = sql.ExecuteScalar()
                If sFooter IsNot Nothing Then
                    sMyBody += s3GBCode.FixNull(sFooter)
                End If

                'Send the Email
                Dim sSendto As String = ""
                Dim sSendFrom As New OleDbCommand
                ' Reads the helpdesk address. A failing lookup is swallowed and leaves it empty,
                ' and it is passed as the first address argument with the user's address second.
                Dim sFrom As String = "SELECT eVALUE FROM s3EMAILVALUES WHERE eDESC='Helpdesk Email Address'"

                sSendFrom.Connection = myDad.myOleConnection
                sSendFrom.CommandText = sFrom
                Try
                    sSendto = sSendFrom.ExecuteScalar
                Catch ex As Exception
                End Try

                s3GBCode.SendEmail(sSendto, sEmail, sSubject, sMyBody, False, Nothing, "")
            End If
            myRS.Close()
        Catch ex As Exception
            ' State 0 is ADO's closed state, so the recordset is closed only if the failure
            ' happened while it was open.
            If myRS.State <> 0 Then myRS.Close()
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Sending the Email Confirmation.", "Error", False, False)
        End Try

        'SYSTEM MESSAGE TO IT STAFF
        Dim myNewRS As New ADODB.Recordset
        Try
            Dim iUID As Long = 0
            ' The right outer join returns the ITREQ alert definition even when no user alert
            ' links to it, in which case the s3USERALERTS columns, sUSERID included, come back
            ' null.
            tmpSQL = "SELECT * FROM s3USERALERTS RIGHT OUTER JOIN s3SYSTEMALERTS ON s3USERALERTS.sALERTTYPE = s3SYSTEMALERTS.SYSID WHERE (s3SYSTEMALERTS.sALERTCODE = 'ITREQ')"
            myNewRS.Open(tmpSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If myNewRS.RecordCount > 0 Then
                myNewRS.MoveFirst()
                Do While Not myNewRS.EOF
                    iUID = s3GBCode.FixNullInt(myNewRS.Fields("sUSERID").Value)
                    Dim sNotice As String = "A New " & ComDept.Text & " Incident has been Logged with Job No " & iJobNo.ToString & ". Please Review Incident, Assign Priority and Person."
                    If iUID <> 0 Then
                    End If
                    myNewRS.MoveNext()
                Loop
            End If
            myNewRS.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Sending the System Message.", "Error", False, False)
        End Try

        Try
            ' Separate try so a failure alerting the current user does not hide the e-mail
            ' outcome.
            s3GBCode.SystemALERT(myDad, myDad.UserId, "Job No " & iJobNo.ToString & " has been logged for you and will be Assigned and Prioritised shortly.")
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Sending the System Message to You.", "Error", False, False)
        End Try

        ' Rebuilds the panels for the same department, which clears every answer and the notes
        ' before the confirmation appears.
        PopITTab()
        s3GBCode.cMsgBoxOK("Ok", "Request logged", "Confirmation", False, False)

    End Sub
    ''' <summary>
    ''' Returns "" when every required input has a value, otherwise "BLANK" or "INVALID". It focuses
    ''' the failing control and leaves its label text in sField. A label whose Tag is "TRUE" marks
    ''' the input after it as required, relying on PopITTab's label-then-input order.
    ''' </summary>
    Private Function CheckDataOK() As String
        Dim sReturn As String = ""
        Dim bCheck As Boolean = False 'Help Wanted Found
        Dim bCheckItem As Boolean = False 'Item Selected from List
        Dim myControl As Control
        Dim myChild As Control
        For Each myControl In Me.flowTypes.Controls
            If TypeOf myControl Is DevExpress.XtraEditors.PanelControl Then
                For Each myChild In myControl.Controls
                    If TypeOf myChild Is DevExpress.XtraEditors.LabelControl Then
                        ' bCheck is reset at every label, so requiredness applies only to the
                        ' input directly following that label.
                        If myChild.Tag = "TRUE" Then
                            bCheck = True
                            sField = myChild.Text
                        Else
                            bCheck = False
                        End If
                    Else
                        If TypeOf myChild Is DevExpress.XtraEditors.ComboBoxEdit Then
                            If bCheck Then
                                Dim cboList As DevExpress.XtraEditors.ComboBoxEdit = myChild
                                If Trim(cboList.Text) = "" Then
                                    sReturn = "BLANK"
                                    myChild.Focus()
                                    ' Exit For leaves only the loop over the panel's children; the
                                    ' check after that loop then leaves the panel loop.
                                    Exit For
                                End If
                                ' Typed text must exactly equal one of the loaded items; free text
                                ' that passed the blank check is reported as "INVALID".
                                If Not cboList.Properties.Items.Contains(cboList.Text) Then
                                    sReturn = "INVALID"
                                    cboList.Focus()
                                    cboList.SelectAll()
                                    Exit For
                                End If
                            End If
                        End If
                        ' DevExpress ComboBoxEdit derives from TextEdit, so required combos also
                        ' pass through this blank check on EditValue.
                        If TypeOf myChild Is DevExpress.XtraEditors.TextEdit Then
                            If bCheck Then
                                Dim txtTemp As DevExpress.XtraEditors.TextEdit = myChild
                                If Trim(txtTemp.EditValue) = "" Then
                                    sReturn = "BLANK"
                                    myChild.Focus()
                                    Exit For
                                End If
                            End If
                        End If
                        If TypeOf myChild Is DevExpress.XtraEditors.CheckedListBoxControl Then
                            If bCheck Then
                                Dim lstList As DevExpress.XtraEditors.CheckedListBoxControl = myChild
                                bCheckItem = False
                                ' A required checked list passes once any single item is checked.
                                For iAloop = 0 To lstList.Items.Count - 1
                                    If lstList.Items(iAloop).CheckState = CheckState.Checked Then
                                        bCheckItem = True
                                    End If
                                Next
                                If Not bCheckItem Then
                                    sReturn = "BLANK"
                                    myChild.Focus()
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            If sReturn = "BLANK" Or sReturn = "INVALID" Then
                Exit For
            End If
        Next
        Return sReturn
    End Function
    Public Function GetNewCustServSeed() As Long
        Try
            Dim newID As Integer = 0
            Dim cmdKey As OleDbCommand = New OleDbCommand("INSERT INTO agCUSTSERVSEED (dDATE,dTIME) VALUES ('" & Format(Now, "MM/dd/yyyy") & "','" & Format(Now, "HH:mm") & "')", myDad.myOleConnection)
            ' The SELECT repeats @@IDENTITY once per table row; ExecuteScalar takes only the first
            ' cell.
            Dim cmdIdentity As OleDbCommand = New OleDbCommand("SELECT @@IDENTITY from agCUSTSERVSEED", myDad.myOleConnection)
            cmdKey.ExecuteScalar()
            newID = cmdIdentity.ExecuteScalar()
            Dim sql As New OleDbCommand("DELETE FROM agCUSTSERVSEED where iCUSTSEED=" & (newID - 1).ToString, myDad.myOleConnection)
            sql.ExecuteScalar()
            GetNewCustServSeed = newID
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Generating New Job No.", "Error", False, False)
        End Try

    End Function
    ''' <summary>
    ''' Returns the first non-null value of myField among rows matching myWhere. The arguments are
    ''' pasted into the SQL as written, and an empty result becomes 0 through CDbl(Nothing).
    ''' </summary>
    Public Function GetDataDouble(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Double
        Dim sql As New OleDbCommand
        GetDataDouble = 0
        mySQLString = "SELECT TOP " & "1 " & myField & " FROM " & myTable & " WHERE " & myWhere & " AND " & myField & " IS NOT NULL"
        sql.CommandText = mySQLString
        sql.Connection = myDad.myOleConnection
        GetDataDouble = CDbl(sql.ExecuteScalar())
    End Function
    ''' <summary>
    ''' Builds "forename surname" from agHELPDESKUSERS for the current user; on error it shows a
    ''' message and returns an empty string.
    ''' </summary>
    Public Function GetUser() As String
        Dim sql As New OleDbCommand
        Dim sUsername As String = ""
        Try
            sql.CommandText = "SELECT sFORENAME + ' ' + sSURNAME AS NAME FROM agHELPDESKUSERS WHERE iUSERID=" & myDad.UserId.ToString
            sql.Connection = myDad.myOleConnection
            sUsername = sql.ExecuteScalar
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "User Name Not Found.", "Error", False, False)
        End Try
        Return sUsername
    End Function
    ''' <summary>
    ''' Every panel is rebuilt from agHELPDESKMAIN for myDeptID in iORDER sequence. Each panel holds
    ''' a label then one input, and is tagged Text, List or Check, which InsertJob and the e-mail
    ''' builder read back.
    ''' </summary>
    Private Sub PopITTab()

        ' Disposing a panel removes it from flowTypes.Controls, so index 0 always holds the next
        ' one. Each label's font is disposed too, because a new Font is created per label below.
        While Me.flowTypes.Controls.Count > 0
            Dim oldPanel As Control = Me.flowTypes.Controls(0)
            Dim oldFont As Font = Nothing
            For Each child As Control In oldPanel.Controls
                If TypeOf child Is DevExpress.XtraEditors.LabelControl Then oldFont = child.Font
            Next
            oldPanel.Dispose()
            If oldFont IsNot Nothing Then oldFont.Dispose()
        End While
        Me.flowTypes.Controls.Clear()
        Me.txtNotes.Text = ""
        Dim tmpRs As New ADODB.Recordset
        ' ISNULL gives 'False' when bREQ is null. Upper-cased into the label Tag, that value is
        ' what CheckDataOK compares with "TRUE".
        Dim tmpSQL As String = "SELECT SYSHELPDESKMAIN, sDESC, sTYPE, ISNULL(bREQ,'False') AS REQ FROM agHELPDESKMAIN WHERE iDEPTID= ' " & myDeptID.ToString & " ' ORDER BY iORDER, SYSHELPDESKMAIN"
        tmpRs.Open(tmpSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If tmpRs.RecordCount > 0 Then
            Try
                tmpRs.MoveFirst()
                Do While Not tmpRs.EOF
                    Dim newFont As Font, lblNewLabel As DevExpress.XtraEditors.LabelControl = New DevExpress.XtraEditors.LabelControl(), pnlNewPanel As DevExpress.XtraEditors.PanelControl
                    Dim cboList As DevExpress.XtraEditors.ComboBoxEdit
                    Dim lstList As DevExpress.XtraEditors.CheckedListBoxControl

                    newFont = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)

                    lblNewLabel.Size = New Drawing.Size(146, 14)
                    lblNewLabel.Font = newFont
                    lblNewLabel.Text = tmpRs.Fields("sDESC").Value.ToString
                    lblNewLabel.Tag = UCase(tmpRs.Fields("REQ").Value.ToString)

                    ' A row whose sTYPE is none of Text, List or Check creates a label that is
                    ' never added to a panel.
                    If tmpRs.Fields("sTYPE").Value = "Text" Then
                        pnlNewPanel = New DevExpress.XtraEditors.PanelControl()
                        pnlNewPanel.Tag = "Text"
                        Dim txtNewText As DevExpress.XtraEditors.TextEdit = New DevExpress.XtraEditors.TextEdit()
                        ' The prefix must stay four characters long because InsertJob recovers the
                        ' description with Mid(name, 5).
                        txtNewText.Name = "Text" & tmpRs.Fields("sDESC").Value.ToString
                        txtNewText.Location = New Point(6, 25)
                        txtNewText.Size = New Size(120, 80)
                        lblNewLabel.Location = New Point(4, 6)
                        pnlNewPanel.Controls.Add(lblNewLabel)
                        pnlNewPanel.Controls.Add(txtNewText)
                        pnlNewPanel.Size = New Size(txtNewText.Width + 20, txtNewText.Height + lblNewLabel.Height + 20)
                        pnlNewPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                        pnlNewPanel.LookAndFeel.UseDefaultLookAndFeel = False
                        pnlNewPanel.LookAndFeel.UseWindowsXPTheme = True
                        pnlNewPanel.BackColor = Color.Transparent
                        Me.flowTypes.Controls.Add(pnlNewPanel)
                    End If
                    If tmpRs.Fields("sTYPE").Value = "List" Then
                        pnlNewPanel = New DevExpress.XtraEditors.PanelControl()
                        pnlNewPanel.Tag = "List"
                        cboList = New DevExpress.XtraEditors.ComboBoxEdit()
                        cboList.Name = "combobox" & tmpRs.Fields("sDESC").Value.ToString
                        cboList.Size = New Size(120, 20)
                        cboList.Location = New Point(6, 25)
                        lblNewLabel.Location = New Point(4, 6)
                        pnlNewPanel.Controls.Add(lblNewLabel)
                        pnlNewPanel.Controls.Add(cboList)
                        pnlNewPanel.Size = New Size(cboList.Size.Width + 20, cboList.Height + lblNewLabel.Height + 20)
                        pnlNewPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                        pnlNewPanel.LookAndFeel.UseDefaultLookAndFeel = False
                        pnlNewPanel.LookAndFeel.UseWindowsXPTheme = True
                        pnlNewPanel.BackColor = Color.Transparent
                        Me.flowTypes.Controls.Add(pnlNewPanel)
                        ' The combo's options are the agHELPDESKSUB rows belonging to this main
                        ' item, sorted by description.
                        PopComboBox("iMAINID=" & tmpRs.Fields("SYSHELPDESKMAIN").Value.ToString, cboList)
                    End If
                    If tmpRs.Fields("sTYPE").Value = "Check" Then
                        pnlNewPanel = New DevExpress.XtraEditors.PanelControl()
                        pnlNewPanel.Tag = "Check"
                        lstList = New DevExpress.XtraEditors.CheckedListBoxControl()
                        lstList.Name = "lstbox" & tmpRs.Fields("sDESC").Value.ToString
                        lstList.Location = New Point(6, 25)
                        lstList.Size = New Size(120, 80)
                        lstList.CheckOnClick = True
                        lblNewLabel.Location = New Point(4, 6)
                        pnlNewPanel.Controls.Add(lblNewLabel)
                        pnlNewPanel.Controls.Add(lstList)
                        pnlNewPanel.Size = New Size(lstList.Width + 20, lstList.Height + lblNewLabel.Height + 20)
                        pnlNewPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                        pnlNewPanel.LookAndFeel.UseDefaultLookAndFeel = False
                        pnlNewPanel.LookAndFeel.UseWindowsXPTheme = True
                        pnlNewPanel.BackColor = Color.Transparent
                        Me.flowTypes.Controls.Add(pnlNewPanel)
                        ' Same child rows as a combo would get, but left in database order and
                        ' shown as checkable items.
                        PopCheckList("agHELPDESKSUB", "sDESC", "iMAINID=" & tmpRs.Fields("SYSHELPDESKMAIN").Value.ToString, lstList)
                    End If
                    tmpRs.MoveNext()
                Loop
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Loading the Type Lists.", "Error", False, False)
            End Try
        End If
        tmpRs.Close()
    End Sub

    Private Sub PopComboBox(ByVal myWhere As String, ByVal myComboList As DevExpress.XtraEditors.ComboBoxEdit)
        Dim tmpRs As New ADODB.Recordset
        Dim iloop As Integer = 0
        Dim tmpSQL As String = "SELECT sDESC FROM agHELPDESKSUB WHERE " & myWhere & " ORDER BY sDESC"
        tmpRs.Open(tmpSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If tmpRs.RecordCount > 0 Then
            tmpRs.MoveFirst()
            ' Iterates RecordCount times, which the keyset cursor makes accurate.
            For iloop = 0 To tmpRs.RecordCount - 1
                myComboList.Properties.Items.Add(tmpRs.Fields("sDESC").Value)
                tmpRs.MoveNext()
            Next
        End If
        tmpRs.Close()
    End Sub

    Private Sub PopCheckList(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String, ByVal myCheck As DevExpress.XtraEditors.CheckedListBoxControl)
        Dim tmpRs As New ADODB.Recordset
        Dim iloop As Integer = 0
        Dim tmpSQL As String = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        tmpRs.Open(tmpSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If tmpRs.RecordCount > 0 Then
            tmpRs.MoveFirst()
            For iloop = 0 To tmpRs.RecordCount - 1
                Dim lstItm As DevExpress.XtraEditors.Controls.CheckedListBoxItem = New DevExpress.XtraEditors.Controls.CheckedListBoxItem(tmpRs.Fields(myField).Value)
                myCheck.Items.Add(lstItm)
                tmpRs.MoveNext()
            Next
        End If
        tmpRs.Close()
    End Sub

    ''' <summary>
    ''' Index 0 is a staff request and hides the customer picker; any other index loads customers if
    ''' needed and shows it.
    ''' </summary>
    Private Sub radiogroupRequest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radiogroupRequest.SelectedIndexChanged
        If radiogroupRequest.SelectedIndex = 0 Then
            pnlCustomer.Visible = False
        Else
            PopCusts()
            pnlCustomer.Visible = True
        End If
    End Sub

    Private Sub PopCusts()
        ' Customers are queried only while the cache is empty, so later switches reuse the first
        ' load.
        If myCustTable.Rows.Count = 0 Then
            Dim da As OleDbDataAdapter
            mySQLString = "SELECT CUSTOMERNO AS [Customer No], NAME AS [Customer Name] FROM s3CUSTOMER ORDER BY NAME"
            da = New OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            da.Fill(myCustTable)
            Me.lookupNo.Properties.DataSource = myCustTable
            Me.lookupName.Properties.DataSource = myCustTable
            Me.lookupNo.Properties.ValueMember = "Customer No"
            Me.lookupNo.Properties.DisplayMember = "Customer No"
            Me.lookupName.Properties.ValueMember = "Customer Name"
            Me.lookupName.Properties.DisplayMember = "Customer Name"
        End If
    End Sub

    Private Sub ComDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComDept.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' An index with no match in arrayUserDepts, such as -1 when the typed text matches no item,
    ''' throws here. The catch then disables the request type, hides the customer picker and clears
    ''' the panels, while myDeptID keeps its previous value.
    ''' </summary>
    Private Sub ComDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComDept.TextChanged
        Try
            myDeptID = arrayUserDepts.Item(ComDept.SelectedIndex).ToString
            PopITTab()
            Me.radiogroupRequest.Enabled = True
            ' Re-shows the customer picker when a customer request was already chosen before the
            ' department changed.
            If radiogroupRequest.SelectedIndex = 1 Then
                Me.pnlCustomer.Visible = True
            End If
        Catch ex As Exception
            Me.radiogroupRequest.Enabled = False
            Me.pnlCustomer.Visible = False
            flowTypes.Controls.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the name lookup in step with the chosen number; when names repeat, the last matching
    ''' row wins.
    ''' </summary>
    Private Sub lookupNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lookupNo.EditValueChanged
        For iAloop = 0 To myCustTable.Rows.Count - 1
            If lookupNo.EditValue = myCustTable.Rows(iAloop).Item("Customer No") Then
                lookupName.EditValue = myCustTable.Rows(iAloop).Item("Customer Name")
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of the number handler, setting the number from the chosen name.
    ''' </summary>
    Private Sub lookupName_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lookupName.EditValueChanged
        For iAloop = 0 To myCustTable.Rows.Count - 1
            If lookupName.EditValue = myCustTable.Rows(iAloop).Item("Customer Name") Then
                lookupNo.EditValue = myCustTable.Rows(iAloop).Item("Customer No")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears notes and answers by rebuilding the panels, but only once a department is selected.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        If ComDept.SelectedIndex >= 0 Then
            txtNotes.Text = ""
            PopITTab()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: department selected, notes present, required answers via CheckDataOK,
    ''' then a Yes/No prompt. InsertJob runs only when the prompt returns 1.
    ''' </summary>
    Private Sub btnSendRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendRequest.Click
        Dim bBlank As Boolean = False
        Dim bOK As String = ""
        If ComDept.SelectedIndex >= 0 Then
            If Trim(txtNotes.Text) = "" Then
                bBlank = True
                s3GBCode.cMsgBoxOK("Ok", "You must give a description of the problem for your request.", "Error", False, False)
                txtNotes.Focus()
            End If
            If Not bBlank Then
                bOK = CheckDataOK()
                If bOK = "BLANK" Then
                    bBlank = True
                    s3GBCode.cMsgBoxOK("Ok", "The field '" & sField & "' needs to be filled in. Please check and try again.", "Information", False, False)
                End If
                If bOK = "INVALID" Then
                    bBlank = True
                    s3GBCode.cMsgBoxOK("Ok", "The field '" & sField & "' does not have valid information. Please check and try again.", "Information", False, False)
                End If
            End If
            If Not bBlank Then
                If s3GBCode.cMsgBox("Yes", "No", "Send this Request?", "Confirm Request", False, False) = 1 Then
                    InsertJob()
                End If
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "Please select a department.", "Error", False, False)
        End If
    End Sub
End Class
