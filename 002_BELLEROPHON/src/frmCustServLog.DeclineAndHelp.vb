' Sends a refusal email for a logged change request and attaches hover help to every control on
' the form. On load, all controls, including nested ones, get a MouseHover handler that shows help
' keyed by form name and control name, titled with the control's text. Declining looks up the
' person who logged the job from the job number, then their email and department. It builds the
' message from the form's fields and also sends a copy when that department is COMMERCIAL.
Partial Public Class frmCustServLog
    Inherits System.Windows.Forms.Form

    Private Sub btnDecline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecline.Click
        If cMsgBox("Yes", "No", "Continue to Send Refusal Email to " & lblLoggedBy.Text & "?", "Please Confirm") = vbOK Then
            Try
                Dim ID, USERID, DEPT, WORKDEPT, EMAIL, SUBJECT, BODY As String
                Dim UseFinEmail As Boolean = False
                ' Val turns non-numeric job text into a number, so "12A" becomes 12 and blank text
                ' becomes 0.
                ID = GetID("cLOGGEDBY", "s3CUSTSERVICE", "cJOBNO=" & Val(txtJobNo.Text), myDad).ToString
                EMAIL = GetText("EMAIL", "s3STAFF", "USERID=" & ID, myDad)

                DEPT = GetText("DEPARTMENT", "s3STAFF", "USERID=" & ID, myDad).ToString
                ' The staff DEPARTMENT value is a SYSID that is resolved here to the department
                ' name.
                WORKDEPT = GetText("DEPARTMENT", "s3STAFFDEPARTMENTS", "SYSID=" & DEPT, myDad).ToString


                If WORKDEPT = "COMMERCIAL" Then UseFinEmail = True
                SUBJECT = "Change Request Refusal (SO" & txtOrderNo.Text & ")"
                BODY = "The Change Request that you logged (" & lblDate.Text & " Job No " & txtJobNo.Text & ") has been Refused." & vbNewLine
                BODY &= "Customer: " & txtCustName.Text & vbNewLine
                BODY &= "Cust Ref: " & txtCustRef.Text & vbNewLine & vbNewLine
                BODY &= txtNotes.Text
                ' Without an email address nothing is sent, not even the COMMERCIAL copy.
                If EMAIL <> "" Then
                    SendEmail(cnstCustServicesEmail, EMAIL, SUBJECT, BODY)
                    ' The copy goes out only after the main send, and an error in either one lands
                    ' in the Catch below.
                    If UseFinEmail = True Then SendCopyEmail(txtOrderNo.Text, txtJobNo.Text, BODY, SUBJECT)
                    cMsgBoxOK("Ok", "Refusal Email Sent.", "Success")
                Else
                    cMsgBoxOK("Ok", "The User who Logged this Job doesn't have an Email Address setup in the system.", "Email Problem")
                End If
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Sending the Email. Please contact Support.", "Error")
            End Try
        End If
    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Message As String
        Try
            ' The sender is late bound, so a control without a Text member falls back to "Help".
            Message = sender.text
        Catch
            Message = "Help"
        End Try
        If Message = "" Then Message = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, Message)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each Cont As Control In ParentCont.Controls
            ' Recursing first means children at any depth get the hover handler as well.
            If Cont.Controls.Count > 0 Then ItterateControls(Cont)
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp
            Catch
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
