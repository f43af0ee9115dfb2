' Saves the supplier form's data to the s3SUPPLIERS table and guards what the user can type into
' it. SaveDetails inserts a new row under a freshly seeded SYSID. UpdateDetails rewrites the row
' whose SYSID is shown in lblSYSID. Both read the same four option checkboxes, put defaults into
' blank numeric, country and currency fields, bind the field values as positional OleDb
' parameters, and then call ShowDetails to refresh the form. The update button first runs
' CheckUpdateDetails, which rejects blank names or codes, and uses CheckDuplicateData over the
' ADODB connection to reject codes or account numbers already in the table. KeyPress handlers
' filter keystrokes in the numeric and phone fields.
Imports System.Data.OleDb
Imports ADODB


Partial Public Class frmSupps
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Custom Functions"


    ''' <summary>
    ''' Inserts the form contents as a new supplier. On success it points lblSYSID and
    ''' myCurrentRecNo at the new row and enables btnUpdate, so later updates target that row. Any
    ''' exception is caught and shown as a generic message box, and the form state is left as it
    ''' was.
    ''' </summary>
    Private Sub SaveDetails()
        Try
            Dim supptelesales As Boolean = False
            Dim suppvatable As Boolean = False
            Dim suppinternal As Boolean = False
            Dim suppcreateso As Boolean = False

            ' The checklist order is fixed: index 0 is telesales, 1 is VAT-able, 2 is create-SO
            ' and 3 is internal. Reordering clbSuppOpts items would silently swap the stored
            ' flags.
            If clbSuppOpts.Items(0).CheckState = CheckState.Checked Then
                supptelesales = True
            End If
            If clbSuppOpts.Items(1).CheckState = CheckState.Checked Then
                suppvatable = True
            End If
            If clbSuppOpts.Items(2).CheckState = CheckState.Checked Then
                suppcreateso = True
            End If
            If clbSuppOpts.Items(3).CheckState = CheckState.Checked Then
                suppinternal = True
            End If
            ' Blank values are written back into the controls themselves, so the user sees the
            ' defaults. Country and currency fall back to the rows flagged as home code and home
            ' currency.
            If Trim(txtMinOrdVal.Text) = "" Then txtMinOrdVal.Text = "0"
            If Trim(txtCreditLimit.Text) = "" Then txtCreditLimit.Text = "0"
            If Trim(cboxCountryCode.Text) = "" Then cboxCountryCode.Text = s3GBCode.GetText("cCODE", "s3COUNTRYCODES", "cHOMECODE='True'", myDad)
            If Trim(cboxCurrency.Text) = "" Then cboxCurrency.Text = s3GBCode.GetText("sABBR", "agCURRENCIES", "bHOMECURR='True'", myDad)

            Dim myCMD As New OleDb.OleDbCommand
            Dim myOutput As String = ""
            ' The new SYSID comes from GetNewSeed and is concatenated into the SQL rather than
            ' bound as a parameter.
            Dim mySeed As Long = s3GBCode.GetNewSeed(myDad)
            Dim myuniqueid As String = mySeed.ToString
            ' OleDb binds "?" placeholders by position, not by name. The 31 AddWithValue calls
            ' below must follow exactly the order of the "?" marks here. SYSID, sADDEDBY,
            ' sLASTUPDBY and SYSCURRENCIES are literals, so they take no parameter. The currency
            ' text has single quotes doubled before it is used in the GetID lookup.
            myOutput = "INSERT INTO s3SUPPLIERS (SYSID, sCODE, sCOMPANYNAME, sADDRESS1, " & _
                        "sADDRESS2, sADDRESS3, sADDRESS4, sADDRESS5, sPOSTCODE, sCOUNTRY, sPHONE, " & _
                        "sFAX, sMOBILE, sCONTACTTITLE, sCONTACTFORENAME, sCONTACTSURNAME, " & _
                        "sCONTACTJOB, sCONTACT2FORENAME, sCONTACT2SURNAME, sCONTACT2TITLE, " & _
                        "sCONTACT2JOB, sWEBSITE, sEMAIL, sACCOUNTNUMBER, sADDEDBY, " & _
                        "sADATETIME, sLASTUPDBY, sLDATETIME,sMINORDVALUE,sPOCOVERNOTE," & _
                        "sCREDITLIMIT,SYSCURRENCIES,VATABLE,bCREATESO,bINTERNAL" & _
                        ") VALUES (" & myuniqueid & ",?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?," & Str(myDad.UserId) & ",?," & Str(myDad.UserId) & ",?,?,?,?," & s3GBCode.GetID("SYSCURRENCIES", "agCURRENCIES", "sABBR='" & Replace(cboxCurrency.Text, "'", "''") & "'", myDad).ToString & ",?,?,?)"
            myCMD.CommandText = myOutput
            myCMD.Parameters.AddWithValue("?", txtSuppCode.Text)
            myCMD.Parameters.AddWithValue("?", txtSuppName.Text)
            myCMD.Parameters.AddWithValue("?", txtAdd1.Text)
            myCMD.Parameters.AddWithValue("?", txtAdd2.Text)
            myCMD.Parameters.AddWithValue("?", txtAdd3.Text)
            myCMD.Parameters.AddWithValue("?", txtAdd4.Text)
            myCMD.Parameters.AddWithValue("?", txtAdd5.Text)
            myCMD.Parameters.AddWithValue("?", txtPostCode.Text)
            myCMD.Parameters.AddWithValue("?", cboxCountryCode.Text)
            myCMD.Parameters.AddWithValue("?", Trim(txtTelNo.Text))
            myCMD.Parameters.AddWithValue("?", Trim(txtFaxNo.Text))
            myCMD.Parameters.AddWithValue("?", Trim(txtMobile.Text))
            myCMD.Parameters.AddWithValue("?", cboxTitle1.Text)
            myCMD.Parameters.AddWithValue("?", txtContact1F.Text)
            myCMD.Parameters.AddWithValue("?", txtContact1S.Text)
            myCMD.Parameters.AddWithValue("?", txtContact1Job.Text)
            myCMD.Parameters.AddWithValue("?", txtContact2F.Text)
            myCMD.Parameters.AddWithValue("?", txtContact2S.Text)
            myCMD.Parameters.AddWithValue("?", cboxTitle2.Text)
            myCMD.Parameters.AddWithValue("?", txtContact2Job.Text)
            myCMD.Parameters.AddWithValue("?", txtWebsite.Text)
            myCMD.Parameters.AddWithValue("?", txtEmail.Text)
            myCMD.Parameters.AddWithValue("?", txtAccNo.Text)
            ' The same month-first timestamp string fills both sADATETIME and sLDATETIME, so a new
            ' row starts with equal added and last-updated times.
            myCMD.Parameters.AddWithValue("?", Format(Now, "MM/dd/yyyy HH:mm"))
            myCMD.Parameters.AddWithValue("?", Format(Now, "MM/dd/yyyy HH:mm"))
            myCMD.Parameters.AddWithValue("?", txtMinOrdVal.Text)
            ' This sits in the sPOCOVERNOTE slot, so the telesales checkbox is stored in that
            ' column. All flags are stored as the text "True" or "False".
            myCMD.Parameters.AddWithValue("?", supptelesales.ToString)
            myCMD.Parameters.AddWithValue("?", txtCreditLimit.Text)
            myCMD.Parameters.AddWithValue("?", suppvatable.ToString)
            myCMD.Parameters.AddWithValue("?", suppcreateso.ToString)
            myCMD.Parameters.AddWithValue("?", suppinternal.ToString)
            myCMD.Connection = myDad.myOleConnection
            ' ExecuteScalar is used for the INSERT. Its return value is ignored, and only a thrown
            ' error signals failure.
            myCMD.ExecuteScalar()
            ' Recounts rows with SYSID>0 after the insert so the label includes the new supplier.
            lblSuppCount.Text = "Supplier Records (" & s3GBCode.CondRecordCount(myDad, "s3SUPPLIERS", "SYSID>0").ToString & ")"

            lblSYSID.Text = myuniqueid
            lblSUPPCODE.Text = txtSuppCode.Text
            ' CInt on the label text means a seed above Integer range would throw here, after the
            ' row is already inserted.
            myCurrentRecNo = CInt(lblSYSID.Text)
            ShowDetails()

            btnUpdate.Enabled = True
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error trying to Save the New Supplier Details.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the SYSID of the first row matching myWhere, or 0 when none matches. It always reads
    ''' the SYSID field whatever myField names, so callers must select SYSID. myWhere is
    ''' concatenated as is, so callers must escape values first, as CheckUpdateDetails does with
    ''' CheckString.
    ''' </summary>
    Private Function CheckDuplicateData(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String) As Long
        CheckDuplicateData = 0
        Dim myOutput As String = ""
        Dim myCheckVal As New ADODB.Recordset
        myOutput = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        ' A static cursor is opened so that RecordCount reports the real row count. A forward-only
        ' ADO cursor reports -1, which would never pass the check below.
        myCheckVal.Open(myOutput, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
        If myCheckVal.RecordCount > 0 Then
            CheckDuplicateData = CLng(myCheckVal.Fields("SYSID").Value)
        End If
        myCheckVal.Close()
    End Function
#End Region

    Private Sub txtCreditLimit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCreditLimit.EditValueChanged
    End Sub
    Private Sub txtCreditLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCreditLimit.KeyPress
        ' When the helper returns True the keystroke is marked handled and discarded. Sender is
        ' passed so the helper can see the current text.
        If s3GBCode.AllowNumberAnd1DecPoint(e.KeyChar, sender) Then e.Handled = True
    End Sub
    Private Sub txtMinOrdVal_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinOrdVal.EditValueChanged
    End Sub
    Private Sub txtMinOrdVal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinOrdVal.KeyPress
        If s3GBCode.AllowNumberAnd1DecPoint(e.KeyChar, sender) Then e.Handled = True
    End Sub
    Private Sub txtTelNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelNo.EditValueChanged
    End Sub
    Private Sub txtTelNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress
        ' Spaces are always let through in phone fields. Every other character is accepted or
        ' discarded by AllowNumber, as in the fax and mobile handlers below.
        If e.KeyChar <> " " Then
            If s3GBCode.AllowNumber(e.KeyChar) Then e.Handled = True
        End If
    End Sub
    Private Sub txtFaxNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFaxNo.EditValueChanged
    End Sub
    Private Sub txtFaxNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
        If e.KeyChar <> " " Then
            If s3GBCode.AllowNumber(e.KeyChar) Then e.Handled = True
        End If
    End Sub
    Private Sub txtMobile_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobile.EditValueChanged
    End Sub
    Private Sub txtMobile_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMobile.KeyPress
        If e.KeyChar <> " " Then
            If s3GBCode.AllowNumber(e.KeyChar) Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' CheckUpdateDetails returns True on a validation failure, so only a clean check reaches the
    ''' prompt. cMsgBox returning 1 means the first button ("Yes") was chosen.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If CheckUpdateDetails() = False Then
            If s3GBCode.cMsgBox("Yes", "No", "Update the Supplier Details?", "Please Confirm", False, False) = 1 Then
                UpdateDetails()
            End If
        End If
    End Sub

#Region "Update Database"
    ''' <summary>
    ''' Rewrites every editable column of the row identified by lblSYSID. sADDEDBY and sADATETIME
    ''' are not in the SET list, so the original creator and creation time are kept. There are 30
    ''' positional parameters, one fewer than the insert, because only sLDATETIME gets a timestamp.
    ''' Errors are caught and reported the same way as in SaveDetails.
    ''' </summary>
    Private Sub UpdateDetails()
        Try
            Dim supptelesales As Boolean = False
            Dim suppvatable As Boolean = False
            Dim suppinternal As Boolean = False
            Dim suppcreateso As Boolean = False

            If clbSuppOpts.Items(0).CheckState = CheckState.Checked Then
                supptelesales = True
            End If
            If clbSuppOpts.Items(1).CheckState = CheckState.Checked Then
                suppvatable = True
            End If
            If clbSuppOpts.Items(2).CheckState = CheckState.Checked Then
                suppcreateso = True
            End If
            If clbSuppOpts.Items(3).CheckState = CheckState.Checked Then
                suppinternal = True
            End If
            ' Defaults are applied exactly as in SaveDetails, so an update never writes a blank
            ' numeric field, country or currency.
            If Trim(txtMinOrdVal.Text) = "" Then txtMinOrdVal.Text = "0"
            If Trim(txtCreditLimit.Text) = "" Then txtCreditLimit.Text = "0"
            If Trim(cboxCountryCode.Text) = "" Then cboxCountryCode.Text = s3GBCode.GetText("cCODE", "s3COUNTRYCODES", "cHOMECODE='True'", myDad)
            If Trim(cboxCurrency.Text) = "" Then cboxCurrency.Text = s3GBCode.GetText("sABBR", "agCURRENCIES", "bHOMECURR='True'", myDad)

            Dim myProdCMD As New OleDb.OleDbCommand
            Dim myOutput As String = ""
            ' The WHERE clause takes lblSYSID.Text as literal SQL, so the label must hold a
            ' numeric SYSID before this runs. The currency ID is resolved and inlined the same way
            ' as in the insert.
            myOutput = "UPDATE s3SUPPLIERS SET sCODE=?,sCOMPANYNAME=?,sADDRESS1=?,sADDRESS2=?,sADDRESS3=?,sADDRESS4=?,sADDRESS5=?,sPOSTCODE=?,sCOUNTRY=?,sPHONE=?,sFAX=?,sMOBILE=?,sCONTACTTITLE=?,sCONTACTFORENAME=?,sCONTACTSURNAME=?,sCONTACTJOB=?,sCONTACT2FORENAME=?,sCONTACT2SURNAME=?,sCONTACT2TITLE=?,sCONTACT2JOB=?,sWEBSITE=?,sEMAIL=?,sACCOUNTNUMBER=?,sLASTUPDBY=" & Str(myDad.UserId) & ",sLDATETIME=?,sMINORDVALUE=?,sPOCOVERNOTE=?,sCREDITLIMIT=?,SYSCURRENCIES=" & s3GBCode.GetID("SYSCURRENCIES", "agCURRENCIES", "sABBR='" & Replace(cboxCurrency.Text, "'", "''") & "'", myDad).ToString & ",VATABLE=?,bCREATESO=?,bINTERNAL=? WHERE SYSID=" & lblSYSID.Text
            myProdCMD.CommandText = myOutput
            myProdCMD.Parameters.AddWithValue("?", txtSuppCode.Text)
            myProdCMD.Parameters.AddWithValue("?", txtSuppName.Text)
            myProdCMD.Parameters.AddWithValue("?", txtAdd1.Text)
            myProdCMD.Parameters.AddWithValue("?", txtAdd2.Text)
            myProdCMD.Parameters.AddWithValue("?", txtAdd3.Text)
            myProdCMD.Parameters.AddWithValue("?", txtAdd4.Text)
            myProdCMD.Parameters.AddWithValue("?", txtAdd5.Text)
            myProdCMD.Parameters.AddWithValue("?", txtPostCode.Text)
            myProdCMD.Parameters.AddWithValue("?", cboxCountryCode.Text)
            myProdCMD.Parameters.AddWithValue("?", Trim(txtTelNo.Text))
            myProdCMD.Parameters.AddWithValue("?", Trim(txtFaxNo.Text))
            myProdCMD.Parameters.AddWithValue("?", Trim(txtMobile.Text))
            myProdCMD.Parameters.AddWithValue("?", cboxTitle1.Text)
            myProdCMD.Parameters.AddWithValue("?", txtContact1F.Text)
            myProdCMD.Parameters.AddWithValue("?", txtContact1S.Text)
            myProdCMD.Parameters.AddWithValue("?", txtContact1Job.Text)
            myProdCMD.Parameters.AddWithValue("?", txtContact2F.Text)
            myProdCMD.Parameters.AddWithValue("?", txtContact2S.Text)
            myProdCMD.Parameters.AddWithValue("?", cboxTitle2.Text)
            myProdCMD.Parameters.AddWithValue("?", txtContact2Job.Text)
            myProdCMD.Parameters.AddWithValue("?", txtWebsite.Text)
            myProdCMD.Parameters.AddWithValue("?", txtEmail.Text)
            myProdCMD.Parameters.AddWithValue("?", txtAccNo.Text)
            myProdCMD.Parameters.AddWithValue("?", Format(Now, "MM/dd/yyyy HH:mm"))
            myProdCMD.Parameters.AddWithValue("?", txtMinOrdVal.Text)
            ' Telesales again maps to sPOCOVERNOTE. The order from here must match VATABLE,
            ' bCREATESO, bINTERNAL in the SET list.
            myProdCMD.Parameters.AddWithValue("?", supptelesales.ToString)
            myProdCMD.Parameters.AddWithValue("?", txtCreditLimit.Text)
            myProdCMD.Parameters.AddWithValue("?", suppvatable.ToString)
            myProdCMD.Parameters.AddWithValue("?", suppcreateso.ToString)
            myProdCMD.Parameters.AddWithValue("?", suppinternal.ToString)
            myProdCMD.Connection = myDad.myOleConnection
            myProdCMD.ExecuteScalar()
            ShowDetails()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error trying to Update the Supplier Details.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True as soon as the first rule fails, after showing a message and focusing and
    ''' selecting the offending field. Later checks are skipped by the repeated CheckUpdateDetails =
    ''' False guards. The order is name, then code, then code uniqueness, then account-number
    ''' uniqueness.
    ''' </summary>
    Private Function CheckUpdateDetails() As Boolean
        CheckUpdateDetails = False
        ' Holds the SYSID of a clashing row, or 0 when no clash is found.
        Dim myErrNo As Long = 0
        If Trim(txtSuppName.Text) = "" Then
            CheckUpdateDetails = True
            s3GBCode.cMsgBoxOK("Ok", "The Supplier Name cannot be blank.", "Informaton", False, False)
            txtSuppName.Focus()
            txtSuppName.SelectAll()
        End If
        If CheckUpdateDetails = False Then
            If Trim(txtSuppCode.Text) = "" Then
                CheckUpdateDetails = True
                s3GBCode.cMsgBoxOK("Ok", "The Supplier Code cannot be blank.", "Informaton", False, False)
                txtSuppCode.Focus()
                txtSuppCode.SelectAll()
            End If
        End If
        If CheckUpdateDetails = False Then
            ' The duplicate lookup runs only when the code differs from myOldSuppCode. This stops
            ' an unchanged record from matching itself. For example, changing "ABC" to "ABD" while
            ' another row holds "ABD" returns that row's SYSID, which is above 0, so validation
            ' fails.
            If myOldSuppCode <> txtSuppCode.Text Then
                myErrNo = CheckDuplicateData("SYSID", "s3SUPPLIERS", "sCODE='" & s3GBCode.CheckString(txtSuppCode.Text) & "'")
                If myErrNo > 0 Then
                    CheckUpdateDetails = True
                    s3GBCode.cMsgBoxOK("Ok", "The Supplier Code you are trying to update already exists. Please enter another one.", "Supplier Code Error", False, False)
                    txtSuppCode.Focus()
                    txtSuppCode.SelectAll()
                End If
            End If
        End If
        If CheckUpdateDetails = False Then
            ' A blank account number skips the uniqueness check, so any number of suppliers may
            ' have no account number. Otherwise the check mirrors the code check, using
            ' myOldAccNo.
            If txtAccNo.Text <> "" Then
                If myOldAccNo <> txtAccNo.Text Then
                    myErrNo = CheckDuplicateData("SYSID", "s3SUPPLIERS", "sACCOUNTNUMBER='" & s3GBCode.CheckString(txtAccNo.Text) & "'")
                    If myErrNo > 0 Then
                        CheckUpdateDetails = True
                        s3GBCode.cMsgBoxOK("Ok", "The Supplier Account No you are trying to update already exists. Please enter another one.", "Supplier Account No Error", False, False)
                        txtAccNo.Focus()
                        txtAccNo.SelectAll()
                    End If
                End If
            End If
        End If
    End Function
#End Region

End Class
