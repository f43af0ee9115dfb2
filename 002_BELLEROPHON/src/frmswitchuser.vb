''' <summary>
''' Lets a user take over the running main form's session by signing in with other credentials. It
''' saves the current user's identity and welcome picture, then points the parent form's two
''' database connections at a connection string built from the entered name and password, and looks
''' up the account. If the account exists and is enabled, and the login movement check passes, the
''' parent's user fields, skin and picture are replaced, its load routine reruns and the previous
''' user is logged out; otherwise the saved values are put back. Closing the form reopens any
''' connection still closed, using the previous user's credentials, and myDad must be set before any
''' handler runs.
''' </summary>
Public Class frmswitchuser : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parent form whose session fields and connections this form reads and overwrites; every
    ''' handler dereferences it.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' The previous user's name and password are used by the closing handler to reconnect, and the
    ''' id is passed to the logout call after a successful switch.
    ''' </summary>
    Private myOldUserName As String = ""
    Private myOldUserPass As String = ""
    Private myOldUserID As String = ""
    Private myOldImage As Image = Nothing

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    ''' <summary>
    ''' Draws a diagonal gradient from white to the standard colour over the client area, only when
    ''' bRemote is False; the brush is created and disposed on every paint.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' On Error Resume Next
        Dim aBrush As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then
            e.Graphics.FillRectangle(aBrush, Me.ClientRectangle)
        End If
        aBrush.Dispose()
    End Sub

    Private Sub btnSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitch.Click
        Cursor.Current = Cursors.WaitCursor
        myOldUserName = myDad.UserName
        myOldUserPass = myDad.UserPass
        myOldUserID = myDad.UserId.ToString
        ' cnstSwitchPic makes only the first switch save the welcome picture to oldtemp.jpg, so
        ' later switches fall back to that first picture instead of a switched user's.
        If cnstSwitchPic = False Then
            myOldImage = myDad.pWelcome.BackgroundImage
            Try
                ' A failed save is ignored; the later fallback load of this file then fails
                ' silently as well.
                myOldImage.Save(cnstFILEPATH & "oldtemp.jpg")
            Catch ex As Exception

            End Try
            cnstSwitchPic = True
        End If


        Dim mySQL As String = ""
        Dim mySQL2 As String = ""
        Dim ad As New ADODB.Recordset
        Dim pError As Boolean = False
        ' Both connections are closed before their strings change; if anything below fails they
        ' stay closed until the closing handler reopens them with the old credentials.
        myDad.myConnection.Close()
        myDad.myOleConnection.Close()
        Try
            ' A failure here sets pError and is reported as L004 instead of attempting to open.
            mySQL = BuildConnectionString(tUser.Text, tPass.Text)
            myDad.myConnection.ConnectionString = mySQL
            myDad.myOleConnection.ConnectionString = mySQL
        Catch ex As Exception
            pError = True
        End Try
        If pError = False Then
            Try
                ' If either connection fails to open with the new credentials, control goes to the
                ' outer catch and error L001.
                myDad.myConnection.Open()
                myDad.myOleConnection.Open()
                Try
                    ' The left join keeps users without a department, giving null DEPT and
                    ' USERDEPTID; the password is compared in its encrypted form.
                    mySQL2 = "SELECT a.*,b.*,s3STAFFDEPARTMENTS.DEPARTMENT as DEPT,s3STAFFDEPARTMENTS.SYSID as USERDEPTID, a.ENABLED as USERENABLED FROM s3USER a INNER JOIN s3STAFF b ON a.SYSID=b.USERID LEFT OUTER JOIN s3STAFFDEPARTMENTS ON b.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE a.USERNAME=" & StringFix(tUser.Text) & " AND a.PASSWORD=" & StringFix(Encrypt(tPass.Text)) & ";"
                    ad.Open(mySQL2, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    ' A keyset cursor supplies RecordCount; zero rows means no matching name and
                    ' password and gives error L002.
                    If ad.RecordCount > 0 Then
                        ' The enabled flag is compared as the text "True".
                        If ad.Fields("USERENABLED").Value = "True" Then
                            ' Snapshot of the parent's display and session fields, restored if
                            ' LogLogin reports the user already logged in.
                            Dim oldLblUser As String = myDad.lbluser.Text
                            Dim oldWelcome As String = myDad.xtpWelcome.Text
                            Dim oldSecClear As Object = myDad.SecClear
                            Dim oldUserDept As Object = myDad.UserDept
                            Dim oldUserId As Object = myDad.UserId
                            Dim oldUserDeptID As Object = myDad.UserDeptID
                            myDad.lbluser.Text = ad.Fields("FORENAME").Value & " " & ad.Fields("SURNAME").Value
                            myDad.xtpWelcome.Text = "Welcome " & myDad.lbluser.Text
                            myDad.SecClear = ad.Fields("ACCESSLEVEL").Value
                            myDad.UserDept = ad.Fields("DEPT").Value
                            myDad.UserId = ad.Fields("USERID").Value
                            myDad.UserName = ad.Fields("USERNAME").Value
                            myDad.UserPass = Decrypt(ad.Fields("PASSWORD").Value)
                            ' FixNullInt covers the null department id the left join can return.
                            myDad.UserDeptID = FixNullInt(ad.Fields("USERDEPTID").Value)
                            ' The recordset is closed before GetUserPic and LogLogin run further
                            ' queries on the same connection.
                            ad.Close()
                            GetUserPic(myDad)
                            ' LogLogin returns False only when this user's latest movement is
                            ' still LOGIN; after an insert attempt it returns True even if the
                            ' insert failed.
                            If LogLogin(myDad) = True Then

                                ClearMessages()
                                ' Errors loading the skin or picture are swallowed so the switch
                                ' still completes.
                                Try
                                    Dim imgTemp As Image = GetUserPicture(myDad, myDad.UserId)
                                    Dim thisSkin As String = ""
                                    ' A skin is applied only when s3USERCUSTOM holds a non-empty
                                    ' SKINNAME for the user; otherwise the current skin stays.
                                    thisSkin = GetText("SKINNAME", "s3USERCUSTOM", "USERID=" & myDad.UserId.ToString, myDad)
                                    If thisSkin <> "" Then
                                        myDad.DefaultLookAndFeel1.LookAndFeel.SkinName = thisSkin
                                        myDad.nbcMain.PaintStyleName = "SkinNav:" & thisSkin
                                    End If
                                    ' When the new user has no picture, the saved oldtemp.jpg is
                                    ' scaled to the panel instead.
                                    If imgTemp Is Nothing Then
                                        Try
                                            myDad.pWelcome.BackgroundImage = ScaleImage(Image.FromFile(cnstFILEPATH & "oldtemp.jpg"), myDad.pWelcome.Width, myDad.pWelcome.Height)

                                        Catch ex As Exception

                                        End Try
                                    Else
                                        myDad.pWelcome.BackgroundImage = ScaleImage(imgTemp, myDad.pWelcome.Width, myDad.pWelcome.Height)
                                    End If
                                Catch ex As Exception

                                End Try
                                ' Reruns the parent's load routine with this click's event
                                ' arguments so it rebuilds for the new user.
                                myDad.FormLoad(e)

                                myDad.Show()
                                ' Closing raises FormClosing, but both connections are open by
                                ' now, so the new user's connections are left in place.
                                Me.Close()
                                myDad.mTimer.Enabled = True
                                ' The logout is recorded against the previous user's id after the
                                ' new login row was written.
                                LogLogout(myDad, myOldUserID)
                            Else
                                ' User already logged in elsewhere: every overwritten field is put
                                ' back, while the connections keep the new credentials.
                                myDad.lbluser.Text = oldLblUser
                                myDad.xtpWelcome.Text = oldWelcome
                                myDad.SecClear = oldSecClear
                                myDad.UserDept = oldUserDept
                                myDad.UserId = oldUserId
                                myDad.UserName = myOldUserName
                                myDad.UserPass = myOldUserPass
                                myDad.UserDeptID = oldUserDeptID
                                ' A result of 2 is taken as the second button, which shows the IP
                                ' and PC name LogLogin read from the open LOGIN row.
                                If cMsgBox("Ok", "More Info", "System records show the user name you just entered as being logged in elsewhere. If this is incorrect then ask your System Administrator to reset it.", "Multiple Login", False, False) = 2 Then
                                    cMsgBoxOK("Ok", "IP Address: " & cnstUserLogInIP & vbNewLine & "PC Name: " & cnstUserLoginPCName, "User Logged in on", False, False)
                                End If
                            End If
                        Else
                            cMsgBoxOK("Ok", "Your User Account has been Disabled." & vbNewLine & "Please contact I.T. for further assistance.", "User Account Error", True, False)
                        End If
                    Else
                        cMsgBoxOK("Ok", "Error in Login" & vbNewLine & "Please contact support, quote error L002", "Login Module", False, False)
                    End If

                Catch ex As Exception
                    ' The raw exception text is shown before the coded L003 message.
                    MsgBox(ex.ToString)
                    cMsgBoxOK("Ok", "Error in Login" & vbNewLine & "Please contact support, quote error L003", "Login Module", False, False)
                Finally
                    ' Closes the recordset only if still open; on the success path it was already
                    ' closed above.
                    If ad.State = ADODB.ObjectStateEnum.adStateOpen Then ad.Close()
                End Try


            Catch ex As Exception
                cMsgBoxOK("Ok", "Error in SQL System Login. Please Check your Username/Password and Network Connection." & vbNewLine & "If error persists contact support, quote error L001", "Login Module", False, False)
            End Try

        Else
            cMsgBoxOK("Ok", "Error in Login" & vbNewLine & "Please contact support, quote error L004", "Login Module", False, False)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Empties the message list and removes every ribbon item link after the first; if a removal
    ''' throws, the catch starts the routine over.
    ''' </summary>
    Private Sub ClearMessages()
        myDad.lvMessageQueUe.Items.Clear()
        Dim thisBar As DevExpress.XtraBars.BarButtonItem = Nothing
        Dim i As Integer = 0
        Try
            For i = 0 To myDad.ribsMain.ItemLinks.Count - 1
                If i = 0 Then

                Else
                    myDad.ribsMain.ItemLinks.RemoveAt(i)
                End If
            Next
        Catch ex As Exception
            ClearMessages()
        End Try
    End Sub

    Private Function LogLogin(ByRef myMain As frmBellerophon) As Boolean
        ' The machine's first resolved address and its host name become cnstPCIP and cnstPCNAME
        ' and are written into any new movement row.
        Dim ipHostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Environment.MachineName)
        Dim ipAddress As System.Net.IPAddress() = ipHostEntry.AddressList
        cnstPCIP = ipAddress(0).ToString
        cnstPCNAME = ipHostEntry.HostName.ToString
        Dim logoutDone As Boolean
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim sql As String
        Dim ssDate As String
        ' sTime keeps a fixed date with the current time, and ssDate holds the date alone in
        ' month/day/year order.
        Dim sTime As String = Format(Now, "01/01/1901 HH:mm:ss")
        ssDate = Format(Now, "MM/dd/yyyy")
        Dim loginDone As Boolean = False
        ' For one configured company name, and for the user name NEXT in any case, the check is
        ' skipped, so a new LOGIN row is always written.
        If cnstSysCompName <> "Northwind Traders" Then
            If UCase(tUser.Text) <> "NEXT" Then
                Dim mySQL As String = ""
                ' Reads this user's latest movement by highest SYSID; if it is still LOGIN, the
                ' stored IP and PC name feed the multiple-login message.
                mySQL = "SELECT TOP 1 * FROM s3USERMOVEMENTS WHERE USERID=" & myMain.UserId.ToString & " ORDER BY SYSID DESC"
                Dim repsLogout As New ADODB.Recordset
                repsLogout.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If repsLogout.RecordCount > 0 Then
                    If repsLogout.Fields("STATUS").Value = "LOGIN" Then
                        cnstUserLogInIP = FixNull(repsLogout.Fields("sIPADDRESS").Value)
                        cnstUserLoginPCName = FixNull(repsLogout.Fields("sPCNAME").Value)
                        loginDone = True
                        logoutDone = False
                    End If
                End If
                repsLogout.Close()
            End If
        End If

        If loginDone = False Then
            ' GetNewSeed supplies the SYSID of the new movement row.
            Dim newID As Long = GetNewSeed(myMain)
            Dim mySYSID As String = newID.ToString
            sql = "INSERT INTO s3USERMOVEMENTS (SYSID,USERID,STATUS,sDATE,sTIME,sIPADDRESS,sPCNAME) VALUES (" & mySYSID & "," & Str(myMain.UserId) & ",'LOGIN','" & ssDate & "','" & sTime & "','" & ipAddress(0).ToString & "','" & ipHostEntry.HostName.ToString & "')"
            Try
                cmd.CommandText = sql
                cmd.Connection = myMain.myOleConnection
                ' The insert's scalar result is ignored; any exception is shown and the function
                ' still returns True.
                cmd.ExecuteScalar()
                logoutDone = True
            Catch ex As Exception
                cMsgBoxOK("Ok", ex.ToString, "ERROR", False, False)
                cMsgBoxOK("Ok", "Error updating login movement" & vbNewLine & "Please contact support, quote error L004", "Sigma 3 Management System - Login Module", False, False)
                logoutDone = True
            End Try
            logoutDone = True
        End If
        Return logoutDone
    End Function

    ''' <summary>
    ''' Builds an sqloledb connection string from the given name and password plus the configured
    ''' server and database, with Trusted_Connection also set.
    ''' </summary>
    Private Function BuildConnectionString(ByVal userName As String, ByVal userPass As String) As String
        Dim builder As New OleDb.OleDbConnectionStringBuilder()
        builder("Provider") = "sqloledb"
        builder("User ID") = userName
        builder("pwd") = userPass
        builder("Data Source") = cnstSERVERNAME
        builder("Initial Catalog") = cnstDBNAME
        builder("Trusted_Connection") = "True"
        Return builder.ConnectionString
    End Function

    ''' <summary>
    ''' Pressing Enter in the password box runs the switch.
    ''' </summary>
    Private Sub tPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tPass.KeyDown
        If e.KeyData = Keys.Enter Then
            btnSwitch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Reopens, with the previous user's credentials, only the connections a failed or abandoned
    ''' switch left closed.
    ''' </summary>
    Private Sub frmswitchuser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim mySQL As String = ""
        mySQL = BuildConnectionString(myOldUserName, myOldUserPass)
        If myDad.myConnection.State = ADODB.ObjectStateEnum.adStateClosed Then
            myDad.myConnection.ConnectionString = mySQL
            myDad.myConnection.Open()
        End If
        If myDad.myOleConnection.State = ConnectionState.Closed Then
            myDad.myOleConnection.ConnectionString = mySQL
            myDad.myOleConnection.Open()
        End If
    End Sub
End Class
