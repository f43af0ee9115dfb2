' Runs the entry side of a customer-service job log form: it fills the drop-down lists from lookup
' tables, lets the user pick a customer through a lookup dialog, validates and saves a job, then
' sends follow-up emails and an alert. FormStart fills both the entry combos and the filter
' combos, then triggers the default filter. Saving calls CheckData first. CheckData turns each
' chosen text into a table ID and keeps it in a form field (iCustNo, iCommType, iReqType,
' iPriority, iGivenTo, iStatus). btnSave_Click writes those fields one column at a time against
' the job number, and DoTasksAfterSave reads them again to address its emails. After a save the
' form resets and re-runs whichever filter myFilterClicked names.
Imports ADODB
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmCustServLog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the form's flag on myMum and removes this screen's entry using the form's Tag. Each
    ''' step has its own empty Try, so a failure in the first still lets the second run, and no
    ''' failure is shown to the user.
    ''' </summary>
    Private Sub frmCustServLog_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bCustServLog = False
        Catch myEx As Exception
        End Try

        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch myEx As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles Load, so Skin runs once when the form first loads, not on
    ''' every activation.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        s3GBCode.Skin(Me)
    End Sub

    ''' <summary>
    ''' Fills the entry combos and the filter combos (the cboxf set) from the same lookup tables.
    ''' The last argument decides whether a list is sorted by its display column or kept in table
    ''' order.
    ''' </summary>
    Public Sub FormStart()
        PopCombo(cboxComType, "*", "s3CUSTSERVICECOMTYPE", "cCOMTYPE", True)
        PopCombo(cboxReqType, "*", "s3CUSTSERVICEREQTYPE", "cREQDESC", True)
        PopCombo(cboxPriority, "*", "s3CUSTSERVICEPRIORITY", "cPRIORITY", False)
        PopGivenTo(cboxGivenTo)
        PopCombo(cboxStatus, "*", "s3CUSTSERVICESTATUS", "cSTATUS", False)

        PopCombo(cboxfComType, "*", "s3CUSTSERVICECOMTYPE", "cCOMTYPE", True)
        PopCombo(cboxfReqType, "*", "s3CUSTSERVICEREQTYPE", "cREQDESC", True)
        PopGivenTo(cboxfGivenTo)
        PopCombo(cboxfCustType, "*", "s3CUSTOMERTYPES", "DESCRIPTION", True)
        PopCombo(cboxfStatus, "*", "s3CUSTSERVICESTATUS", "cSTATUS", False)
        ' "NOT COMPLETED" is added after the table rows, so it appears last and is not a row of
        ' s3CUSTSERVICESTATUS. It is also the initial filter status.
        cboxfStatus.Items.Add("NOT COMPLETED")
        cboxfStatus.Text = "NOT COMPLETED"

        s3GBCode.SortListView1(lviewData, 1)

        ' Runs the default filter button's Click handler as if it were clicked. This comes after
        ' all the lists are filled, so the grid loads with the default view once the combos are
        ' ready.
        btnDefaultFilter.PerformClick()
    End Sub

    ''' <summary>
    ''' Builds the SQL from its parts and loads only the myPopField values into the combo. myWhere
    ''' is joined straight after the table name, so a caller must supply a leading space and the
    ''' WHERE keyword. For example, (cboxPriority, "*", "s3CUSTSERVICEPRIORITY", "cPRIORITY", False)
    ''' gives "SELECT * FROM s3CUSTSERVICEPRIORITY", while True would add " ORDER BY cPRIORITY ASC".
    ''' </summary>
    Private Sub PopCombo(ByVal myCombo As ComboBox, ByVal mySelectFields As String, ByVal myTable As String, ByVal myPopField As String, ByVal mySort As Boolean, Optional ByVal myWhere As String = "")
        Try
            Dim myRs As New ADODB.Recordset

            Dim mySQL As String = ""
            If mySort = True Then
                mySQL = "SELECT " & mySelectFields & " FROM " & myTable & myWhere & " ORDER BY " & myPopField & " ASC"
            Else
                mySQL = "SELECT " & mySelectFields & " FROM " & myTable & myWhere
            End If

            ' A static ADO cursor reports a real RecordCount, which the check below depends on; a
            ' forward-only cursor reports -1.
            myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockUnspecified)

            ' The combo is cleared before loading, so repeated calls replace the list rather than
            ' add to it. If an error happens part-way, one message is shown and the combo keeps
            ' whatever rows were already added.
            myCombo.Items.Clear()
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                Do While Not myRs.EOF
                    myCombo.Items.Add(myRs.Fields(myPopField).Value)
                    myRs.MoveNext()
                Loop
            End If
            myRs.Close()

        Catch myEx As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Populating the List.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Lists enabled staff in customer-service departments as "Forename Surname", ordered by
    ''' forename. CheckData finds iGivenTo by comparing the chosen text with FORENAME + ' ' +
    ''' SURNAME, so the display format built here must stay in step with that query.
    ''' </summary>
    Private Sub PopGivenTo(ByVal myCboxName As ComboBox)
        Try
            Dim myRs As New ADODB.Recordset

            ' CUSTSERV comes from the department row. Because this is a LEFT join, staff with no
            ' department get a null CUSTSERV, fail the 'True' test, and are left out.
            Dim mySQL As String = "SELECT s3STAFF.SYSID,FORENAME,SURNAME,ENABLED,CUSTSERV FROM s3STAFF LEFT OUTER JOIN " & _
                                  "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE CUSTSERV='True' AND ENABLED='True' ORDER BY FORENAME"

            myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockUnspecified)

            myCboxName.Items.Clear()
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                Do While Not myRs.EOF
                    Dim myStrToAdd As String = myRs.Fields("FORENAME").Value + " " + myRs.Fields("SURNAME").Value
                    myCboxName.Items.Add(myStrToAdd)
                    myRs.MoveNext()
                Loop
            End If
            myRs.Close()

        Catch myEx As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Populating the Given To List.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Gets a new number by inserting a row into the seed table, reading that row's identity back,
    ''' deleting the row whose cCUSTSEED is one lower, and returning the identity. For example, if
    ''' the insert receives identity 501, row 500 is deleted and 501 is returned. On any error it
    ''' shows a message and returns 0, the default for Long.
    ''' </summary>
    Private Function GetNewCustServSeed(ByRef myMain As frmBellerophon) As Long
        Try
            Dim myResult As Integer = 0

            Dim myCommand As OleDbCommand
            Dim mySeeder As OleDbCommand
            Dim myDelCommand As OleDbCommand

            ' The time is 24-hour "HH:mm" and the date is month-first "MM/dd/yyyy". Both are sent
            ' as quoted strings.
            Dim myTime As String = Format(Now, "HH:mm")
            Dim myDate As String = Format(Now, "MM/dd/yyyy")

            myCommand = New OleDbCommand("INSERT INTO s3CUSTSERVICESEED (cIDDate,cIDTime) VALUES " & _
                "('" & myDate & "','" & myTime & "')", myMain.myOleConnection)

            mySeeder = New OleDbCommand("SELECT @@IDENTITY from s3CUSTSERVICESEED", myMain.myOleConnection)

            ' @@IDENTITY gives the last identity created on this connection, so the insert must
            ' run before the select, and both must use myMain.myOleConnection.
            myCommand.ExecuteScalar()
            myResult = mySeeder.ExecuteScalar()
            myDelCommand = New OleDbCommand("DELETE FROM s3CUSTSERVICESEED where cCUSTSEED=" & (myResult - 1).ToString, myMain.myOleConnection)
            myDelCommand.ExecuteScalar()

            Return myResult
        Catch myEx As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Generating New Job No.", "Error", False, False)
        End Try
    End Function

    ''' <summary>
    ''' Opens a pick dialog for mySQL and copies the chosen row into the given controls. When
    ''' myControl.Tag is 1, subitem 0 goes to myControl, subitem 1 goes to myControl1 (if one is
    ''' given), and subitem 2 is returned. For any other Tag, subitem 0 goes to myControl and
    ''' subitem 1 is returned. With no selection it returns 0 and leaves the controls unchanged.
    ''' </summary>
    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myControl As Control, Optional ByVal myControl1 As Control = Nothing) As Long
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim myLV As ListView
        Dim i As Short
        Dim myString As String

        myLV = New ListView
        i = 0
        myString = ""

        ' Splits myColumns on commas, one character at a time. For "Cust No,Name,ID", each comma
        ' adds the text gathered so far ("Cust No", then "Name") as a 40-wide column, and the last
        ' character adds the remainder ("ID") at width 15. A trailing comma ends with an empty
        ' column, and an empty string adds no columns.
        For i = 1 To Len(myColumns)
            If Mid(myColumns, i, 1) <> "," Then
                myString = myString & Mid(myColumns, i, 1)
            Else
                myLV.Columns.Add(myString, 40, HorizontalAlignment.Left)
                myString = ""
            End If
            If i = Len(myColumns) Then
                myLV.Columns.Add(myString, 15, HorizontalAlignment.Left)
            End If
        Next

        Dim myVariant As System.Windows.Forms.ListView
        ' The dialog returns a ListView that replaces myLV, and the selection is read from this
        ' returned view.
        myVariant = s3GBCode.DbPickerNoTick("Please Select an Item", myDad.myConnection, myLV, mySQL, False)
        myLV = myVariant

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        If myLV.SelectedItems.Count > 0 Then
            ' The customer lookups pass a second control and select the ID as the third column, so
            ' they need this Tag = 1 branch to return that ID.
            If myControl.Tag = 1 Then
                myControl.Text = myLV.SelectedItems(0).SubItems(0).Text
                If Not myControl1 Is Nothing Then
                    myControl1.Text = myLV.SelectedItems(0).SubItems(1).Text
                End If
                ShowLookUp = myLV.SelectedItems(0).SubItems(2).Text
            Else
                myControl.Text = myLV.SelectedItems(0).SubItems(0).Text
                ShowLookUp = myLV.SelectedItems(0).SubItems(1).Text
            End If
        End If

    End Function

    ''' <summary>
    ''' Pressing Enter in the customer number box runs the same lookup as its button.
    ''' </summary>
    Private Sub txtCustNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustNo.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnLUCustNo.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' A key is dropped from the box whenever AllowNumber returns True for it; all other keys pass
    ''' through.
    ''' </summary>
    Private Sub txtCustNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustNo.KeyPress
        If s3GBCode.AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCustNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustNo.TextChanged

    End Sub

    ''' <summary>
    ''' Prefix search: the typed number is followed by "%", and single quotes are doubled. The
    ''' select order CUSTNO, CUSTNAME, ID fits ShowLookUp's Tag = 1 branch: it fills the number and
    ''' name boxes and returns the SYSID. A zero result, meaning nothing was picked, leaves iCustNo
    ''' unchanged.
    ''' </summary>
    Private Sub btnLUCustNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLUCustNo.Click
        Dim myString As String
        Dim iResult As Long = 0

        If txtCustNo.Text <> "" Then
            myString = "SELECT s3CUSTOMER.CUSTOMERNO AS CUSTNO, s3CUSTOMER.NAME AS CUSTNAME, s3CUSTOMER.SYSID AS ID FROM s3CUSTOMER " & _
                "LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID " & _
                "WHERE (s3CUSTOMER.CUSTOMERNO LIKE '" & Replace(txtCustNo.Text, "'", "''") & "%') ORDER BY CUSTNO ASC"

            iResult = ShowLookUp(myString, "Cust No,Name,ID", txtCustNo, txtCustName)

            If iResult <> 0 Then
                iCustNo = iResult
            End If
        End If
    End Sub

    ''' <summary>
    ''' Contains-search on the name, with "%" on both sides. The picked row fills the name box and
    ''' then the number box, and the ID goes to iCustName. CheckData later works out iCustNo again
    ''' from the box contents, so what is stored here is replaced at save time.
    ''' </summary>
    Private Sub btnLUCustName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLUCustName.Click
        Dim myString As String
        Dim iResult As Long = 0

        If txtCustName.Text <> "" Then
            myString = "SELECT s3CUSTOMER.NAME AS CUSTNAME, s3CUSTOMER.CUSTOMERNO AS CUSTNO, s3CUSTOMER.SYSID AS ID FROM s3CUSTOMER " & _
                "LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID " & _
                "WHERE (s3CUSTOMER.NAME LIKE '%" & Replace(txtCustName.Text, "'", "''") & "%') ORDER BY CUSTNAME"

            iResult = ShowLookUp(myString, "Name,Cust No,ID", txtCustName, txtCustNo)

            If iResult <> 0 Then
                iCustName = iResult
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in the customer name box runs the name lookup.
    ''' </summary>
    Private Sub txtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnLUCustName.PerformClick()
        End If
    End Sub

    Private Sub txtCustName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.TextChanged

    End Sub

    ''' <summary>
    ''' CheckData returns True when it finds a problem, so saving runs only on False. CheckData also
    ''' sets the ID fields used below, so it must run first. Each column is a separate UpdateData
    ''' call filtered by cJOBNO with the job number unquoted. Text values are quoted, with quotes
    ''' escaped, while ID values go in as bare numbers. cDAYSTOCOMP and cPRIORITY both receive
    ''' iPriority.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If CheckData() = False Then
            UpdateData("s3CUSTSERVICE", "cREQUESTFROM", iCustNo.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cORDERNO", "'" & Replace(txtOrderNo.Text, "'", "''") & "'", "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cCUSTREF", "'" & s3GBCode.CheckString(txtCustRef.Text) & "'", "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cCOMMTYPE", iCommType.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cREQTYPE", iReqType.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cESTJOBDATE", "'" & Format(dtpEstCompDate.Value, "MM/dd/yyyy") & "'", "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cDAYSTOCOMP", iPriority.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cPRIORITY", iPriority.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cGIVENTO", iGivenTo.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cSTATUS", iStatus.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cNOTES", "'" & s3GBCode.CheckString(txtNotes.Text) & "'", "cJOBNO=" & txtJobNo.Text)

            s3GBCode.cMsgBoxOK("Ok", "The Job has been Saved.", "Success", False, False)

            ' DoTasksAfterSave reads the text boxes, combos and ID fields. It therefore runs
            ' before ResetData and the filter refresh, and the success message appears before any
            ' email result.
            DoTasksAfterSave()

            ResetData()
            ClickFilterButton()
            tcCustServLog.SelectedTab = tpNewAmend
        End If
    End Sub

    ''' <summary>
    ''' Looks up three addresses, then acts on the checked items of lboxActions: item 0 sends a
    ''' confirmation to the customer, and item 1 sends an assignment notice to the assigned staff
    ''' member. Each action has its own Try, so a failure in the first still lets the second run.
    ''' </summary>
    Private Sub DoTasksAfterSave()
        Dim mySendEmail As String = ""
        Dim myGivenToEmail As String = ""
        Dim myCustomerEmail As String = ""
        Dim mySubject As String = ""
        Dim myMessage As String = ""
        Dim myCustNoEmail As Boolean = False

        ' Despite the variable's name, this reads the current user's own staff email, found by
        ' myDad.UserId.
        myCustomerEmail = s3GBCode.FixNull(s3GBCode.GetText("EMAIL", "s3STAFF", "USERID=" & Str(myDad.UserId), myDad).ToString)

        ' The customer's address is taken from the address row marked INVOICE = 'Y' for iCustNo,
        ' so it depends on CheckData having set iCustNo.
        mySendEmail = s3GBCode.FixNull(s3GBCode.GetText("EMAIL", "s3CUSTOMERADDRESSES", "CUSTOMERID=" & iCustNo.ToString & " AND (INVOICE = 'Y')", myDad).ToString)
        mySendEmail = s3GBCode.CheckString(mySendEmail)

        myGivenToEmail = s3GBCode.FixNull(s3GBCode.GetText("EMAIL", "s3STAFF", "SYSID=" & iGivenTo.ToString, myDad).ToString)
        myGivenToEmail = s3GBCode.CheckString(myGivenToEmail)
        Try
            If lboxActions.GetItemChecked(0) = True Then
                mySubject = "Job (No:" & txtJobNo.Text & ") has been logged for you"
                myMessage = "Please DO NOT reply to this email as it is for information purposes only." & vbCrLf & vbCrLf
                myMessage = myMessage & "This email is to confirm that a New Job has been logged onto our Customer Services System "
                myMessage = myMessage & "and assigned with the following details." & vbCrLf & vbCrLf

                myMessage = myMessage & "Job No: " & txtJobNo.Text & vbCrLf
                myMessage = myMessage & "Request From: " & txtCustName.Text & vbCrLf
                myMessage = myMessage & "Customer Ref: " & txtCustRef.Text & vbCrLf
                myMessage = myMessage & "Regarding Order No: " & txtOrderNo.Text & vbCrLf
                myMessage = myMessage & "Contacted Us By: " & cboxComType.Text & vbCrLf
                myMessage = myMessage & "Regarding An Issue With: " & cboxReqType.Text & vbCrLf
                myMessage = myMessage & "Est Comp Date: " & dtpEstCompDate.Value & vbCrLf
                myMessage = myMessage & "Given To: " & cboxGivenTo.Text & vbCrLf
                myMessage = myMessage & "Status: " & cboxStatus.Text & vbCrLf
                myMessage = myMessage & "Logged By: " & lblLoggedBy.Text & vbCrLf
                myMessage = myMessage & "Notes: " & txtNotes.Text & vbCrLf & vbCrLf

                myMessage = myMessage & "Kind Regards, Example Company Ltd Customer Services" & vbCrLf
                myMessage = myMessage & "External Number: 01632 960000"

                ' An empty address skips the send and shows a warning. The "sent" message appears
                ' only when an address was present and SendEmail did not throw; a throw goes to
                ' the Catch below.
                If mySendEmail <> "" Then
                    s3GBCode.SendEmail(s3GBCode.cnstCustServicesEmail, mySendEmail, mySubject, myMessage, False, Nothing, "")
                Else
                    myCustNoEmail = True
                    s3GBCode.cMsgBoxOK("Ok", "Could not send Confirmation Email as the Customer has no Email Address setup.", "Customer Email Problem", False, False)
                End If
                If myCustNoEmail = False Then
                    s3GBCode.cMsgBoxOK("Ok", "The Confirmation Email was sent.", "Email Success", False, False)
                End If
            End If
        Catch myEx As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Sending the Confirmation Email.", "Email Error", False, False)
        End Try

        Try
            ' If the list has fewer than two items, GetItemChecked(1) throws, and the Catch
            ' reports it as an assignment email error.
            If lboxActions.GetItemChecked(1) = True Then
                SendAssignmentEmail(myGivenToEmail, iGivenTo.ToString)
            End If
        Catch myEx As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Sending the Assignment Email.", "Email Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the assignment message from the form's current values, including priority, and emails
    ''' it when an address exists. The system alert, sent to the user linked to myGivenToID, and the
    ''' closing message run whether or not an address was found.
    ''' </summary>
    Private Sub SendAssignmentEmail(ByVal myGivenToEmail As String, ByVal myGivenToID As String)
        Dim mySubject As String = "A New Job (No:" & txtJobNo.Text & ") Has Been Assigned To You"
        Dim myMessage As String

        myMessage = "This email is to confirm that a new job has been logged onto the Customer Services System "
        myMessage = myMessage & "and assigned to you with the following details." & vbCrLf & vbCrLf

        myMessage = myMessage & "Job No: " & txtJobNo.Text & vbCrLf
        myMessage = myMessage & "Request From: " & txtCustName.Text & vbCrLf
        myMessage = myMessage & "Customer Ref: " & txtCustRef.Text & vbCrLf
        myMessage = myMessage & "Regarding Order No: " & txtOrderNo.Text & vbCrLf
        myMessage = myMessage & "Contacted Us By: " & cboxComType.Text & vbCrLf
        myMessage = myMessage & "Regarding An Issue With: " & cboxReqType.Text & vbCrLf
        myMessage = myMessage & "Job Priority: " & cboxPriority.Text & vbCrLf
        myMessage = myMessage & "Est Comp Date: " & dtpEstCompDate.Value & vbCrLf
        myMessage = myMessage & "Given To: " & cboxGivenTo.Text & vbCrLf
        myMessage = myMessage & "Status: " & cboxStatus.Text & vbCrLf
        myMessage = myMessage & "Logged By: " & lblLoggedBy.Text & vbCrLf
        myMessage = myMessage & "Notes: " & txtNotes.Text & vbCrLf & vbCrLf

        myMessage = myMessage & "Kind Regards, Customer Services" & vbCrLf
        myMessage = myMessage & "Internal Extension: 335"

        If myGivenToEmail <> "" Then
            s3GBCode.SendEmail(s3GBCode.cnstCustServicesEmail, myGivenToEmail, mySubject, myMessage, False, Nothing, "")
        Else
            s3GBCode.cMsgBoxOK("Ok", "Could not send Assignment Email as the person the job has been Assigned to has no Email Address setup.", "Email Problem", False, False)
        End If
        s3GBCode.SystemALERT(myDad, s3GBCode.USERIDFROMSTAFFID(myDad.myOleConnection, myGivenToID).ToString, "A New Customer Services Job (No:" & txtJobNo.Text & ") Has Been Assigned To You")
        s3GBCode.cMsgBoxOK("Ok", "The Assignment Email was sent.", "Email Success", False, False)
    End Sub

    ''' <summary>
    ''' Same shape as SendAssignmentEmail, with re-assignment wording. The alert and closing message
    ''' also run whether or not an email went out.
    ''' </summary>
    Private Sub SendReAssignmentEmail(ByVal myGivenToEmail As String, ByVal myGivenToID As String)
        Dim mySubject As String = "Job (No:" & txtJobNo.Text & ") Has Been Re-Assigned To You"
        Dim myMessage As String

        myMessage = "This email is to confirm that an existing job has been re-assigned to you in the Customer Services System "
        myMessage = myMessage & "with the following details." & vbCrLf & vbCrLf

        myMessage = myMessage & "Job No: " & txtJobNo.Text & vbCrLf
        myMessage = myMessage & "Request From: " & txtCustName.Text & vbCrLf
        myMessage = myMessage & "Customer Ref: " & txtCustRef.Text & vbCrLf
        myMessage = myMessage & "Regarding Order No: " & txtOrderNo.Text & vbCrLf
        myMessage = myMessage & "Contacted Us By: " & cboxComType.Text & vbCrLf
        myMessage = myMessage & "Regarding An Issue With: " & cboxReqType.Text & vbCrLf
        myMessage = myMessage & "Job Priority: " & cboxPriority.Text & vbCrLf
        myMessage = myMessage & "Est Comp Date: " & dtpEstCompDate.Value & vbCrLf
        myMessage = myMessage & "Given To: " & cboxGivenTo.Text & vbCrLf
        myMessage = myMessage & "Status: " & cboxStatus.Text & vbCrLf
        myMessage = myMessage & "Logged By: " & lblLoggedBy.Text & vbCrLf
        myMessage = myMessage & "Notes: " & txtNotes.Text & vbCrLf & vbCrLf

        myMessage = myMessage & "Kind Regards, Customer Services" & vbCrLf
        myMessage = myMessage & "Internal Extension: 335"

        If myGivenToEmail <> "" Then
            s3GBCode.SendEmail(s3GBCode.cnstCustServicesEmail, myGivenToEmail, mySubject, myMessage, False, Nothing, "")
        Else
            s3GBCode.cMsgBoxOK("Ok", "Could not send Re-Assignment Email as the person the job has been Re-Assigned to has no Email Address setup.", "Email Problem", False, False)
        End If
        s3GBCode.SystemALERT(myDad, s3GBCode.USERIDFROMSTAFFID(myDad.myOleConnection, myGivenToID).ToString, "A Customer Services Job (No:" & txtJobNo.Text & ") Has Been Re-Assigned To You")
        s3GBCode.cMsgBoxOK("Ok", "The Re-Assignment Email was sent.", "Email Success", False, False)
    End Sub

    ''' <summary>
    ''' Re-runs the filter last chosen, found by the button name stored in myFilterClicked. The
    ''' default filter runs ShowDefault and then ShowNotCompleted. "btnFindJobNo" and any unknown
    ''' value do nothing, so the grid stays as it is.
    ''' </summary>
    Private Sub ClickFilterButton()
        If myFilterClicked = "btnDefaultFilter" Then
            ShowDefault()
            ShowNotCompleted()
        End If

        If myFilterClicked = "btnFilter" Then
            MainFilter()
        End If

        If myFilterClicked = "btnNotCompleted" Then
            ShowNotCompleted()
        End If

        If myFilterClicked = "btnOverdue" Then
            ShowOverDue()
        End If

        If myFilterClicked = "btnFindJobNo" Then
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a check fails. The checks run in a fixed order, and each runs only if no
    ''' earlier one failed, so at most one message is shown. Each passing check stores a SYSID in a
    ''' form field that btnSave_Click and DoTasksAfterSave later use, and GetID returning 0 counts
    ''' as not found.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim myError As Boolean = False

        If myError = False Then
            If txtCustNo.Text = "" And txtCustName.Text = "" Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "You must choose a Customer for the Job.", "Customer Error", False, False)
            Else
                Dim myCustNoValue As Long = 0
                ' The customer is resolved by number first, then by exact name. For example, a
                ' number box holding "A12" does not parse, so iCustNo becomes 0 and the name is
                ' looked up. A number that parses and matches a customer wins, and the name box is
                ' then overwritten.
                Dim myCustNoIsNumber As Boolean = Long.TryParse(txtCustNo.Text, myCustNoValue)
                If myCustNoIsNumber Then
                    iCustNo = s3GBCode.GetID("SYSID", "s3CUSTOMER", "CUSTOMERNO=" & myCustNoValue.ToString(), myDad)
                Else
                    iCustNo = 0
                End If
                If iCustNo = 0 Then
                    iCustName = s3GBCode.GetID("SYSID", "s3CUSTOMER", "NAME='" & s3GBCode.CheckString(txtCustName.Text) & "'", myDad)
                    If iCustName = 0 Then
                        myError = True
                        s3GBCode.cMsgBoxOK("Ok", "The Customer No and Name isn't valid. Please check and re-enter.", "Customer Error", False, False)
                    Else
                        iCustNo = iCustName
                    End If
                Else
                    ' The stored name replaces whatever was typed, so the two boxes agree with the
                    ' customer chosen by number.
                    txtCustName.Text = s3GBCode.GetText("NAME", "s3CUSTOMER", "CUSTOMERNO=" & myCustNoValue.ToString(), myDad)
                End If
            End If
        End If

        If myError = False Then
            If cboxComType.Text = "" Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "You must choose a Communication Type.", "Com Type Error", False, False)
            Else
                iCommType = s3GBCode.GetID("SYSID", "s3CUSTSERVICECOMTYPE", "cCOMTYPE='" & Replace(cboxComType.Text, "'", "''") & "'", myDad)
                If iCommType = 0 Then
                    myError = True
                    s3GBCode.cMsgBoxOK("Ok", "The Communication Type you have entered is not valid. Please check and re-enter.", "Com Type Error", False, False)
                End If
            End If
        End If

        If myError = False Then
            If cboxReqType.Text = "" Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "You must choose a Request Type.", "Request Type Error", False, False)
            Else
                iReqType = s3GBCode.GetID("SYSID", "s3CUSTSERVICEREQTYPE", "cREQDESC='" & Replace(cboxReqType.Text, "'", "''") & "'", myDad)
                If iReqType = 0 Then
                    myError = True
                    s3GBCode.cMsgBoxOK("Ok", "The Request Type you have entered is not valid. Please check and re-enter.", "Request Type Error", False, False)
                End If
            End If
        End If

        If myError = False Then
            If cboxPriority.Text = "" Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "You must choose a Priority.", "Priority Error", False, False)
            Else
                iPriority = s3GBCode.GetID("SYSID", "s3CUSTSERVICEPRIORITY", "cPRIORITY='" & Replace(cboxPriority.Text, "'", "''") & "'", myDad)
                If iPriority = 0 Then
                    myError = True
                    s3GBCode.cMsgBoxOK("Ok", "The Priority you have entered is not valid. Please check and re-enter.", "Priority Error", False, False)
                End If
            End If
        End If

        If myError = False Then
            Dim myTable As String
            Dim myWhere As String
            If cboxGivenTo.Text = "" Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "You must choose a Given To.", "Given To Error", False, False)
            Else
                myTable = "s3STAFF LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID"
                ' Matches the same "Forename Surname" text that PopGivenTo shows. Unlike that
                ' list, this test does not check CUSTSERV, so any enabled staff member with a
                ' matching full name is accepted.
                myWhere = "ENABLED='True' AND s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME='" & Replace(cboxGivenTo.Text, "'", "''") & "'"

                iGivenTo = GetStaffSYSID(myTable, myWhere, myDad)

                If iGivenTo = 0 Then
                    myError = True
                    s3GBCode.cMsgBoxOK("Ok", "The Given To you have entered is not valid. Please check and re-enter.", "Given To Error", False, False)
                End If
            End If
        End If

        If myError = False Then
            If cboxStatus.Text = "" Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "You must choose a Status.", "Status Error", False, False)
            Else
                iStatus = s3GBCode.GetID("SYSID", "s3CUSTSERVICESTATUS", "cSTATUS='" & Replace(cboxStatus.Text, "'", "''") & "'", myDad)
                If iStatus = 0 Then
                    myError = True
                    s3GBCode.cMsgBoxOK("Ok", "The Status you have entered is not valid. Please check and re-enter.", "Status Error", False, False)
                End If
            End If
        End If

        Return myError
    End Function

    ''' <summary>
    ''' Joins myTable and myWhere into a SELECT TOP 1, so when several staff share a name only one
    ''' SYSID comes back. It returns 0 when no row matches. It has no Try, so errors here go up to
    ''' CheckData's caller.
    ''' </summary>
    Private Function GetStaffSYSID(ByVal myTable As String, ByVal myWhere As String, ByRef myMain As frmBellerophon) As Long
        Dim iResult As Long = 0
        Dim mySQL As String = ""
        Dim myRs As New ADODB.Recordset
        mySQL = "SELECT TOP 1 s3STAFF.SYSID FROM " & myTable & " WHERE " & myWhere

        myRs.Open(mySQL, myMain.myConnection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockUnspecified)
        If myRs.RecordCount > 0 Then
            iResult = myRs.Fields("SYSID").Value
        End If
        myRs.Close()

        Return iResult
    End Function

    ''' <summary>
    ''' The same key filter as the customer number box: keys for which AllowNumber returns True are
    ''' blocked.
    ''' </summary>
    Private Sub txtOrderNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrderNo.KeyPress
        If s3GBCode.AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtOrderNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrderNo.TextChanged

    End Sub

End Class
