' Logs a customer change request against a recent sales order and notifies staff by email. The
' save button first runs CheckData, which resolves the customer into the iCustNo and iCustName
' fields and confirms the order belongs to that customer. Only then is a job number drawn from the
' seed table, and the job row is inserted. After the insert, three kinds of mail go out: one to
' customer services, one back to the logging user, and one to each address in the configured email
' group, listing the order's purchase orders. ResetData then clears the form, including the two
' customer id fields that the next validation reads.
Option Strict Off
Option Explicit On 

Imports ADODB

Partial Public Class frmHelpMe
    Inherits System.Windows.Forms.Form

#Region " Private Code "

#End Region

#Region " Form Movement Code "

    Private Sub btnSaveCustServ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCustServ.Click
        ' CheckData returns True when a check fails, so False here means every check passed and
        ' its message boxes stayed silent.
        Dim bError As Boolean = CheckData()
        If bError = False Then
            If cMsgBox("Yes", "No", "Send this Request?", "Confirm Request", False, False) = vbOK Then

                Dim myMsg As String
                ' A result of "0" means the seed insert failed; that routine has already shown its
                ' own message, so the save simply stops.
                Dim iJobNo As String = GetNewCustServSeed(myDad).ToString
                If iJobNo = "0" Then Exit Sub

                Dim myFields As String

                Dim myTable As String = "s3CUSTSERVICE"

                myFields = "SYSID,cJOBNO,cDATETIME,cREQUESTFROM,cORDERNO,cCUSTREF,cCOMMTYPE,cREQTYPE,"
                myFields = myFields & "cSTATUS,cNOTES,cLOGGEDBY,cLASTUPDBY,cLASTUPDDATE,cPRIORITY,cESTJOBDATE,cDAYSTOCOMP"

                ' The status and communication type are stored as SYSIDs looked up by their text
                ' codes, so a new job always starts with the OPEN status.
                Dim iStatus As String = GetID("SYSID", "s3CUSTSERVICESTATUS", "cSTATUS='OPEN'", myDad).ToString
                Dim iCommType As String = GetID("SYSID", "s3CUSTSERVICECOMTYPE", "cCOMTYPE='S3MS'", myDad).ToString
                Dim iTypeID As String = cboxReqTypeID.Text
                Dim myNotes As String = ""
                ' The upper-cased display name goes only into the note prefix and the emails; the
                ' cLOGGEDBY and cLASTUPDBY columns get the numeric UserId.
                Dim myLogger As String = UCase(GetStaffName(myDad.UserId))
                Dim myPriority As String = "VERY HIGH"
                Dim iPriority As String = GetID("SYSID", "s3CUSTSERVICEPRIORITY", "cPRIORITY='" & myPriority & "'", myDad).ToString
                ' This must run before the parameters are built, because it sets dtpEstCompDate,
                ' which is read into cESTJOBDATE below.
                GetDaysToComp(myPriority)

                ' The note is stamped day-first, for example "(03/04/2024 at 14:05)-JANE SMITH:
                ' text", while the database date columns below use month-first formats.
                myNotes = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")" & "-" & myLogger & ": " & txtcNotes.Text & vbCrLf


                Dim myInsertCmd As New OleDb.OleDbCommand
                ' OleDb binds "?" placeholders by position, not by name, so the AddWithValue calls
                ' must stay in exactly the order of myFields; the "@" names are only labels.
                myInsertCmd.CommandText = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                myInsertCmd.Connection = myDad.myOleConnection
                With myInsertCmd.Parameters
                    ' SYSID comes from a separate general seed, distinct from the job number drawn
                    ' from s3CUSTSERVICESEED.
                    .AddWithValue("@SYSID", GetNewSeed(myDad))
                    .AddWithValue("@cJOBNO", iJobNo)
                    .AddWithValue("@cDATETIME", Format(Now, "MM/dd/yyyy HH:mm"))
                    .AddWithValue("@cREQUESTFROM", iCustNo)
                    .AddWithValue("@cORDERNO", txtOrderNo.Text)
                    .AddWithValue("@cCUSTREF", txtCustRef.Text)
                    .AddWithValue("@cCOMMTYPE", iCommType)
                    .AddWithValue("@cREQTYPE", iTypeID)
                    .AddWithValue("@cSTATUS", iStatus)
                    .AddWithValue("@cNOTES", myNotes)
                    .AddWithValue("@cLOGGEDBY", myDad.UserId)
                    .AddWithValue("@cLASTUPDBY", myDad.UserId)
                    .AddWithValue("@cLASTUPDDATE", Format(Now, "MM/dd/yyyy HH:mm"))
                    .AddWithValue("@cPRIORITY", iPriority)
                    .AddWithValue("@cESTJOBDATE", Format(dtpEstCompDate.Value, "MM/dd/yyyy"))
                    .AddWithValue("@cDAYSTOCOMP", iPriority)
                End With

                ' An exception from the insert or from any of the email calls lands in the same
                ' Catch; ResetData is then skipped, so the user's input stays on the form.
                Try
                    myInsertCmd.ExecuteScalar()
                    myMsg = myLogger & " has created a new Customer Services Job (" & iJobNo & ") for SO" & txtOrderNo.Text & ". Please check and take the appropriate action."
                    SendEmail(cnstCustServicesEmail, cnstDefCustServUser, "Change Request For (" & myLogger & ")", myMsg, False, Nothing, "")

                    SendConfirmationEmail(txtOrderNo.Text, iJobNo)
                    SendChangeRequestEmails(txtOrderNo.Text, myLogger, iJobNo)

                    cMsgBoxOK("I Understand", "Your change request has been logged (Job No:" & iJobNo & "). You will be contacted by Customer Services shortly as to if your changes will be approved or not.", "Success", False, False)

                    ResetData()

                Catch Excep As Exception
                    cMsgBoxBig("Ok", "Ok", "There was an Error Saving your Request. Please contact Support." & vbCrLf & Excep.Message, "Error")
                End Try

            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the working-day count for the given priority. Only a non-empty result updates the
    ''' label and the date, so an unknown priority leaves both showing their earlier values.
    ''' </summary>
    Private Sub GetDaysToComp(ByVal myPriority As String)
        Dim myDays As String = GetText("cDAYS", "s3CUSTSERVICEPRIORITY", "cPRIORITY='" & myPriority & "'", myDad)

        If myDays <> "" Then
            lblDaysToComp.Text = myDays
            CalcDaysToComp()
        End If

    End Sub

    ''' <summary>
    ''' Converts the working-day count in lblDaysToComp into a calendar date by adding two days for
    ''' each rounded five-day week, then moving a weekend result to Monday. For example, 3 days from
    ''' a Thursday gives CInt(0.6)=1 week, so 2 extra days, and Thursday plus 5 lands on Tuesday.
    ''' </summary>
    Private Sub CalcDaysToComp()
        Dim myDate As Date
        Dim myNow As Date = Today
        ' CInt rounds half to even, so 12 days gives CInt(2.4)=2 weeks while 13 gives CInt(2.6)=3.
        ' The label must hold an integer, or CInt throws.
        Dim myWks As Integer = CInt(CInt(lblDaysToComp.Text) / 5)

        myWks = myWks * 2

        ' With 10 days from a Wednesday, myWks is 4 and the result is Wednesday two weeks later.
        myDate = myNow.AddDays(CInt(lblDaysToComp.Text) + myWks)

        ' Saturday plus two is Monday. The Sunday test that follows therefore only catches results
        ' that were already on a Sunday, such as 2 days from a Friday.
        If myDate.DayOfWeek = DayOfWeek.Saturday Then
            myDate = myDate.AddDays(2)
        End If

        If myDate.DayOfWeek = DayOfWeek.Sunday Then
            myDate = myDate.AddDays(1)
        End If

        dtpEstCompDate.Value = myDate

    End Sub

    ''' <summary>
    ''' Mails the logging user a summary of the request. The address comes from the staff record for
    ''' the current UserId, and nothing is sent when that record has no email.
    ''' </summary>
    Private Sub SendConfirmationEmail(ByVal myOrd As String, ByVal myJobNo As String)
        ' Str renders the number with a leading space for positive values, which the SQL
        ' comparison tolerates.
        Dim ReturnEmail As String = GetText("EMAIL", "s3STAFF", "USERID=" & Str(myDad.UserId), myDad)
        Dim myMessage As String = ""
        myMessage = "Please do not reply to this email." & vbCrLf & vbCrLf
        myMessage = myMessage & "You have logged a Change Request for SO" & myOrd & ". Customer Services Job No " & myJobNo & "." & vbCrLf

        myMessage = myMessage & "You have logged the following information." & vbCrLf & vbCrLf
        myMessage = myMessage & "Customer No: " & txtCustNo.Text & vbCrLf
        myMessage = myMessage & "Customer Name: " & txtCustName.Text & vbCrLf
        myMessage = myMessage & "Customer Ref: " & txtCustRef.Text & vbCrLf
        myMessage = myMessage & "Order No: " & txtOrderNo.Text & vbCrLf
        myMessage = myMessage & "Request Type: " & cboxReqType.Text & vbCrLf
        myMessage = myMessage & "Details of Change: " & txtcNotes.Text & vbCrLf & vbCrLf
        myMessage = myMessage & "Please check all the details are correct and inform Customer Services of any further changes."

        If ReturnEmail <> "" Then
            SendEmail(cnstOrdersEmail, ReturnEmail, "Change Request For (SO" & myOrd & ")", myMessage, False, Nothing, "")
        End If

    End Sub

    ''' <summary>
    ''' Builds one notification that lists every purchase order tied to the sales order, then sends
    ''' it to each address stored under eCODE 6. Purchase orders are taken first from the order
    ''' detail lines and then from s3POCOLLATION. A PO present in both sources appears twice,
    ''' because DISTINCT applies within each query only.
    ''' </summary>
    Private Sub SendChangeRequestEmails(ByVal myOrd As String, ByVal myStaffName As String, ByVal myJobNo As String)
        Dim mySQL As String = ""
        Dim myRS As New Recordset
        Dim sendToOrders As String = ""
        Dim myMsg As String = ""
        Dim myPOs As String = ""

        myMsg = myStaffName & " has logged a Change Request for SO" & myOrd & ". Customer Services Job No " & myJobNo & "." & vbCrLf & vbCrLf
        myMsg = myMsg & "Please check that the following Purchase Orders will arrive on time and that all relevant "
        myMsg = myMsg & "personnel are informed. Please advise Customer Services as to whether the Change is possible." & vbCrLf & vbCrLf

        ' The right outer joins keep every detail line with a PO number even when the PO header,
        ' supplier or staff row is missing; those columns then come back as null and concatenate
        ' as empty text.
        mySQL = "SELECT DISTINCT s3ORDERDETAIL.sPONO, s3SUPPLIERS.sCOMPANYNAME, s3STAFF.FORENAME, s3STAFF.SURNAME "
        mySQL = mySQL & "FROM s3STAFF RIGHT OUTER JOIN "
        mySQL = mySQL & "s3POMAIN ON s3STAFF.USERid = s3POMAIN.pORDEREDBY LEFT OUTER JOIN "
        mySQL = mySQL & "s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
        mySQL = mySQL & "s3ORDERDETAIL ON s3POMAIN.pPONO = s3ORDERDETAIL.sPONO "
        mySQL = mySQL & "WHERE (sORDERID = " & myOrd & ") AND (sPONO IS NOT NULL) ORDER BY sPONO"
        ' Cursor type 1 is ADO's keyset cursor, which lets RecordCount report the real row count
        ' tested below rather than -1.
        myRS.Open(mySQL, myDad.myConnection, 1, -1)

        If myRS.RecordCount > 0 Then
            'go through recordset and compile PO string.
            myRS.MoveFirst()
            ' The heading is written only here or in the Else branch, so collation rows appended
            ' below always follow a heading that already exists.
            myPOs = "The Following Purchase Order Numbers are associated with this order." & vbCrLf & vbCrLf
            Do Until myRS.EOF
                myPOs = myPOs & myRS.Fields("sPONO").Value & " for supplier '" & myRS.Fields("sCOMPANYNAME").Value & "' created by '" & myRS.Fields("FORENAME").Value & " " & myRS.Fields("SURNAME").Value & "'" & vbCrLf
                myRS.MoveNext()
            Loop
            myRS.Close()

            mySQL = "SELECT DISTINCT s3SUPPLIERS.sCOMPANYNAME, s3STAFF.FORENAME, s3STAFF.SURNAME, s3POCOLLATION.POID "
            mySQL = mySQL & "FROM s3POCOLLATION LEFT OUTER JOIN "
            mySQL = mySQL & "s3POMAIN ON s3POCOLLATION.POID = s3POMAIN.pPONO LEFT OUTER JOIN "
            mySQL = mySQL & "s3STAFF ON s3POMAIN.pORDEREDBY = s3STAFF.USERid LEFT OUTER JOIN "
            mySQL = mySQL & "s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID "
            mySQL = mySQL & "WHERE (s3POCOLLATION.ORDNO = " & myOrd & ") AND (s3POCOLLATION.POID IS NOT NULL) "
            mySQL = mySQL & "ORDER BY s3POCOLLATION.POID"
            myRS.Open(mySQL, myDad.myConnection, 1, -1)
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                Do Until myRS.EOF
                    myPOs = myPOs & myRS.Fields("POID").Value & " for supplier '" & myRS.Fields("sCOMPANYNAME").Value & "' created by '" & myRS.Fields("FORENAME").Value & " " & myRS.Fields("SURNAME").Value & "'" & vbCrLf
                    myRS.MoveNext()
                Loop
            End If
            myRS.Close()

        Else
            ' With no detail-line POs, the collation query alone decides the heading. When it also
            ' returns nothing, the mail says no purchase orders are associated.
            myRS.Close()

            mySQL = "SELECT DISTINCT s3SUPPLIERS.sCOMPANYNAME, s3STAFF.FORENAME, s3STAFF.SURNAME, s3POCOLLATION.POID "
            mySQL = mySQL & "FROM s3POCOLLATION LEFT OUTER JOIN "
            mySQL = mySQL & "s3POMAIN ON s3POCOLLATION.POID = s3POMAIN.pPONO LEFT OUTER JOIN "
            mySQL = mySQL & "s3STAFF ON s3POMAIN.pORDEREDBY = s3STAFF.USERid LEFT OUTER JOIN "
            mySQL = mySQL & "s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID "
            mySQL = mySQL & "WHERE (s3POCOLLATION.ORDNO = " & myOrd & ") AND (s3POCOLLATION.POID IS NOT NULL) "
            mySQL = mySQL & "ORDER BY s3POCOLLATION.POID"
            myRS.Open(mySQL, myDad.myConnection, 1, -1)
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                myPOs = "The Following Purchase Order Numbers are associated with this order." & vbCrLf & vbCrLf
                Do Until myRS.EOF
                    myPOs = myPOs & myRS.Fields("POID").Value & " for supplier '" & myRS.Fields("sCOMPANYNAME").Value & "' created by '" & myRS.Fields("FORENAME").Value & " " & myRS.Fields("SURNAME").Value & "'" & vbCrLf
                    myRS.MoveNext()
                Loop
            Else
                myPOs = "There are no Purchase Order Numbers associated with this order."
            End If
        End If

        ' Every branch above has already closed the recordset, and ADO raises an error when a
        ' closed recordset is closed again, so the empty Catch absorbs it before the recordset is
        ' reopened.
        Try
            myRS.Close()
        Catch
        End Try

        myMsg = myMsg & myPOs
        'use supplier notification emailgroups rather than users.
        mySQL = "SELECT * FROM s3EMAILVALUES WHERE eCODE=6"
        myRS.Open(mySQL, myDad.myConnection, 1, -1)
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            Do Until myRS.EOF
                ' FixNull turns a null value into text, and blank values are skipped, so each row
                ' sends at most one mail.
                sendToOrders = FixNull(myRS.Fields("eVALUE").Value)
                If sendToOrders <> "" Then
                    SendEmail(cnstOrdersEmail, sendToOrders, "Change Request For (SO" & myOrd & ")", myMsg, False, Nothing, "")
                End If
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()
    End Sub

    ''' <summary>
    ''' Validates the form in stages: customer, order, request type, then details. Each stage runs
    ''' only while bError is still False, so the user sees just the first problem found. It returns
    ''' True on failure and has side effects on iCustNo, iCustName and txtCustName.
    ''' </summary>
    Private Function CheckData() As Boolean

        Dim bError As Boolean = False

        If bError = False Then
            ' And evaluates both sides in VB, but both are plain text reads, so an error is raised
            ' only when both boxes are blank.
            If txtCustNo.Text = "" And txtCustName.Text = "" Then
                bError = True
                cMsgBoxOK("Ok", "You must choose a Customer.", "Customer Error", False, False)
            Else
                'check if there is a cust no and name input and they exist.
                If txtCustNo.Text Like "*[!0-9]*" Then
                    ' Any non-digit in the number skips the number lookup. An empty number does
                    ' not match this pattern and goes to GetID with nothing after "CUSTOMERNO=".
                    iCustNo = 0
                Else
                    iCustNo = GetID("SYSID", "s3CUSTOMER", "CUSTOMERNO=" & txtCustNo.Text, myDad)
                End If
                ' A failed number lookup falls back to an exact name match. When the name matches,
                ' its SYSID is copied into iCustNo, so later code has one id to use.
                If iCustNo = 0 Then
                    iCustName = GetID("SYSID", "s3CUSTOMER", "NAME='" & CheckString(txtCustName.Text) & "'", myDad)
                    If iCustName = 0 Then
                        bError = True
                        cMsgBoxOK("Ok", "The Customer No and Name isn't valid. Please check and re-enter.", "Customer Error", False, False)
                    Else
                        iCustNo = iCustName
                    End If

                Else
                    're-put the name in the txtbox from db (if it is different from input it may confuse the user).
                    txtCustName.Text = GetText("NAME", "s3CUSTOMER", "CUSTOMERNO=" & txtCustNo.Text, myDad)
                End If
            End If
        End If

        If bError = False Then
            If Trim(txtOrderNo.Text) = "" Then
                bError = True
                cMsgBoxOK("Ok", "You must choose a relevant Order No for the Customer.", "Order No Error", False, False)
            ElseIf txtOrderNo.Text Like "*[!0-9]*" Then
                bError = True
                cMsgBoxOK("Ok", "The Order No you have chosen for the Customer is not valid.", "Order No Error", False, False)
            Else
                'only orders from the last 12 months.
                Dim mySQL As String = ""
                Dim myOrdSQL As String = ""
                Dim myRS As New Recordset
                'check the order is for the customer
                If Trim(txtOrderNo.Text) <> "" Then
                    ' txtOrderNo has already passed the empty and digits-only tests, so this
                    ' condition always holds here and the order filter is always applied.
                    myOrdSQL = "AND s3ORDERS.SYSID=" & txtOrderNo.Text
                End If
                ' The order must belong to either resolved customer id, be dated within the last
                ' twelve months, and have the live or hold status. A missing match is reported
                ' with the same message as a non-numeric order number.
                mySQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3ORDERS.ORDDATE, s3SALESOUTLETS.NAME AS OUTLET, s3CUSTOMER.NAME " & _
                "FROM s3SALESOUTLETS RIGHT OUTER JOIN s3CUSTOMER ON s3SALESOUTLETS.SYSID = s3CUSTOMER.RETAILOUTLET RIGHT " & _
                "OUTER JOIN s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID WHERE (s3CUSTOMER.SYSID=" & iCustNo.ToString & " OR s3CUSTOMER.SYSID=" & iCustName.ToString & ") AND " & _
                "s3ORDERS.ORDDATE>='" & Format(Now.AddMonths(-12), "MM/dd/yyyy") & "' AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & "OR s3ORDERS.ORDSTATUS=" & cnstHOLDORDER & _
                ")" & myOrdSQL & " ORDER BY s3ORDERS.ORDDATE DESC"

                myRS.Open(mySQL, myDad.myConnection, 1, -1)

                If myRS.RecordCount < 1 Then
                    bError = True
                    cMsgBoxOK("Ok", "The Order No you have chosen for the Customer is not valid.", "Order No Error", False, False)
                End If

                myRS.Close()
            End If
        End If

        If bError = False Then
            If cboxReqType.Text = "" Then
                bError = True
                cMsgBoxOK("Ok", "You must Choose a Request Type for this Order.", "Request Type Error", False, False)
            End If
        End If

        If bError = False Then
            If Trim(txtcNotes.Text) = "" Then
                bError = True
                cMsgBoxOK("Ok", "You must enter Details of the Change for this Order.", "Details Error", False, False)
            End If
        End If

        ' Assigning to the function name sets its return value; the function returns when End
        ' Function is reached.
        CheckData = bError

    End Function

    'general purpose methods for updating and saving data.
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        'general method to update a record.
        Dim myUpdate As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere

        Dim myOleDbCmd As New OleDb.OleDbCommand
        With myOleDbCmd
            .CommandText = myUpdate
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Like UpdateData, this splices myValues raw, so text values must arrive already quoted and in
    ''' the same order as myFields.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        'general purpose method to save changes/save new record.
        Dim myInsert As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"

        Dim myOleDbCmd As New OleDb.OleDbCommand
        With myOleDbCmd
            .CommandText = myInsert
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' iCustName has to be zeroed as well as iCustNo, because the order query in CheckData matches
    ''' either id, and a leftover value would widen it.
    ''' </summary>
    Private Sub ResetData()
        iCustNo = 0
        iCustName = 0
        txtCustNo.Text = ""
        txtCustName.Text = ""
        txtCustRef.Text = ""
        txtOrderNo.Text = ""
        txtcNotes.Text = ""
        ' A SelectedIndex of -1 clears the combo's selection, so the "" test on cboxReqType.Text
        ' in CheckData applies to the next request.
        cboxReqType.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Draws the next job number by inserting a timestamped row into s3CUSTSERVICESEED and reading
    ''' back the identity it generated. It then deletes the row whose id is one lower, which keeps
    ''' the seed table from growing. For example, a new identity of 501 deletes row 500 and returns
    ''' 501.
    ''' </summary>
    Private Function GetNewCustServSeed(ByRef myMain As frmBellerophon) As Long
        Try
            Dim myCmd As OleDb.OleDbCommand
            Dim myCmd1 As OleDb.OleDbCommand
            Dim myCmd2 As OleDb.OleDbCommand
            Dim myInsert As String
            Dim myDel As String
            Dim myNewSysId As Integer = 0
            Dim myTime As String = Format(Now, "HH:mm")
            Dim myDate As String = Format(Now, "MM/dd/yyyy")

            myInsert = "INSERT INTO s3CUSTSERVICESEED (cIDDate,cIDTime) VALUES ('" & myDate & "','" & myTime & "')"
            myCmd = New OleDb.OleDbCommand(myInsert, myMain.myOleConnection)
            myCmd1 = New OleDb.OleDbCommand("SELECT @@IDENTITY from s3CUSTSERVICESEED", myMain.myOleConnection)

            myCmd.ExecuteScalar()
            ' SELECT @@IDENTITY is scoped to the connection, so it must run on the same
            ' myOleConnection as the insert, immediately afterwards.
            myNewSysId = myCmd1.ExecuteScalar

            myDel = "DELETE FROM s3CUSTSERVICESEED where cCUSTSEED=" & (myNewSysId - 1).ToString
            myCmd2 = New OleDb.OleDbCommand(myDel, myMain.myOleConnection)
            myCmd2.ExecuteScalar()

            GetNewCustServSeed = myNewSysId

        Catch Excep As Exception
            ' On failure the function returns the Long default of 0, and the caller then does not
            ' save the request.
            cMsgBoxOK("Ok", "Error Generating New Job No.", "Error", False, False)
        End Try
    End Function

    Private Sub txtOrderNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOrderNo.KeyDown
        ' KeyValue 13 is the Enter key, which runs the order-number lookup button as if it had
        ' been clicked.
        If e.KeyValue = 13 Then
            btnLUOrdNo.PerformClick()
        End If
    End Sub

    Private Sub txtOrderNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrderNo.KeyPress
        ' Setting Handled discards the typed character, so keys for which AllowNumber returns True
        ' never reach the box.
        Dim bCheck As Boolean = AllowNumber(e.KeyChar)
        If bCheck = True Then
            e.Handled = True
        Else
            Exit Sub
        End If

    End Sub

    Private Sub txtOrderNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrderNo.TextChanged

    End Sub

    Private Sub txtCustNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustNo.KeyDown
        ' Enter in the customer number box triggers the customer-number lookup.
        If e.KeyValue = 13 Then
            btnLUCustNo.PerformClick()
        End If
    End Sub

    Private Sub txtCustNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustNo.KeyPress
        ' This uses the same AllowNumber filter as the order number box: a True result suppresses
        ' the key.
        Dim bCheck As Boolean = AllowNumber(e.KeyChar)
        If bCheck = True Then
            e.Handled = True
        Else
            Exit Sub
        End If

    End Sub

    Private Sub txtCustNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustNo.TextChanged

    End Sub

    Private Sub txtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown
        ' The name box has no key filter, and Enter triggers the name lookup.
        If e.KeyValue = 13 Then
            btnLUCustName.PerformClick()
        End If
    End Sub

    Private Sub txtCustName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustName.TextChanged

    End Sub

    ''' <summary>
    ''' Builds "forename surname" from two single-column queries on s3STAFF. If either query throws,
    ''' a message box is shown and the result stays "", even when the forename was already read.
    ''' </summary>
    Private Function GetStaffName(ByVal myID As Long) As String
        Dim myCmd As New OleDb.OleDbCommand
        Dim myName As String = ""
        Dim myForename As String = ""
        Dim mySurname As String = ""

        Try

            myCmd.CommandText = "SELECT TOP 1 FORENAME FROM s3STAFF WHERE USERID=" & myID.ToString
            myCmd.Connection = myDad.myOleConnection
            ' The command object is reused for the second query. Only its CommandText changes; the
            ' Connection line that follows reassigns the same connection.
            myForename = CStr(myCmd.ExecuteScalar)

            myCmd.CommandText = "SELECT TOP 1 SURNAME FROM s3STAFF WHERE USERID=" & myID.ToString
            myCmd.Connection = myDad.myOleConnection
            mySurname = CStr(myCmd.ExecuteScalar)

            myName = myForename & " " & mySurname

        Catch
            cMsgBoxOK("Ok", "User Name Not Found.", "Error", False, False)
        End Try

        GetStaffName = myName

    End Function

#End Region

End Class
