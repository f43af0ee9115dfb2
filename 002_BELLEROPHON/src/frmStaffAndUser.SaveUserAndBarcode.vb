' Manages the user account linked to a staff member, and prints a barcode for that user's login.
' Saving checks the licence limit, validates, asks for confirmation, writes the s3USER and
' s3USERCUSTOM rows, and links the staff row. It then creates a server login on a separate
' connection pair opened on a throwaway form instance. Updating rewrites the user row and then
' alters that login's password. A failure in a login step does not undo the rows already written.
Imports System.Data.OleDb


Partial Public Class frmStaffAndUser
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Creates a new user when the licence limit allows it. A validation message or a No answer
    ''' stops before any write. If an application-table write fails, the method leaves without
    ''' attempting the server login.
    ''' </summary>
    Private Sub btnSaveUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveUser.Click
        If MaxUsersReached() = False Then
            'CHECK THERE ARE ENOUGH USER LICENSES LEFT
            Dim sErrMsg As String = ""

            sErrMsg = CheckUserDetailErrors(True)
            If sErrMsg <> "" Then
                cMsgBoxOK("Ok", sErrMsg, "Information", False, False)
            Else
                'PREPARE AND RUN SQL STRING
                If cMsgBox("Yes", "No", "Save the New User Details?", "Please Confirm", False, False) = 1 Then
                    Dim myUserName As String = CheckString(txtUserName.Text)
                    Dim myPwd As String = CheckString(txtPassword.Text)
                    Dim myCmd As New OleDbCommand
                    Dim NewID As Long = CLng(GetNewSeed(Me.myDad).ToString)
                    Dim mySQL As String
                    Try

                        mySQL = "INSERT INTO s3USER"
                        mySQL = mySQL & " (SYSID,USERNAME,PASSWORD,ACCESSLEVEL,DEFAULTSCREEN,CUSTTYPE,ADDED,USERADD,ENABLED) "
                        mySQL = mySQL & "VALUES (" & CStr(NewID) & ",'"       'SYSID
                        mySQL = mySQL & myUserName & "','"                    'USERNAME
                        ' Only the Encrypt output is stored in the table; the plain text box value
                        ' is used later for the server login.
                        mySQL = mySQL & Encrypt(myPwd) & "','"                'PASSWORD
                        mySQL = mySQL & cboxAccess.Text & "',"     'ACCESLEVEL
                        mySQL = mySQL & "1,"                     'DEFAULT SCREEN
                        ' CUSTTYPE is the SYSID that GetID finds for the chosen customer type
                        ' description.
                        mySQL = mySQL & GetID("SYSID", "s3CUSTOMERTYPES", "DESCRIPTION='" & cboxCustType.Text & "'", Me.myDad).ToString & ",'" 'CUSTTYPE
                        mySQL = mySQL & Format(Now, cnstDTBINFORMAT & " HH:mm:ss") & "','" 'ADDED
                        mySQL = mySQL & Me.myDad.lbluser.Text & "','True')"              'USERADD & ENABLED
                        'RUN SQL COMMAND
                        myCmd.CommandText = mySQL
                        myCmd.Connection = Me.myDad.myOleConnection
                        myCmd.ExecuteScalar()

                        'Create the custom User record
                        Dim CustomID As Long = CLng(GetNewSeed(Me.myDad).ToString)

                        mySQL = "INSERT INTO s3USERCUSTOM"
                        mySQL = mySQL & " (SYSID,USERID) "
                        mySQL = mySQL & "VALUES (" & CStr(CustomID) & ","
                        mySQL = mySQL & NewID.ToString & ")"

                        myCmd.CommandText = mySQL
                        myCmd.Connection = Me.myDad.myOleConnection
                        myCmd.ExecuteScalar()


                        'Setup Link on Staff record
                        If Me.gvStaff.GetRowCellValue(Me.gvStaff.FocusedRowHandle, "STAFFID") <> 0 Then
                            mySQL = "UPDATE s3STAFF SET USERID = " & NewID.ToString
                            mySQL = mySQL & " WHERE SYSID=" & Me.gvStaff.GetRowCellValue(Me.gvStaff.FocusedRowHandle, "STAFFID").ToString

                            myCmd.CommandText = mySQL
                            myCmd.Connection = Me.myDad.myOleConnection
                            myCmd.ExecuteScalar()
                        End If


                    Catch ex As Exception
                        ' Rows already inserted before the failure remain.
                        cMsgBoxOK("Ok", "Error Saving New User.", "Error", False, False)
                        Exit Sub
                    End Try
                    ' Declared outside the Try so the Finally block can close its connections even
                    ' if construction or opening fails partway.
                    Dim SqlMyte As frmBellerophon = Nothing
                    Try
                        'NOW CREATE SQL LOGIN 
                        SqlMyte = New frmBellerophon
                        Dim SQLLoginStr As String = ""
                        Dim sConnectString_ExpressB As String = "Provider=SQLOLEDB;Data Source=" & cnstSERVERNAME & ";Integrated Security=SSPI;"
                        Dim sConnectString_StandardB As String = "Provider=sqloledb;User ID=<db user>; pwd=<db password>; Data Source=" & cnstSERVERNAME & "; Trusted_Connection=True;Initial Catalog=" & cnstDBNAME & ";"

                        ' When cnstSQLVersion is "EXP", the integrated-security string is used;
                        ' any other value uses the second string.
                        If cnstSQLVersion = "EXP" Then SQLLoginStr = sConnectString_ExpressB Else SQLLoginStr = sConnectString_StandardB

                        SqlMyte.myConnection.ConnectionString = SQLLoginStr
                        SqlMyte.myOleConnection.ConnectionString = SQLLoginStr
                        SqlMyte.myConnection.Open()
                        SqlMyte.myOleConnection.Open()

                        Dim myLoginName As String = Me.txtUserName.Text

                        ' CREATE LOGIN cannot take parameters, so the name is bracket-quoted with
                        ' "]" doubled and the password is quoted with "'" doubled. The later
                        ' stored-procedure calls can use positional parameters.
                        mySQL = "CREATE LOGIN [" & Replace(myLoginName, "]", "]]") & "] WITH PASSWORD='" & Replace(Me.txtPassword.Text, "'", "''") & "', DEFAULT_DATABASE=" & cnstDBNAME & ", CHECK_POLICY=OFF"
                        myCmd.CommandText = mySQL
                        ' myCmd still holds parameters from earlier use, so it is cleared before
                        ' each new statement.
                        myCmd.Parameters.Clear()
                        myCmd.Connection = SqlMyte.myOleConnection
                        myCmd.ExecuteScalar()

                        mySQL = "EXEC sp_grantdbaccess ?, ?"
                        myCmd.CommandText = mySQL
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@loginame", myLoginName)
                        myCmd.Parameters.AddWithValue("@name_in_db", myLoginName)
                        myCmd.Connection = SqlMyte.myOleConnection
                        myCmd.ExecuteScalar()

                        mySQL = "EXEC sp_addrolemember 'db_datareader', ?"
                        myCmd.CommandText = mySQL
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@membername", myLoginName)
                        myCmd.Connection = SqlMyte.myOleConnection
                        myCmd.ExecuteScalar()

                        mySQL = "EXEC sp_addrolemember 'db_datawriter', ?"
                        myCmd.CommandText = mySQL
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@membername", myLoginName)
                        myCmd.Connection = SqlMyte.myOleConnection
                        myCmd.ExecuteScalar()

                        ' Closes the form instance. Its connections are closed and it is disposed
                        ' in Finally.
                        SqlMyte.Close()
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error Adding Login Details to Server. Check Login Details don't already exist in Database.", "Error", False, False)
                    Finally
                        If SqlMyte IsNot Nothing Then
                            SqlMyte.myOleConnection.Close()
                            If SqlMyte.myConnection.State = ADODB.ObjectStateEnum.adStateOpen Then SqlMyte.myConnection.Close()
                            SqlMyte.Dispose()
                        End If
                    End Try
                    ' The refresh and success message also run after a login failure, because the
                    ' Catch above does not leave the method.
                    PopUsersLIST(0)
                    cMsgBoxOK("Ok", "The New User details have been Saved.", "Save Complete", False, False)
                    ' Restarts the suffix that CheckUserDetailErrors appends when it suggests a
                    ' new name.
                    Me.myUsernameExistsCount = 1
                End If
            End If
        Else
            cMsgBoxOK("Ok", "You have reached the Maximum amount of Users you can setup under your current License agreement.", "User License Limit", False, False)

        End If

    End Sub

    ''' <summary>
    ''' Rewrites the focused user's password, access level and enabled flag, then the customer type,
    ''' then the server login's password. The table updates sit outside the Try, so an exception
    ''' there escapes the handler. The grid is reloaded whether the login step succeeds or fails.
    ''' </summary>
    Private Sub btnUpdateUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateUser.Click
        Dim sErrMsg As String = ""

        sErrMsg = CheckUserDetailErrors(False)
        If sErrMsg = "" Then
            Dim myCmd As New OleDbCommand
            Dim mySQL As String

            mySQL = "UPDATE s3USER SET PASSWORD = '" & Encrypt(txtPassword.Text) & "',"
            ' ACCESSLEVEL is unquoted here, so it relies on the combo holding one of the numeric
            ' levels, which validation enforces.
            mySQL = mySQL & "ACCESSLEVEL=" & cboxAccess.Text & ","
            mySQL = mySQL & "ENABLED='" & chkUserEnabled.Checked.ToString & "'"
            mySQL = mySQL & " WHERE SYSID='" & gvStaff.GetRowCellValue(Me.gvStaff.FocusedRowHandle, "USERID").ToString & "'"

            myCmd.CommandText = mySQL
            myCmd.Connection = myDad.myOleConnection
            myCmd.ExecuteScalar()

            mySQL = "UPDATE s3USER SET CUSTTYPE = " & GetID("SYSID", "s3CUSTOMERTYPES", "DESCRIPTION='" & cboxCustType.Text & "'", Me.myDad).ToString

            mySQL = mySQL & " WHERE SYSID='" & gvStaff.GetRowCellValue(Me.gvStaff.FocusedRowHandle, "USERID").ToString & "'"

            myCmd.CommandText = mySQL

            myCmd.Connection = myDad.myOleConnection
            myCmd.ExecuteScalar()

            'Now update the SQL login details
            Dim SqlMyte As frmBellerophon = Nothing
            Try
                SqlMyte = New frmBellerophon
                Dim SQLLoginStr As String = ""
                ' Unlike the save path, there is no branch on cnstSQLVersion here; one connection
                ' string is always used.
                Dim sConnectStringB As String = "Provider=sqloledb;User ID=<db user>; pwd=<db password>; Data Source=" & cnstSERVERNAME & "; Initial Catalog=" & cnstDBNAME & ";Trusted_Connection=True;"
                SqlMyte.myConnection.ConnectionString = sConnectStringB
                SqlMyte.myOleConnection.ConnectionString = sConnectStringB
                SqlMyte.myConnection.Open()
                SqlMyte.myOleConnection.Open()

                mySQL = "ALTER LOGIN [" & Replace(Me.txtUserName.Text, "]", "]]") & "] WITH PASSWORD ='" & Replace(Me.txtPassword.Text, "'", "''") & "'"

                myCmd.CommandText = mySQL
                myCmd.Connection = SqlMyte.myOleConnection
                myCmd.ExecuteScalar()

                SqlMyte.Close()
                PopUsersLIST(0)
                cMsgBoxOK("Ok", "The user details have been updated. The user you have changed will have to log out and back in for changes to take affect.", "Information", False, False)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error updating login details to server.", "Error", False, False)
                PopUsersLIST(0)
            Finally
                If SqlMyte IsNot Nothing Then
                    SqlMyte.myOleConnection.Close()
                    If SqlMyte.myConnection.State = ADODB.ObjectStateEnum.adStateOpen Then SqlMyte.myConnection.Close()
                    SqlMyte.Dispose()
                End If
            End Try


        Else
            cMsgBoxOK("Ok", sErrMsg, "Information", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Returns the first failing check's message and focuses that control. The return value starts
    ''' as "", so falling off the end reports success. The name checks only apply to a new user. A
    ''' taken name gets the counter appended and the counter increases. Example: "acd" taken with
    ''' counter 1 becomes "acd1"; if that is also taken, the next attempt gives "acd12".
    ''' </summary>
    Private Function CheckUserDetailErrors(ByVal bNewUser As Boolean) As String
        CheckUserDetailErrors = ""

        If bNewUser = True Then
            If Trim(txtUserName.Text) = "" Then
                txtUserName.Focus()
                Return "The user name cannot be blank."
            End If
        End If

        If bNewUser = True Then
            'DOES THE USER WITH USERNAME ALREADY EXIST?
            Dim myCmd As New OleDbCommand
            Dim mySQL As String = ""
            mySQL = "SELECT SYSID FROM s3USER WHERE USERNAME=?"
            myCmd.CommandText = mySQL
            myCmd.Parameters.AddWithValue("@USERNAME", Me.txtUserName.Text)
            myCmd.Connection = myDad.myOleConnection
            ' A non-zero SYSID means the name is already in use.
            If FixNullInt(myCmd.ExecuteScalar) <> 0 Then
                Me.txtUserName.Text = Me.txtUserName.Text & CStr(Me.myUsernameExistsCount)
                Me.myUsernameExistsCount = Me.myUsernameExistsCount + 1
                Return "The user name you are trying to add already exists. Another user name has be suggested."
            End If
        End If

        'PASSWORD CANT BE NOTHING
        If Trim(txtPassword.Text) = "" Then
            txtPassword.Focus()
            Return "The password cannot be blank."
        End If

        If cboxCustType.Properties.Items.Contains(cboxCustType.Text) = False Then
            cboxCustType.Focus()
            Return "The customer type is not valid."
        End If

        If cboxAccess.Properties.Items.Contains(cboxAccess.Text) = False Then
            cboxAccess.Focus()
            Return "The access level is not valid."
        End If

    End Function

    Private Sub btnPDALogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPDALogin.Click
        PrintBarCode()
    End Sub

    ''' <summary>
    ''' The print dialog is never shown; only its default printer's paper size is copied. The page
    ''' is drawn by PrintDocumentOnPrintPageFromDLL.
    ''' </summary>
    Private Sub PrintBarCode()
        Using pd As New System.Drawing.Printing.PrintDocument
        Using Ppd As New PrintDialog
        pd.DocumentName = "User Login"
        pd.DefaultPageSettings.PaperSize = Ppd.PrinterSettings.DefaultPageSettings.PaperSize
        AddHandler pd.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL
        pd.Print()
        End Using
        End Using
    End Sub

    ''' <summary>
    ''' Draws in millimetres: three bold text lines at 2, 7 and 12 mm from the top, then the barcode
    ''' metafile at 17 mm. The encoded data is the user name and the password, each followed by a
    ''' tab.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)

        Dim g As Graphics = ppea.Graphics

        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1

        Dim leftMargin As Short = 0


        Using fnt As New Font("Tahoma", 12, FontStyle.Bold)

        Barcode1.RefreshPrinterDPI()
        Barcode1.RefreshImage()
        Barcode1.DataToEncode = txtUserName.Text & vbTab & txtPassword.Text & vbTab

        Dim mf As System.Drawing.Imaging.Metafile = Barcode1.Picture

        g.DrawString("Bellerophon Enterprise Management System", fnt, Brushes.Black, 2, 2)
        g.DrawString("PDA User Login Barcode", fnt, Brushes.Black, 2, 7)
        g.DrawString("User Name: " & txtUserName.Text, fnt, Brushes.Black, 2, 12)
        g.DrawImage(mf, 2, 17)
        End Using

    End Sub

    ''' <summary>
    ''' Deletes every s3USERMESSAGES row sent to the focused user's USERID, then clears the status
    ''' bar links.
    ''' </summary>
    Private Sub btnClearAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAlerts.Click
        If cMsgBox("Yes", "No", "Are you sure you want to clear all alerts for this user?", "Please Confirm", False, False) = 1 Then
            Try
                Dim myCmd As New OleDbCommand
                Dim myMSG As Integer
                Dim mySQL As String = "Delete from s3USERMESSAGES where SENTTO = '" & Me.gvStaff.GetRowCellValue(Me.gvStaff.FocusedRowHandle, "USERID").ToString & "'"
                myCmd.Connection = Me.myDad.myOleConnection
                myCmd.CommandText = mySQL
                myMSG = CInt(myCmd.ExecuteScalar)
                DelMsgFromStatusBar()
            Catch ex As Exception
                cMsgBoxOK("Ok", "An Error has occured when trying to clear the messages", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Disposes the status bar item links from index 1 upward, leaving the first link. After any
    ''' exception it calls itself again and repeats the whole pass, with no limit on attempts.
    ''' </summary>
    Private Sub DelMsgFromStatusBar()
        Dim i As Integer = 0
        Try
            For i = 1 To Me.myDad.ribsMain.ItemLinks.Count - 1
                Me.myDad.ribsMain.ItemLinks.Item(i).Dispose()
            Next
        Catch ex As Exception
            DelMsgFromStatusBar()
        End Try
    End Sub

    ''' <summary>
    ''' Any filter tick change empties the staff grid and then reloads it with PopUsersLIST(0).
    ''' </summary>
    Private Sub clbFilterOpts_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles clbFilterOpts.ItemCheck
        Dim emptyDT As DataTable = New DataTable("Clear")


        Me.gcStaff.DataSource = emptyDT
        PopUsersLIST(0)

    End Sub

    Private Sub clbFilterOpts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbFilterOpts.SelectedIndexChanged

    End Sub


End Class
