' Saves new supplier records and edits to existing ones from the form's boxes into the s3SUPPLIERS
' table, and limits what can be typed into several boxes. SaveDetails and UpdateDetails follow the
' same chain: CheckDataFilledIn looks for required boxes that are blank, then CheckDuplicateData
' looks up the company name, code and account number, and only when every check passes is one SQL
' statement built and run. Lookups go through ADODB Recordsets on myDad.myConnection, while the
' insert and update run as OleDb commands on myDad.myOleConnection. After an insert the form moves
' into browse mode by swapping which buttons are visible, and it stores the new SYSID in lblSYSID
' and myCurrentRecNo. UpdateDetails later uses lblSYSID as its WHERE key. Holding the Next or
' Previous button enables a timer that calls MoveToSupplier on every tick.
Partial Public Class frmSuppliers
    Inherits System.Windows.Forms.Form

#Region "Private Subs & Funtions - Regarding frmSuppliers!!!!!!"

    ''' <summary>
    ''' This Subroutine is used to UpDate existing Supplier details.
    ''' </summary>
    Private Sub UpdateDetails()
        ' myExists receives the SYSID returned by CheckDuplicateData, which is 0 when no row
        ' matches, so any value above zero means another supplier already holds the value.
        Dim myExists As Long = 0
        Dim myErrorFlag As Boolean = False

        ' This check runs first because each later check is skipped once myErrorFlag is True;
        ' CheckDataFilledIn has already moved focus to the first blank required box.
        myErrorFlag = CheckDataFilledIn()

        If myErrorFlag = True Then
            s3GBCode.cMsgBoxOK("Ok", "There is a blank box that needs to be filled in. Please check all Dark Blue Box's for blank data.", "Supplier Details Error")
        End If

        'Checks to see if we have a new Suppliername first
        If myErrorFlag = False Then
            ' The duplicate lookup runs only when the name differs from myOldSuppName, so saving a
            ' record with its own unchanged name does not match itself. For example, old "Acme"
            ' and text "Acme" skips the lookup, while text "Acme Ltd" queries the table.
            If myOldSuppName <> txtSuppName.Text Then
                myExists = CheckDuplicateData("SYSID", "s3SUPPLIERS", "sCOMPANYNAME='" & s3GBCode.CheckString(txtSuppName.Text) & "'")
                If myExists > 0 Then
                    myErrorFlag = True
                    s3GBCode.cMsgBoxOK("Ok", "The Supplier Name you are trying to update already exists. Please enter another one.", "Supplier Name Error")
                    txtSuppName.Focus()
                    txtSuppName.SelectAll()
                End If
            End If
        End If

        'Checks to see if we have a new Suppliername code first
        If myErrorFlag = False Then
            ' Same rule as the name check, against myOldSuppCode, so an unchanged code is never
            ' looked up.
            If myOldSuppCode <> txtSuppCode.Text Then
                myExists = CheckDuplicateData("SYSID", "s3SUPPLIERS", "sCODE='" & s3GBCode.CheckString(txtSuppCode.Text) & "'")
                If myExists > 0 Then
                    myErrorFlag = True
                    s3GBCode.cMsgBoxOK("Ok", "The Supplier Code you are trying to update already exists. Please enter another one.", "Supplier Code Error")
                    txtSuppCode.Focus()
                    txtSuppCode.SelectAll()
                End If
            End If
        End If


        'Checks to see if we have a Account Number then a duplicate one
        If myErrorFlag = False Then
            ' The account number is optional: an empty box skips the check, so any number of
            ' suppliers may leave it blank.
            If txtAccNo.Text <> "" Then
                If myOldAccNo <> txtAccNo.Text Then
                    myExists = CheckDuplicateData("SYSID", "s3SUPPLIERS", "sACCOUNTNUMBER='" & s3GBCode.CheckString(txtAccNo.Text) & "'")
                    If myExists > 0 Then
                        myErrorFlag = True
                        s3GBCode.cMsgBoxOK("Ok", "The Supplier Account No you are trying to update already exists. Please enter another one.", "Supplier Account No Error")
                        txtAccNo.Focus()
                        txtAccNo.SelectAll()
                    End If

                End If
            End If
        End If

        ' This point is reached only when no check failed; each failed check set the flag and
        ' focused and selected the box that needs correcting.
        If myErrorFlag = False Then
            Try


                ' The statement runs on myDad.myOleConnection, not on the ADODB connection used by
                ' the lookups above.
                Dim objcmd As New OleDb.OleDbCommand
                Dim strSQL As String = ""


                ' Builds one UPDATE over every editable column. Text is passed through
                ' s3GBCode.CheckString or through Replace, which doubles single quotes so that
                ' O'Neil becomes O''Neil inside the quoted literal. Phone, fax and mobile are
                ' trimmed first. sLASTUPDBY is written unquoted from Str(myDad.UserId), and
                ' sLDATETIME is written as month, day, year, then 24-hour time. Checkboxes are
                ' stored as the text "True" or "False". SYSCURRENCIES is the id that GetID finds
                ' for the chosen abbreviation. The row is chosen by lblSYSID.Text.
                strSQL = "UPDATE s3SUPPLIERS SET " & _
                         "sCODE='" & s3GBCode.CheckString(txtSuppCode.Text) & "'," & _
                         "sCOMPANYNAME='" & s3GBCode.CheckString(txtSuppName.Text) & "'," & _
                         "sADDRESS1='" & s3GBCode.CheckString(txtAdd1.Text) & "'," & _
                         "sADDRESS2='" & s3GBCode.CheckString(txtAdd2.Text) & "'," & _
                         "sADDRESS3='" & s3GBCode.CheckString(txtAdd3.Text) & "'," & _
                         "sADDRESS4='" & s3GBCode.CheckString(txtAdd4.Text) & "'," & _
                         "sADDRESS5='" & s3GBCode.CheckString(txtAdd5.Text) & "'," & _
                         "sPOSTCODE='" & s3GBCode.CheckString(txtPostCode.Text) & "'," & _
                         "sCOUNTRY='" & Replace(cboxCountryCode.Text, "'", "''") & "'," & _
                         "sPHONE='" & Replace(Trim(txtTelno.Text), "'", "''") & "'," & _
                         "sFAX='" & Replace(Trim(txtFaxno.Text), "'", "''") & "'," & _
                         "sMOBILE='" & Replace(Trim(txtMobile.Text), "'", "''") & "'," & _
                         "sCONTACTTITLE='" & Replace(cboxTitle1.Text, "'", "''") & "'," & _
                         "sCONTACTFORENAME='" & s3GBCode.CheckString(txtContact1F.Text) & "'," & _
                         "sCONTACTSURNAME='" & s3GBCode.CheckString(txtContact1S.Text) & "'," & _
                         "sCONTACTJOB='" & s3GBCode.CheckString(txtContact1Job.Text) & "'," & _
                         "sCONTACT2FORENAME='" & s3GBCode.CheckString(txtContact2F.Text) & "'," & _
                         "sCONTACT2SURNAME='" & s3GBCode.CheckString(txtContact2S.Text) & "'," & _
                         "sCONTACT2TITLE='" & Replace(cboxTitle2.Text, "'", "''") & "'," & _
                         "sCONTACT2JOB='" & s3GBCode.CheckString(txtContact2Job.Text) & "'," & _
                         "sWEBSITE='" & s3GBCode.CheckString(txtWeb.Text) & "'," & _
                         "sEMAIL='" & s3GBCode.CheckString(txtEmail.Text) & "'," & _
                         "sACCOUNTNUMBER='" & s3GBCode.CheckString(txtAccNo.Text) & "'," & _
                         "sLASTUPDBY=" & Str(myDad.UserId) & "," & _
                         "sLDATETIME='" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & _
                         "sMINORDVALUE='" & Replace(txtMinOrdVal.Text, "'", "''") & "'," & _
                         "sPOCOVERNOTE='" & chkPOCover.Checked.ToString & "'," & _
                         "sCREDITLIMIT='" & Replace(txtCreditLimit.Text, "'", "''") & "'," & _
                         "SYSCURRENCIES=" & GetID("SYSCURRENCIES", "agCURRENCIES", "sABBR='" & Replace(cboxCurrency.Text, "'", "''") & "'").ToString & "," & _
                         "VATABLE='" & chkVatable.Checked.ToString & "'," & _
                         "bCREATESO='" & chkBellToBell.Checked.ToString & "'," & _
                         "bINTERNAL='" & chkInternal.Checked.ToString & "'" & _
                         " WHERE SYSID=" & lblSYSID.Text

                objcmd.CommandText = strSQL
                objcmd.Connection = myDad.myOleConnection
                ' ExecuteScalar runs the UPDATE and its return value is ignored. Any exception
                ' raised while building or running the statement, including one from GetID, falls
                ' to the Catch and shows a general message.
                objcmd.ExecuteScalar()

                s3GBCode.cMsgBoxOK("Ok", "The New Supplier Details were Updated.", "Update Confirmed")

            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error trying to Update the New Supplier Details.", "Error")

            End Try


        End If

    End Sub

    ''' <summary>
    ''' Only a return of 1 from cMsgBox, whose first button reads Yes, goes on to SaveDetails; the
    ''' data checks happen inside SaveDetails.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'check all data entered first

        If s3GBCode.cMsgBox("Yes", "No", "Save this New Supplier?", "Confirm Save") = 1 Then
            SaveDetails()
        End If

    End Sub


    ''' <summary>
    ''' This function checks to see if a value is already being used by another Supplier.
    ''' </summary>
    Private Function CheckDuplicateData(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String) As Long
        ' Builds SELECT TOP 1 myField FROM myTable WHERE myWhere. Callers pass a complete
        ' condition with its quoting already done. The result is the SYSID of the matching row, or
        ' 0 when nothing matches.
        Dim myReturnVal As Long = 0
        Dim objRs As New ADODB.Recordset
        Dim myStr As String = ""

        myStr = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        ' A forward-only cursor is enough because at most one row is read.
        objRs.Open(myStr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenForwardOnly)

        If objRs.RecordCount > 0 Then
            ' The field is read by the fixed name SYSID, which every caller here also passes as
            ' myField.
            myReturnVal = CLng(objRs.Fields("SYSID").Value)
        End If
        ' The recordset is closed before returning, so each lookup leaves no open recordset
        ' behind.
        objRs.Close()

        Return myReturnVal

    End Function

    ''' <summary>
    ''' This Function Checks that all the fields highlighted in dark blue are filled in before saving a record.
    ''' </summary>
    Private Function CheckDataFilledIn() As Boolean
        ' Walks the direct children of pCustomers. A control whose Tag is "1" counts as required,
        ' and the first such control with empty Text gets focus and ends the loop, so only one
        ' blank box is reported per attempt. Controls nested inside another container on
        ' pCustomers are not visited, because Controls lists direct children only. Returns True
        ' when a blank box was found.
        Dim myError As Boolean = False
        Dim mytotal As Short = 0
        Dim myControl As Control = Nothing
        For Each myControl In pCustomers.Controls()
            ' Tag is an Object compared with a string, so a control with no Tag, or any other tag,
            ' is not treated as required.
            If myControl.Tag = "1" Then
                If myControl.Text = "" Then
                    myControl.Focus()
                    myError = True
                    Exit For
                End If
            End If
        Next

        Return myError
    End Function

    ''' <summary>
    ''' This Subroutine is used to save new Supplier details.
    ''' </summary>
    Private Sub SaveDetails()
        ' Same flow as UpdateDetails, except that a new record has no old values, so the name and
        ' code lookups always run.
        Dim myExists As Long = 0
        Dim myErrorFlag As Boolean = False

        myErrorFlag = CheckDataFilledIn()

        If myErrorFlag = True Then
            s3GBCode.cMsgBoxOK("Ok", "There is a blank box that needs to be filled in. Please check all Dark Blue Box's for blank data.", "Supplier Details Error")
        End If

        'Checks to see if we have a new Suppliername first
        If myErrorFlag = False Then
            ' Runs without comparing to an old name, because any existing row with this name would
            ' be a clash for a new supplier.
            myExists = CheckDuplicateData("SYSID", "s3SUPPLIERS", "sCOMPANYNAME='" & s3GBCode.CheckString(txtSuppName.Text) & "'")
            If myExists > 0 Then
                myErrorFlag = True
                s3GBCode.cMsgBoxOK("Ok", "The Supplier Name you are trying to add already exists. Please enter another one.", "Supplier Name Error")
                txtSuppName.Focus()
                txtSuppName.SelectAll()
            End If
        End If

        'Checks to see if we have a new Supplier Code first
        If myErrorFlag = False Then
            myExists = CheckDuplicateData("SYSID", "s3SUPPLIERS", "sCODE='" & s3GBCode.CheckString(txtSuppCode.Text) & "'")
            If myExists > 0 Then
                myErrorFlag = True
                s3GBCode.cMsgBoxOK("Ok", "The Supplier Code you are trying to add already exists. Please enter another one.", "Supplier Code Error")
                txtSuppCode.Focus()
                txtSuppCode.SelectAll()
            End If
        End If



        'Checks to see if we have a Account Number then a duplicate one
        If myErrorFlag = False Then
            ' As in UpdateDetails, a blank account number is allowed and never looked up.
            If txtAccNo.Text <> "" Then
                myExists = CheckDuplicateData("SYSID", "s3SUPPLIERS", "sACCOUNTNUMBER='" & s3GBCode.CheckString(txtAccNo.Text) & "'")
                If myExists > 0 Then
                    myErrorFlag = True
                    s3GBCode.cMsgBoxOK("Ok", "The Supplier Account No you are trying to add already exists. Please enter another one.", "Supplier Account No Error")
                    txtAccNo.Focus()
                    txtAccNo.SelectAll()
                End If
            End If
        End If

        If myErrorFlag = False Then
            Try


                Dim objcmd As New OleDb.OleDbCommand
                Dim strSQL As String = ""
                ' The new SYSID comes from s3GBCode.GetNewSeed before the insert. The same string
                ' is written as the row's key and afterwards becomes lblSYSID, which is what a
                ' later update uses.
                Dim myNewSeed As Long = s3GBCode.GetNewSeed(myDad)
                Dim myRecNoStr As String = myNewSeed.ToString

                ' Each name in the column list pairs by position with a value in VALUES, so a new
                ' column needs its value added at the same position. SYSID, the two user ids and
                ' SYSCURRENCIES are unquoted numbers, and every other value is a quoted literal.
                ' The added-by and last-updated fields both get the current user and time,
                ' formatted month first as in UpdateDetails.
                strSQL = "INSERT INTO s3SUPPLIERS (" & _
                        "SYSID, " & _
                        "sCODE, " & _
                        "sCOMPANYNAME, " & _
                        "sADDRESS1, " & _
                        "sADDRESS2, " & _
                        "sADDRESS3, " & _
                        "sADDRESS4, " & _
                        "sADDRESS5, " & _
                        "sPOSTCODE, " & _
                        "sCOUNTRY, " & _
                        "sPHONE, " & _
                        "sFAX, " & _
                        "sMOBILE, " & _
                        "sCONTACTTITLE, " & _
                        "sCONTACTFORENAME, " & _
                        "sCONTACTSURNAME, " & _
                        "sCONTACTJOB, " & _
                        "sCONTACT2FORENAME, " & _
                        "sCONTACT2SURNAME, " & _
                        "sCONTACT2TITLE, " & _
                        "sCONTACT2JOB, " & _
                        "sWEBSITE, " & _
                        "sEMAIL, " & _
                        "sACCOUNTNUMBER, " & _
                        "sADDEDBY, " & _
                        "sADATETIME, " & _
                        "sLASTUPDBY, " & _
                        "sLDATETIME," & _
                        "sMINORDVALUE," & _
                        "sPOCOVERNOTE," & _
                        "sCREDITLIMIT," & _
                        "SYSCURRENCIES," & _
                        "VATABLE," & _
                        "bCREATESO," & _
                        "bINTERNAL" & _
                        ") VALUES (" & _
                        myRecNoStr & _
                        ",'" & s3GBCode.CheckString(txtSuppCode.Text) & _
                        "','" & s3GBCode.CheckString(txtSuppName.Text) & _
                        "','" & s3GBCode.CheckString(txtAdd1.Text) & _
                        "','" & s3GBCode.CheckString(txtAdd2.Text) & _
                        "','" & s3GBCode.CheckString(txtAdd3.Text) & _
                        "','" & s3GBCode.CheckString(txtAdd4.Text) & _
                        "','" & s3GBCode.CheckString(txtAdd5.Text) & _
                        "','" & s3GBCode.CheckString(txtPostCode.Text) & _
                        "','" & Replace(cboxCountryCode.Text, "'", "''") & _
                        "','" & Replace(Trim(txtTelno.Text), "'", "''") & _
                        "','" & Replace(Trim(txtFaxno.Text), "'", "''") & _
                        "','" & Replace(Trim(txtMobile.Text), "'", "''") & _
                        "','" & Replace(cboxTitle1.Text, "'", "''") & _
                        "','" & s3GBCode.CheckString(txtContact1F.Text) & _
                        "','" & s3GBCode.CheckString(txtContact1S.Text) & _
                        "','" & s3GBCode.CheckString(txtContact1Job.Text) & _
                        "','" & s3GBCode.CheckString(txtContact2F.Text) & _
                        "','" & s3GBCode.CheckString(txtContact2S.Text) & _
                        "','" & Replace(cboxTitle2.Text, "'", "''") & _
                        "','" & s3GBCode.CheckString(txtContact2Job.Text) & _
                        "','" & s3GBCode.CheckString(txtWeb.Text) & _
                        "','" & s3GBCode.CheckString(txtEmail.Text) & _
                        "','" & s3GBCode.CheckString(txtAccNo.Text) & _
                        "'," & Str(myDad.UserId) & _
                        ",'" & Format(Now, "MM/dd/yyyy HH:mm") & _
                        "'," & Str(myDad.UserId) & _
                        ",'" & Format(Now, "MM/dd/yyyy HH:mm") & _
                        "','" & Replace(txtMinOrdVal.Text, "'", "''") & _
                        "','" & chkPOCover.Checked.ToString & _
                        "','" & Replace(txtCreditLimit.Text, "'", "''") & _
                        "'," & GetID("SYSCURRENCIES", "agCURRENCIES", "sABBR='" & Replace(cboxCurrency.Text, "'", "''") & "'").ToString & _
                        ",'" & chkVatable.Checked.ToString & _
                        "','" & chkBellToBell.Checked.ToString & _
                        "','" & chkInternal.Checked.ToString & "')"


                objcmd.CommandText = strSQL
                objcmd.Connection = myDad.myOleConnection
                ' As in the update, the statement is run through ExecuteScalar and its result is
                ' not used.
                objcmd.ExecuteScalar()
                ' The count label is refreshed from s3GBCode.CondRecordCount over rows with SYSID
                ' above zero, so it includes the row just inserted.
                lblSuppCount.Text = "Supplier Records (" & s3GBCode.CondRecordCount(myDad, "s3SUPPLIERS", "SYSID>0").ToString & ")"
                s3GBCode.cMsgBoxOK("Ok", "The New Supplier Details were Saved.", "Save Confirmed")

                ' Moves the form into browse mode: Update, Previous and Next are shown, and Save
                ' and Cancel are hidden. Storing the new id in lblSYSID and myCurrentRecNo makes
                ' the next Update target this row.
                btnUpdate.Visible = True
                btnSave.Visible = False
                btnPrevious.Visible = True
                btnNext.Visible = True
                btnCancel.Visible = False
                lblSYSID.Text = myRecNoStr
                lblSUPPCODE.Text = txtSuppCode.Text
                myCurrentRecNo = CInt(lblSYSID.Text)

            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error trying to Save the New Supplier Details.", "Error")

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Marking every KeyPress as handled stops typed characters from reaching the box, so the title
    ''' can only be picked from the list.
    ''' </summary>
    Private Sub cboxTitle1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxTitle1.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxTitle2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxTitle2.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Allows a space, digits (Char.IsNumber) and backspace (character code 8), and blocks every
    ''' other character. For example, "0123 456" can be typed, but "+" or "-" is rejected.
    ''' </summary>
    Private Sub txtTelno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelno.KeyPress
        If e.KeyChar <> " " Then
            If Char.IsNumber(e.KeyChar) = False Then
                If Asc(e.KeyChar).ToString <> 8 Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character rule as the telephone box: space, digits and backspace only.
    ''' </summary>
    Private Sub txtFaxno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxno.KeyPress
        If e.KeyChar <> " " Then
            If Char.IsNumber(e.KeyChar) = False Then
                If Asc(e.KeyChar).ToString <> 8 Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character rule as the telephone box: space, digits and backspace only.
    ''' </summary>
    Private Sub txtMobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMobile.KeyPress
        If e.KeyChar <> " " Then
            If Char.IsNumber(e.KeyChar) = False Then
                If Asc(e.KeyChar).ToString <> 8 Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub txtMobile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMobile.TextChanged

    End Sub

    ''' <summary>
    ''' Allows digits, backspace (8) and one decimal point (46), but no space. A point is rejected
    ''' when the text already contains one. For example, with "12.5" a second "." is blocked because
    ''' InStr returns 3, even if the selection that would be replaced holds that point.
    ''' </summary>
    Private Sub txtTurnOver_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTurnOver.KeyPress
        Dim myIdx As Integer
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                e.Handled = True
            ElseIf Asc(e.KeyChar).ToString = 46 Then
                myIdx = InStr(1, txtTurnOver.Text, ".")
                If myIdx > 0 Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same digits, backspace and single decimal point rule as txtTurnOver, checked against this
    ''' box's own text.
    ''' </summary>
    Private Sub txtTurnOverYTD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTurnOverYTD.KeyPress
        Dim myIdx As Integer
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                e.Handled = True
            ElseIf Asc(e.KeyChar).ToString = 46 Then
                myIdx = InStr(1, txtTurnOverYTD.Text, ".")
                If myIdx > 0 Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' While the button is held, tForward stays enabled, and MouseUp disables it. How many records
    ''' are stepped depends on how many ticks fire before release.
    ''' </summary>
    Private Sub btnNext_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnNext.MouseDown
        tForward.Enabled = True
    End Sub

    Private Sub btnNext_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnNext.MouseUp
        tForward.Enabled = False
    End Sub

    ''' <summary>
    ''' Each tick moves one step forward, passing "&gt;" and "ASC" to MoveToSupplier; tBackWard
    ''' passes the mirror pair.
    ''' </summary>
    Private Sub tForward_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tForward.Tick
        MoveToSupplier(">", "ASC")
    End Sub

    ''' <summary>
    ''' Same press-and-hold pattern as btnNext, driving tBackWard.
    ''' </summary>
    Private Sub btnPrevious_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrevious.MouseDown
        tBackWard.Enabled = True
    End Sub

    Private Sub btnPrevious_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrevious.MouseUp
        tBackWard.Enabled = False
    End Sub

    Private Sub tBackWard_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tBackWard.Tick
        MoveToSupplier("<", "DESC")
    End Sub

    Private Sub cboxTitle1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxTitle1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The search needs more than two non-blank characters, because the post code text is used as a
    ''' prefix. Typing "XY1" queries PCD LIKE 'XY1%', sorted by post code. The columns of the picker
    ''' ListView follow the SELECT order: post code, street, locality, town, county.
    ''' </summary>
    Private Sub btnFindPCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPCode.Click
        If Len(Trim(txtPostCode.Text)) > 2 Then
            Try
                Cursor.Current = Cursors.WaitCursor
                Dim mySQL As String = "SELECT PCD,STR,DLO,TWN,CTT FROM s3UKPOST WHERE PCD LIKE '" & Replace(Trim(txtPostCode.Text), "'", "''") & "%' ORDER BY PCD ASC"
                Dim myLsv As New Windows.Forms.ListView
                myLsv.Columns.Add("Post Code", 20, HorizontalAlignment.Left)
                myLsv.Columns.Add("Street", 30, HorizontalAlignment.Left)
                myLsv.Columns.Add("Locality", 30, HorizontalAlignment.Left)
                myLsv.Columns.Add("Town", 30, HorizontalAlignment.Left)
                myLsv.Columns.Add("County", 30, HorizontalAlignment.Left)
                ' s3GBCode.DbPicker is handed the query and the column layout, and it returns a
                ' ListView whose items carry the user's ticks.
                Dim myLsv1 As Windows.Forms.ListView = s3GBCode.DbPicker("Tick a Code or Click Ok to Exit", myDad.myConnection, myLsv, mySQL, False)
                Cursor.Current = Cursors.Default
                If myLsv1.Items.Count > 0 Then
                    Dim i As Integer = 0
                    Dim n As Integer = -1
                    ' The loop runs to the end, so when several rows are ticked, the last ticked
                    ' row wins. When none is ticked, n stays -1 and the address boxes are left
                    ' unchanged.
                    For i = 0 To myLsv1.Items.Count - 1
                        If myLsv1.Items(i).Checked = True Then
                            n = i
                        End If
                    Next i
                    If n > -1 Then
                        ' The boxes are cleared before being filled, so if reading a subitem
                        ' throws, the boxes stay partly blank. txtAdd1 is never touched by the
                        ' lookup.
                        txtAdd2.Text = ""
                        txtAdd3.Text = ""
                        txtAdd4.Text = ""
                        txtAdd5.Text = ""
                        txtPostCode.Text = ""

                        ' Subitems 1 to 4 are street, locality, town and county, and subitem 0 is
                        ' the post code, matching the SELECT column order.
                        txtAdd2.Text = myLsv1.Items(n).SubItems(1).Text
                        txtAdd3.Text = myLsv1.Items(n).SubItems(2).Text
                        txtAdd4.Text = myLsv1.Items(n).SubItems(3).Text
                        txtAdd5.Text = myLsv1.Items(n).SubItems(4).Text
                        txtPostCode.Text = myLsv1.Items(n).SubItems(0).Text
                    End If

                Else
                    s3GBCode.cMsgBoxOK("Ok", "The Post Code was not Found.", "Post Code Not Found")
                End If
                ' Both the template ListView and the returned one are disposed only on the success
                ' path.
                myLsv1.Dispose()
                myLsv.Dispose()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Populating List of Post Codes.", "Error")
            End Try
        Else
            s3GBCode.cMsgBoxOK("Ok", "Please Enter more Post Code letters to search on as there will be to many results returned.", "Error")
        End If

    End Sub

    ''' <summary>
    ''' Pressing Enter in the post code box runs the same lookup as clicking Find.
    ''' </summary>
    Private Sub txtPostCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPostCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnFindPCode.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Same digits, backspace and single decimal point rule as txtTurnOver. The text is later
    ''' written quoted into sMINORDVALUE.
    ''' </summary>
    Private Sub txtMinOrdVal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinOrdVal.KeyPress
        Dim myIdx As Integer
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                e.Handled = True
            ElseIf Asc(e.KeyChar).ToString = 46 Then
                myIdx = InStr(1, txtMinOrdVal.Text, ".")
                If myIdx > 0 Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub
    Private Sub txtMinOrdVal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinOrdVal.TextChanged

    End Sub

    Private Sub txtTelno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelno.TextChanged

    End Sub

    ''' <summary>
    ''' Same numeric rule again; the text is later written quoted into sCREDITLIMIT.
    ''' </summary>
    Private Sub txtCreditLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCreditLimit.KeyPress
        Dim myIdx As Integer
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                e.Handled = True
            ElseIf Asc(e.KeyChar).ToString = 46 Then
                myIdx = InStr(1, txtCreditLimit.Text, ".")
                If myIdx > 0 Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click

    End Sub

    ''' <summary>
    ''' Typed characters are swallowed, so the country comes only from the list.
    ''' </summary>
    Private Sub cboxCountryCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxCountryCode.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxCountryCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCountryCode.SelectedIndexChanged

    End Sub

    Private Sub cboxCurrency_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCurrency.DropDown
        ' The list is rebuilt from the database each time it opens, so currencies added elsewhere
        ' show up without reopening the form.
        PopCurrencies()
    End Sub

    Private Sub PopCurrencies()
        Dim objRs As New ADODB.Recordset
        Dim myStr As String = ""

        ' Lists every currency ordered by sABBR. The chosen abbreviation is turned into the
        ' SYSCURRENCIES id by GetID during save and update.
        myStr = "SELECT * FROM agCURRENCIES ORDER BY sABBR ASC"
        objRs.Open(myStr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenForwardOnly)
        ' Items are cleared before refilling, so opening the list repeatedly never doubles the
        ' entries; when the table is empty, the list stays empty.
        cboxCurrency.Items.Clear()
        If objRs.RecordCount > 0 Then
            objRs.MoveFirst()
            Do While Not objRs.EOF
                cboxCurrency.Items.Add(objRs.Fields("sABBR").Value)
                objRs.MoveNext()
            Loop

        End If
        objRs.Close()
    End Sub

    Private Sub cboxCurrency_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCurrency.DropDownClosed

    End Sub

    Private Sub cboxCurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxCurrency.KeyDown

    End Sub

    ''' <summary>
    ''' Typing is blocked, so the currency text comes from the list or from code. This keeps it an
    ''' abbreviation that GetID can match in agCURRENCIES.
    ''' </summary>
    Private Sub cboxCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxCurrency.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxCurrency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCurrency.SelectedIndexChanged

    End Sub

    Private Sub cboxTitle2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxTitle2.SelectedIndexChanged

    End Sub

#End Region

End Class
