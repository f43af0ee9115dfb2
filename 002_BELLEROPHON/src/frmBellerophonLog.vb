' Runs the login screen: it takes a user name and password plus optional server and database
' overrides, chooses a connection string by probing the SQL Server edition, opens the main form's
' connections, checks the user against s3USER and s3STAFF, records a LOGIN row in s3USERMOVEMENTS,
' and then shows the main form and hides itself. When the connection fails with a database-missing
' error, it can create the database by running embedded scripts, split on GO lines, through its
' own sqlCon and sqlCmd pair. Module-level globals such as cnstDBNAME, cnstSERVERNAME,
' cnstSQLVersion and cnstTSUser are written here and read by the shared routines. GetSQLEdition
' must run before ServerUserRole and SetupDatabase, because they read the myConnect and
' cnstSQLVersion values it leaves behind.
#Region " Imports Statements "

Imports System.Data.OleDb
Imports System.Data.SqlClient


#End Region

Public Class frmBellerophonLog
    Inherits System.Windows.Forms.Form

#Region " Public Class Variables "
    ''' <summary>
    ''' Database name as it stood after load narrowed it to the first entry. Button1_Click uses it
    ''' when the override box is unchecked, and unchecking the box restores it.
    ''' </summary>
    Dim myOriginalDBName As String = ""
    Dim myOriginalServerName As String = ""
    ''' <summary>
    ''' Tracks whether the options group is open; ExpandOpts flips it on each call.
    ''' </summary>
    Dim bExpanded As Boolean = False
    ''' <summary>
    ''' Connection string chosen by GetSQLEdition on each login attempt. ServerUserRole and
    ''' SetupDatabase cut it at "Initial" so they connect at server level, without a catalog.
    ''' </summary>
    Dim myConnect As String = ""
    ''' <summary>
    ''' Main form instance created together with this form. A successful login fills in its user
    ''' fields and connections and then shows it.
    ''' </summary>
    Dim sysMain As New frmBellerophon
    ''' <summary>
    ''' Set at load when no server name was configured, so a successful login writes the typed
    ''' server name to the registry.
    ''' </summary>
    Private bSetServerReg As Boolean = False
    ''' <summary>
    ''' Same as bSetServerReg, but for the database name.
    ''' </summary>
    Private bSetDBreg As Boolean = False

#End Region

#Region " Form Code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Paints a diagonal gradient from white to the stdC colours set in frmLog_Load. When bRemote
    ''' is set (for terminal-server users in Button1_Click) the fill is skipped, leaving the base
    ''' background.
    ''' </summary>
    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim backBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then
            e.Graphics.FillRectangle(backBrush, Me.ClientRectangle)
        End If
        backBrush.Dispose()
    End Sub

    Private Sub CheckClearance(ByRef myMain As frmBellerophon)
    End Sub

    ''' <summary>
    ''' Returns the VALUE column of the agSERIALS row whose CODE matches, or an empty string when no
    ''' row matches. It uses the main form's ADO connection, so that connection must already be
    ''' open.
    ''' </summary>
    Private Function GetValue(ByVal myCode As String, ByRef myMain As frmBellerophon) As String
        GetValue = ""
        Dim sSQL As String
        sSQL = "SELECT VALUE FROM agSERIALS WHERE CODE='" & myCode.ToString & "'"
        Dim adoFlds As New ADODB.Recordset
        adoFlds.Open(sSQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' A keyset cursor reports a real RecordCount, so the zero test reliably separates "no row"
        ' from "row found".
        If adoFlds.RecordCount > 0 Then GetValue = adoFlds.Fields("VALUE").Value
        adoFlds.Close()
    End Function

    ''' <summary>
    ''' Decides whether the login may proceed. It returns False only when the user's latest movement
    ''' row says LOGIN; otherwise it inserts a new LOGIN row and returns True. It also stores this
    ''' machine's first address and host name in the cnstPCIP and cnstPCNAME globals.
    ''' </summary>
    Private Function LogLogin(ByRef myMain As frmBellerophon) As Boolean

        Dim ip() As System.Net.IPAddress
        Dim sIP As String
        Dim myHost As System.Net.IPHostEntry
        myHost = System.Net.Dns.GetHostEntry(System.Environment.MachineName)
        ip = myHost.AddressList
        ' Takes the first address the host resolves to, so the machine name must resolve to at
        ' least one address.
        cnstPCIP = ip(0).ToString
        cnstPCNAME = myHost.HostName.ToString
        Dim result As Boolean

        ' The time is written with a fixed date part and only the real time. sIP, despite its
        ' name, holds today's date as MM/dd/yyyy and goes into sDATE.
        Dim sMyTime As String = Format(Now, "01/01/1901 HH:mm:ss")
        sIP = Format(Now, "MM/dd/yyyy")
        Dim sSQL As String
        Dim myCommand As New OleDb.OleDbCommand

        Dim bLogedIn As Boolean = False

        ' Decodes the stored value for code "A". When it equals the fixed name compared below, the
        ' already-logged-in check is skipped entirely; it is also skipped for the user name NEXT
        ' in any letter case.
        cnstSysCompName = Decrypt(GetValue("A", myMain))

        If cnstSysCompName <> "Mirazo Systems Ltd" Then
            If UCase(tUser.Text) <> "NEXT" Then
                'Check if user is logged in
                sSQL = "SELECT TOP 1 * FROM s3USERMOVEMENTS WHERE USERID=" & myMain.UserId.ToString & " ORDER BY SYSID DESC"
                Dim mytest As New ADODB.Recordset
                mytest.Open(sSQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If mytest.RecordCount > 0 Then
                    If mytest.Fields("STATUS").Value = "LOGIN" Then
                        cnstUserLogInIP = FixNull(mytest.Fields("sIPADDRESS").Value)
                        cnstUserLoginPCName = FixNull(mytest.Fields("sPCNAME").Value)
                        bLogedIn = True
                        result = False
                    End If
                End If
                mytest.Close()
            End If
        End If
        If bLogedIn = False Then
            ' The new row's SYSID comes from GetNewSeed rather than from the database.
            Dim seed As Long = GetNewSeed(myMain)
            Dim sSeed As String = seed.ToString
            sSQL = "INSERT INTO s3USERMOVEMENTS (SYSID,USERID,STATUS,sDATE,sTIME,sIPADDRESS,sPCNAME) VALUES (" & sSeed & "," & Str(myMain.UserId) & ",'LOGIN','" & sIP & "','" & sMyTime & "','" & ip(0).ToString & "','" & myHost.HostName.ToString & "')"
            Try
                myCommand.CommandText = sSQL
                myCommand.Connection = myMain.myOleConnection
                myCommand.ExecuteScalar()
                ' Every path through the insert, including the Catch, ends with result True. A
                ' failed insert shows two messages but does not block the login.
                result = True
            Catch ex As Exception
                cMsgBoxOK("Ok", ex.ToString, "ERROR", False, False)
                cMsgBoxOK("Ok", "Error updating login movement" & vbNewLine & "Please contact support, quote error L004", "Sigma 3 Management System - Login Module", False, False)
                result = True
            End Try
            result = True
        End If
        Return result

    End Function

    ''' <summary>
    ''' Picks the connection string. It first tries Windows authentication with no catalog and reads
    ''' SERVERPROPERTY('edition'). An Express result keeps Windows authentication and adds the
    ''' target catalog. Any other edition, or a failed first attempt followed by a working
    ''' typed-credential connection to master, returns the typed-credential string for the target
    ''' catalog. If both attempts fail it returns "ERROR" and sets cnstSQLVersion to ERR.
    ''' </summary>
    Private Function GetSQLEdition() As String
        Dim sSQL As String = "SELECT SERVERPROPERTY ('edition')"
        Dim sResults As String
        Dim msg As String = "ERROR"
        Dim currentConnection As New System.Data.OleDb.OleDbConnection
        Dim currentCommand As New System.Data.OleDb.OleDbCommand

        ' Ends with a semicolon and has no catalog, so appending "Initial Catalog=" in the Express
        ' branch yields a well-formed string.
        Dim sConnectString As String = "Provider=SQLOLEDB;Data Source=" & cnstSERVERNAME & ";Integrated Security=SSPI;"
        Dim sFullConnect As String = "Provider=sqloledb;User ID=" & tUser.Text & "; pwd=" & tPass.Text & "; Data Source=" & cnstSERVERNAME & "; Trusted_Connection=True;Initial Catalog=" & cnstDBNAME & ";"
        Dim sFullConnectDB As String = "Provider=sqloledb;User ID=" & tUser.Text & "; pwd=" & tPass.Text & "; Data Source=" & cnstSERVERNAME & "; Trusted_Connection=True;Initial Catalog=master;"


        currentConnection.ConnectionString = sConnectString
        Try
            currentConnection.Open()
            currentCommand.Connection = currentConnection
            currentCommand.CommandText = sSQL
            sResults = currentCommand.ExecuteScalar()
            ' This is an exact match on the whole edition text. For example, "Express Edition
            ' (64-bit)" uppercases to something longer, fails the test and is treated as FULL.
            If UCase(sResults) = "EXPRESS EDITION" Then
                currentCommand.Dispose()
                currentConnection.Close()
                currentConnection.Dispose()
                cnstSQLVersion = "EXP"
                Return (sConnectString & "Initial Catalog=" & cnstDBNAME & ";")
            Else
                currentCommand.Dispose()
                currentConnection.Dispose()
                cnstSQLVersion = "FULL"
                Return (sFullConnect)
            End If
        Catch ex As Exception
            ' The fallback only proves that the typed credentials can reach master. The string it
            ' returns still points at cnstDBNAME, so a missing database shows up later when
            ' Button1_Click opens it.
            Try
                currentConnection.ConnectionString = sFullConnectDB
                currentConnection.Open()
                currentCommand.Connection = currentConnection
                currentCommand.CommandText = sSQL
                sResults = currentCommand.ExecuteScalar()
                cnstSQLVersion = "FULL"
                currentCommand.Dispose()
                currentConnection.Close()
                currentConnection.Dispose()
                Return (sFullConnect)
            Catch ex1 As Exception
                currentCommand.Dispose()
                currentConnection.Dispose()
                cnstSQLVersion = "ERR"
                Return ("ERROR")
            End Try
        End Try
    End Function

    ''' <summary>
    ''' Main login flow: choose server and database, build the connection string, reopen the main
    ''' form's two connections, check the system flag, look up the user, log the movement, apply
    ''' look settings and hand over to the main form. Connection errors are turned into coded
    ''' messages, and a database-missing error can lead to creating the database.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Cursor.Current = Cursors.WaitCursor
        Dim rs As New ADODB.Recordset
        Dim bError As Boolean = False
        Dim sSQL As String
        Dim msg As String = ""
        Dim blnServer As Boolean = False
        ' With the override boxes unchecked, the values captured at load are used, so edits made
        ' while a box was checked are ignored.
        If chkboxChangeDB.Checked = True Then
            cnstDBNAME = cboxDBName.Text
        Else
            cnstDBNAME = myOriginalDBName
        End If

        If chkboxServer.Checked = True Then
            cnstSERVERNAME = txtServerName.Text
        Else
            cnstSERVERNAME = myOriginalServerName
        End If


        ' May return "ERROR". If that string can't be assigned as a connection string below,
        ' bError is set and the L004 message appears.
        myConnect = GetSQLEdition()

        Try
            ' A connection string can only be changed on a closed connection. Closing first lets a
            ' second attempt after a failed login reuse the same connections, and any error from
            ' closing is ignored.
            sysMain.myOleConnection.Close()
            sysMain.myConnection.Close()
        Catch ex As Exception

        End Try
        Try
            sysMain.myOleConnection.ConnectionString = myConnect
            sysMain.myConnection.ConnectionString = myConnect
        Catch
            bError = True
        End Try


        If bError = False Then
            Try
                sysMain.myOleConnection.Open()
                sysMain.myConnection.Open()
                ' The date format is set and the system-disabled check runs only after both
                ' connections are open, because both go through sysMain.
                setDateFormat(sysMain)
                If DisableSys(sysMain) = False Then

                    Try
                        ' Matches on the user name and the encrypted form of the typed password,
                        ' so stored passwords must use the same Encrypt. The department is joined
                        ' with a left outer join, so a staff record without a department still
                        ' matches.
                        sSQL = "SELECT a.*,b.*,s3STAFFDEPARTMENTS.DEPARTMENT as DEPT,s3STAFFDEPARTMENTS.SYSID as USERDEPTID, a.ENABLED as USERENABLED FROM s3USER a INNER JOIN s3STAFF b ON a.SYSID=b.USERID LEFT OUTER JOIN s3STAFFDEPARTMENTS ON b.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE a.USERNAME=" & StringFix(tUser.Text) & " AND a.PASSWORD=" & StringFix(Encrypt(tPass.Text)) & ";"
                        rs.Open(sSQL, sysMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                        If rs.RecordCount > 0 Then
                            ' The enabled flag is compared as the text "True", so it depends on
                            ' how the provider returns the ENABLED column.
                            If rs.Fields("USERENABLED").Value = "True" Then
                                sysMain.lbluser.Text = rs.Fields("FORENAME").Value + " " + rs.Fields("SURNAME").Value
                                sysMain.xtpWelcome.Text = "Welcome " & sysMain.lbluser.Text
                                sysMain.SecClear = rs.Fields("ACCESSLEVEL").Value
                                sysMain.UserDept = rs.Fields("DEPT").Value
                                sysMain.UserId = rs.Fields("USERID").Value
                                sysMain.UserName = rs.Fields("USERNAME").Value
                                ' The main form keeps the password in decrypted form.
                                sysMain.UserPass = Decrypt(rs.Fields("PASSWORD").Value)
                                sysMain.UserDeptID = FixNullInt(rs.Fields("USERDEPTID").Value)

                                ' The recordset is closed before LogLogin and the other helpers
                                ' run their own queries on the same connection.
                                rs.Close()

                                GetUserPic(sysMain)
                                CheckClearance(sysMain)
                                ' A False result means the user appears logged in elsewhere, and
                                ' the application exits instead of returning to the login form.
                                If LogLogin(sysMain) = True Then

                                    Try
                                        ' Terminal-server users get no welcome picture, a fixed
                                        ' skin, and bRemote set so gradient backgrounds are not
                                        ' painted. Other users get their own picture, scaled to
                                        ' the panel, and their saved skin from s3USERCUSTOM; an
                                        ' empty skin name keeps the default.
                                        If cnstTSUser = True Then
                                            sysMain.pWelcome.BackgroundImage = Nothing
                                            bRemote = True
                                            sysMain.DefaultLookAndFeel1.LookAndFeel.SkinName = "The Asphalt World"
                                            sysMain.nbcMain.PaintStyleName = "SkinNav:The Asphalt World"
                                        Else
                                            Dim StaffPic As Image = GetUserPicture(sysMain, sysMain.UserId)
                                            Dim StaffSkin As String = GetText("SKINNAME", "s3USERCUSTOM", "USERID=" & sysMain.UserId.ToString, sysMain)
                                            If StaffSkin <> "" Then
                                                sysMain.DefaultLookAndFeel1.LookAndFeel.SkinName = StaffSkin
                                                sysMain.nbcMain.PaintStyleName = "SkinNav:" & StaffSkin
                                            End If
                                            If StaffPic IsNot Nothing Then sysMain.pWelcome.BackgroundImage = ScaleImage(StaffPic, sysMain.pWelcome.Width, sysMain.pWelcome.Height)
                                        End If
                                        Try
                                            ' Failures here, and anywhere in the look-and-feel
                                            ' block, are swallowed so they never stop the login.
                                            DelUserScreen(0, sysMain, sysMain.UserId)
                                        Catch ex As Exception

                                        End Try

                                    Catch exunleash As Exception

                                    End Try

                                    ' The registry is written only when load found no configured
                                    ' name, and only after a successful login. Errors are ignored,
                                    ' for example when the process cannot write under
                                    ' HKEY_LOCAL_MACHINE.
                                    If bSetServerReg = True Then
                                        Try
                                            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "DATABASE", txtServerName.Text)
                                        Catch ex As Exception
                                        End Try
                                    End If

                                    If bSetDBreg = True Then
                                        Try
                                            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "NAME", cboxDBName.Text)
                                        Catch ex As Exception
                                        End Try
                                    End If

                                    ' The main form is loaded and shown before its timer is
                                    ' enabled, so the timer never runs against a form that has not
                                    ' been loaded.
                                    sysMain.FormLoad(e)
                                    sysMain.Show()
                                    Me.Hide()
                                    sysMain.mTimer.Enabled = True
                                Else
                                    cMsgBoxOK("Exit", "System records show the user name you just entered as being logged in elsewhere. If this is incorrect then ask your System Administrator to reset it.", "Multiple Login", False, False)
                                    Application.Exit()
                                End If
                            Else
                                rs.Close()
                                cMsgBoxOK("Ok", "Your User Account has been Disabled." & vbNewLine & "Please contact I.T. for further assistance.", "User Account Error", True, False)
                            End If
                        Else
                            ' No row means the user name or password did not match; this is
                            ' reported as L002.
                            rs.Close()
                            cMsgBoxOK("Ok", "Error in Login" & vbNewLine & "Please contact support, quote error L002", "Login Module", False, False)
                        End If
                    Catch ex As Exception
                        ' Any exception during the lookup or hand-over that isn't caught further
                        ' in is reported as L003.
                        cMsgBoxOK("Ok", "Error in Login" & vbNewLine & "Please contact support, quote error L003", "Login Module", False, False)
                    End Try
                Else
                    cMsgBoxOK("Ok", "I'm sorry but your version of the system has been disabled. Please contact your relevant support people.", "System Disabled", False, False)

                End If

            Catch oleexception As OleDb.OleDbException
                Dim nativeError As Integer
                ' Only the first provider error decides the message. Native codes 4060 and 18452
                ' take the database-missing path, 17 gives the server message, and every other
                ' code gives the generic credentials message. The code is appended to L001 in the
                ' message text.
                nativeError = oleexception.Errors(0).NativeError
                Select Case nativeError
                    Case 4060, 18452
                        msg = "Database does not exist or the spelling is incorrect."
                        blnServer = True
                    Case 17
                        msg = "Problem connecting to the Server or the Server does not exist."
                    Case Else
                        msg = "Error in SQL System Login. Please Check your Username/Password and Network Connection."
                End Select
                If blnServer <> True Then
                    cMsgBoxOK("Ok", msg & vbNewLine & "If error persists contact support, quote error L001-" & nativeError.ToString, "Login Module", False, False)
                Else
                    Dim bError2 As Boolean = False
                    ' Creation is offered only in help-desk or CRM builds, and only when cMsgBox
                    ' returns 1. Other builds just show the L001 message.
                    If cnstbHelpDeskVer = True Or cnstbCRMVer = True Then
                        If cMsgBox("Yes", "No", "The Database " & cboxDBName.Text & " you are trying to connect to doesn't appear to exist or the spelling is incorrect. Would you like to create this database?", "Information", False, False) = 1 Then
                            ' Creating a database needs the dbcreator server role. On Express,
                            ' ServerUserRole returns True without checking.
                            If ServerUserRole("dbcreator", tUser.Text) Then
                                Cursor.Current = Cursors.WaitCursor
                                ' On success the server and database names are written to the
                                ' registry, plus fixed CRM defaults in CRM builds. Any failed
                                ' write sets bError2 and adds a prompt to run the registry file.
                                ' The login is not retried, so the user must press the button
                                ' again.
                                If SetupDatabase(myConnect) Then
                                    Try
                                        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "DATABASE", txtServerName.Text)
                                    Catch ex As Exception
                                        bError2 = True
                                    End Try
                                    Try
                                        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "NAME", cboxDBName.Text)
                                    Catch ex As Exception
                                        bError2 = True
                                    End Try
                                    If cnstbCRMVer = True Then
                                        Try
                                            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "CRMUSER", "mirazo")
                                        Catch ex As Exception
                                            bError2 = True
                                        End Try
                                        Try
                                            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "CRMPASS", "CRM_PASSWORD_PLACEHOLDER")
                                        Catch ex As Exception
                                            bError2 = True
                                        End Try
                                        Try
                                            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "CRMDATEFORMAT", "US")
                                        Catch ex As Exception
                                            bError2 = True
                                        End Try
                                    End If
                                    Cursor.Current = Cursors.Default
                                    If bError2 = True Then
                                        cMsgBoxOK("Ok", "Some of the registry keys were not properly installed, please run the RegKeys.reg file that you have downloaded.", "Registration Keys Needed", False, False)
                                    End If
                                    cMsgBoxOK("Ok", "The database was created successfully.", "Information", False, False)
                                Else
                                    Cursor.Current = Cursors.Default
                                    cMsgBoxOK("Ok", "There was a problem in creating the database.", "Information", False, False)
                                End If
                            Else
                                cMsgBoxOK("Ok", "The user details you have provided does not have permission to create a database. Please check with your systems administrator.", "Information", False, False)
                            End If
                        End If
                    Else
                        cMsgBoxOK("Ok", msg & vbNewLine & "If error persists contact support, quote error L001-" & nativeError.ToString, "Login Module", False, False)
                    End If
                End If
            End Try
        Else
            ' Reached when the connection string could not be assigned, for example after
            ' GetSQLEdition returned "ERROR".
            cMsgBoxOK("Ok", "Error in Login" & vbNewLine & "Please contact support, quote error L004", "Login Module", False, False)
        End If
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reports whether sUser holds the server role sRole. Express always returns True. Otherwise it
    ''' queries IS_SRVROLEMEMBER on a server-level connection; only a result of 1 gives True, and
    ''' any other result or any error gives False.
    ''' </summary>
    Private Function ServerUserRole(ByVal sRole As String, ByVal sUser As String) As Boolean
        ServerUserRole = False
        If cnstSQLVersion = "EXP" Then
            Return True
        End If
        Dim iResult As Int16 = 0
        Dim sSQL As String = ""
        Dim currentCommand As New System.Data.OleDb.OleDbCommand
        Dim currentConnection As New System.Data.OleDb.OleDbConnection
        Try


            ' Cuts myConnect just before "Initial". For example, "Provider=sqloledb;User ID=u;
            ' pwd=p; Data Source=S; Trusted_Connection=True;Initial Catalog=D;" becomes everything
            ' up to "Trusted_Connection=True;". If "Initial" is absent, the length passed to Mid
            ' is -1, Mid throws, and the outer Catch leaves the result False.
            currentConnection.ConnectionString = Mid(myConnect, 1, InStr(myConnect, "Initial") - 1)
            currentConnection.Open()
            sSQL = "SELECT IS_SRVROLEMEMBER ('" & sRole & "','" & CheckString(sUser) & "')"
            currentCommand.CommandText = sSQL
            currentCommand.Connection = currentConnection

            Try
                ' A query failure leaves iResult at 0, which gives False.
                iResult = FixNullInt(currentCommand.ExecuteScalar)
            Catch ex As Exception

            End Try
            If iResult = 1 Then ServerUserRole = True
            currentCommand.Dispose()
            currentConnection.Close()
            currentConnection.Dispose()
        Catch ex As Exception

        End Try
    End Function

    Private Sub frmLog_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub frmBellerophonLog_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

    End Sub

    ''' <summary>
    ''' Sets up the form: collapses the options group, shrinks the form by 80 and moves it down by
    ''' 40 so its centre stays put, sets the gradient colours, and starts Timer1 so the splash goes
    ''' away on its first tick. It then loads the configured server and database names and opens the
    ''' options when either is missing.
    ''' </summary>
    Private Sub frmLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gcOpts.Height = 20
        Me.Height = Me.Height - 80
        Me.Top = Me.Top + 40
        stdCRed = 156
        stdCGreen = 194
        stdCBlue = 236
        Timer1.Start()
        frmSplash.Show()
        pcgrad.Appearance.BackColor = Color.FromArgb(stdCRed, stdCGreen, stdCBlue)
        pcgrad.Appearance.BackColor2 = Color.White

        Dim myRect As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.Bounds

        Dim bError As Boolean = False
        ' A primary screen narrower than 1024 or shorter than 768 shows a message and exits the
        ' application.
        If myRect.Width < 1024 Then bError = True
        If myRect.Height < 768 Then bError = True

        If bError = True Then
            cMsgBoxOK("Ok", "This Program is best viewed in at least 1024x768, you may therefore not be able to view all information on the screen. Please contact support for further Assistance.", "Screen Resolution Error", False, False)
            Application.Exit()
        End If

        Dim bTS As Boolean = False
        bTS = SystemInformation.TerminalServerSession
        ' Checking ceTS runs its CheckedChanged handler, which sets cnstTSUser for Button1_Click.
        If bTS = True Then ceTS.Checked = True

        Dim sDBlist() As Char = {","}
        Dim sList() As String
        Dim i As Int16 = 0
        ' cnstDBNAME may hold a comma-separated list. For example, "DB1,DB2" adds both to the
        ' combo, selects DB1 and narrows cnstDBNAME to "DB1". In VB both comparisons treat Nothing
        ' and "" alike, so the test just means "not empty".
        If cnstDBNAME <> vbNullString Or cnstDBNAME <> "" Then
            sList = cnstDBNAME.Split(sDBlist)
            For i = 0 To sList.GetUpperBound(0)
                cboxDBName.Properties.Items.Add(sList(i))
            Next
            cboxDBName.Text = cboxDBName.Properties.Items(0)
            cnstDBNAME = cboxDBName.Properties.Items(0)
        End If


        txtDBName.Text = cnstDBNAME
        ' The originals are captured only after the list has been narrowed to its first entry.
        myOriginalDBName = cnstDBNAME
        txtServerName.Text = cnstSERVERNAME
        myOriginalServerName = cnstSERVERNAME
        cboxHelpDeskVer.Checked = cnstbHelpDeskVer
        chCRM.Checked = cnstbCRMVer

        ' An empty server name turns on the override and marks it for a registry write. Help-desk
        ' builds also prefill this machine's SQLEXPRESS instance. The database block below does
        ' the same, with BELLHD as the help-desk default.
        If cnstSERVERNAME = vbNullString Then
            bSetServerReg = True
            chkboxServer.Checked = True
            If cnstbHelpDeskVer = True Then txtServerName.Text = My.Computer.Name.ToString & "\SQLEXPRESS"
        End If
        If cnstDBNAME = vbNullString Then
            bSetDBreg = True
            chkboxChangeDB.Checked = True
            If cnstbHelpDeskVer = True Then cboxDBName.Text = "BELLHD"
        End If
        If cnstSERVERNAME = vbNullString Or cnstDBNAME = vbNullString Then
            ExpandOpts()
        End If
        tUser.Focus()
    End Sub


    ''' <summary>
    ''' Each tick disposes the splash form; any error is ignored.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            frmSplash.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tPass_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tPass.EditValueChanged

    End Sub

    Private Sub tPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tPass.KeyDown
        ' Pressing Enter in the password box runs the same login as the button.
        If e.KeyValue = Keys.Enter Then
            Button1_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the terminal-server box into cnstTSUser, which Button1_Click reads when choosing the
    ''' look.
    ''' </summary>
    Private Sub ceTS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceTS.CheckedChanged
        If ceTS.Checked = True Then
            cnstTSUser = True
        Else
            cnstTSUser = False
        End If
    End Sub

    Private Sub chkboxChangeDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxChangeDB.CheckedChanged
        ' CheckState is converted to Boolean, so Unchecked (0) disables the boxes while Checked
        ' (1) and Indeterminate (2) enable them.
        txtDBName.Enabled = chkboxChangeDB.CheckState
        cboxDBName.Enabled = chkboxChangeDB.CheckState
        ' Unchecking restores the loaded name to both boxes and to cnstDBNAME, which undoes any
        ' typed override.
        If chkboxChangeDB.Checked = False Then
            txtDBName.Text = myOriginalDBName
            cboxDBName.Text = myOriginalDBName
            cnstDBNAME = myOriginalDBName
        Else
            cboxDBName.Focus()
            cboxDBName.SelectAll()
        End If

    End Sub

    Private Sub txtDBName_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDBName.EditValueChanged
    End Sub

    Private Sub txtDBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDBName.KeyDown


    End Sub

    Private Sub txtDBName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDBName.KeyPress
    End Sub

    Private Sub txtDBName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDBName.MouseDown


    End Sub

    Private Sub chkboxServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxServer.CheckedChanged
        ' Same rule as the database box: unchecking puts back the server name captured at load.
        txtServerName.Enabled = chkboxServer.CheckState
        If chkboxServer.Checked = False Then
            txtServerName.Text = myOriginalServerName
            cnstSERVERNAME = myOriginalServerName
        Else
            txtServerName.Focus()
            txtServerName.SelectAll()
        End If
    End Sub

    Private Sub gcOpts_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gcOpts.DoubleClick
        ExpandOpts()

    End Sub

    ''' <summary>
    ''' Toggles the options group between 100 and 20 pixels high. The form height is rebuilt from
    ''' the login panel, the button, the group and a 30-pixel margin; for example, when expanding it
    ''' becomes 100 + pLogin.Height + button1.Height + 30.
    ''' </summary>
    Private Sub ExpandOpts()
        If bExpanded = False Then
            gcOpts.Height = 100
            Me.Height = gcOpts.Height + pLogin.Height + button1.Height + 30
            gcOpts.Text = "Options (Double Click to Hide)"
            bExpanded = True
        Else
            gcOpts.Height = 20
            ' The refresh happens after the group shrinks and before the form resizes, so the form
            ' repaints at the smaller layout.
            Me.Refresh()
            Me.Height = pLogin.Height + button1.Height + gcOpts.Height + 30

            gcOpts.Text = "Options (Double Click to Show)"
            bExpanded = False
        End If
    End Sub

    Private Sub gcOpts_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gcOpts.Paint

    End Sub

    Private Sub cboxDBName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxDBName.KeyDown
    End Sub

    Private Sub cboxDBName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxDBName.KeyPress
    End Sub


    Private Sub cboxDBName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxDBName.LostFocus
        ' A blank database name falls back to the first listed entry. If the list is empty, the
        ' blank stays.
        If Trim(cboxDBName.Text) = "" Then
            If cboxDBName.Properties.Items.Count <> 0 Then
                cboxDBName.Text = cboxDBName.Properties.Items(0)
            End If

        End If
    End Sub

    Private Sub cboxDBName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboxDBName.MouseDown
    End Sub

    Private Sub cboxDBName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDBName.SelectedIndexChanged

    End Sub

    Private Sub ButtonEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtServerNames_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtServerName.ButtonClick, txtServerName.ButtonClick
        ' Servers are enumerated only on the first button press; after that, the filled list is
        ' reused.
        If txtServerName.Properties.Items.Count = 0 Then
            GetSQLSERVERS()
            txtServerName.ShowPopup()
        End If
    End Sub

    ''' <summary>
    ''' Fills the server drop-down from the SQL Server network enumeration, using the ServerName
    ''' column of each row. The configured server is added when it is missing and not empty, both
    ''' after a successful lookup and after a failed one, so the current choice is always
    ''' selectable.
    ''' </summary>
    Private Sub GetSQLSERVERS()
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim sqlLocator As System.Data.Sql.SqlDataSourceEnumerator = System.Data.Sql.SqlDataSourceEnumerator.Instance
            Dim dtSources As DataTable = sqlLocator.GetDataSources

            For Each drv As DataRow In dtSources.Rows
                For Each dcol As DataColumn In dtSources.Columns
                    If dcol.ColumnName = "ServerName" Then
                        txtServerName.Properties.Items.Add(drv.Item(dcol))
                    End If
                Next
            Next
            If txtServerName.Properties.Items.Contains(cnstSERVERNAME) = False Then
                If cnstSERVERNAME <> vbNullString Then
                    txtServerName.Properties.Items.Add(cnstSERVERNAME)
                End If
            End If
        Catch ex As Exception
            If txtServerName.Properties.Items.Contains(cnstSERVERNAME) = False Then
                If cnstSERVERNAME <> vbNullString Then
                    txtServerName.Properties.Items.Add(cnstSERVERNAME)
                End If
            End If
            cMsgBoxOK("Ok", "Could not retrieve the list of SQL servers.", "Information", False, False)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cboxHelpDeskVer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxHelpDeskVer.CheckedChanged
        ' The help-desk and CRM flags below feed the creation offer in Button1_Click and the
        ' script choice in SetupDatabase.
        cnstbHelpDeskVer = cboxHelpDeskVer.Checked
    End Sub

    Private Sub chCRM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chCRM.CheckedChanged
        cnstbCRMVer = chCRM.Checked
    End Sub

    Private Sub txtServerName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServerName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Result codes for CheckVersion. SetupDatabase acts on Equal, Failed and DatabaseNotFound, and
    ''' treats every other value as failure.
    ''' </summary>
    Private Enum VersionCheck
        Failed
        Equal
        DatabaseIsMoreNew
        DatabaseIsOlder
        DatabaseNotFound
    End Enum


    ''' <summary>
    ''' Connection and command shared by SetupDatabase, CheckVersion and RunScript. CheckVersion
    ''' replaces sqlCmd and closes sqlCon when the database is missing, and RunScript reopens it
    ''' when needed.
    ''' </summary>
    Private sqlCon As New OleDbConnection
    Private sqlCmd As New OleDbCommand
    ''' <summary>
    ''' Creates the database when it does not exist. It connects at server level, asks CheckVersion,
    ''' and returns True without running anything if the database already exists, or False if the
    ''' check failed. This parameter hides the form's own myConnect field.
    ''' </summary>
    Public Function SetupDatabase(ByVal myConnect As String) As Boolean
        Dim tResult As Boolean = False

        Try
            Try
                sqlCon.Close()
            Catch ex As Exception

            End Try
            ' Strips the catalog, as ServerUserRole does. A missing "Initial" makes Mid throw, and
            ' the Catch returns False.
            sqlCon.ConnectionString = Mid(myConnect, 1, InStr(myConnect, "Initial") - 1)
            sqlCon.Open()
        Catch
            Return tResult
        End Try

        Select Case CheckVersion()
            Case VersionCheck.Equal
                ' Each Select Case True with a single Case True just runs its body.
                Select Case True
                    Case True
                        Return True
                End Select
            Case VersionCheck.Failed
                Select Case True
                    Case True
                        Return False
                End Select
            Case VersionCheck.DatabaseNotFound
                Select Case True
                    Case True
                        Dim sWork As String
                        Dim sResult As String
                        sWork = My.Resources.CreateDB.ToString
                        ' Each script has the literal BELLHELPDESK replaced by cnstDBNAME before
                        ' it runs. The existence check in CheckVersion uses the combo text
                        ' instead.
                        sResult = sWork.Replace("BELLHELPDESK", cnstDBNAME)
                        tResult = RunScript(sResult)

                        sWork = My.Resources.CreateSystemTables
                        sResult = sWork.Replace("BELLHELPDESK", cnstDBNAME)
                        ' Results are combined with And, so one failed script makes the overall
                        ' result False while the later scripts still run.
                        tResult = RunScript(sResult) And tResult

                        ' Help-desk tables take precedence when both build flags are set. The data
                        ' script runs only if everything so far succeeded, so assigning its result
                        ' directly has the same effect as And. For example, if the tables fail,
                        ' the data is skipped and the flag stays False.
                        If cnstbHelpDeskVer = True Then
                            sWork = My.Resources.CreateHelpdeskTables
                            sResult = sWork.Replace("BELLHELPDESK", cnstDBNAME)
                            tResult = RunScript(sResult) And tResult
                            If tResult = True Then
                                sWork = My.Resources.CreateHelpdeskData
                                sResult = sWork.Replace("BELLHELPDESK", cnstDBNAME)
                                tResult = RunScript(sResult)
                            End If
                        ElseIf cnstbCRMVer = True Then
                            sWork = My.Resources.CreateCRMTables
                            sResult = sWork.Replace("BELLHELPDESK", cnstDBNAME)
                            tResult = RunScript(sResult) And tResult
                            If tResult = True Then
                                sWork = My.Resources.CreateCRMData
                                sResult = sWork.Replace("BELLHELPDESK", cnstDBNAME)
                                tResult = RunScript(sResult)
                            End If
                        End If


                        sWork = My.Resources.CreateSystemData
                        sResult = sWork.Replace("BELLHELPDESK", cnstDBNAME)
                        Dim sFinal As String = ""
                        ' The system data script has its *TRIALKEY* marker replaced with an
                        ' encrypted text built from today's date, so the key depends on the local
                        ' date format.
                        sFinal = sResult.Replace("*TRIALKEY*", Encrypt("TRIAL-" & Now.Date & "|14"))
                        tResult = RunScript(sFinal) And tResult
                End Select
            Case Else
                Select Case True
                    Case True
                        tResult = False
                End Select
        End Select

        Return tResult
    End Function


    ''' <summary>
    ''' Splits a script into batches and runs each non-empty one on sqlCon. A failing batch marks
    ''' the script as failed, but the remaining batches still run; a failure to open the connection
    ''' returns False at once.
    ''' </summary>
    Public Function RunScript(ByVal strFile As String) As Boolean
        Dim sCommands() As String
        sCommands = ParseScriptToCommands(strFile)
        Dim s As String
        Dim bFailed As Boolean = False
        Try
            If sqlCon.State <> ConnectionState.Open Then
                sqlCon.Open()
            End If
            sqlCmd.Connection = sqlCon
            For Each s In sCommands
                ' Splitting leaves an empty piece after a trailing GO. For example,
                ' "A\r\nGO\r\nB\r\nGO\r\n" gives "A", "B" and "", and the empty piece is skipped
                ' here.
                If s.Length > 0 Then
                    ' Batches that mention agStatus sound a beep before running.
                    If s.Contains("agStatus") = True Then Beep()
                    sqlCmd.CommandText = s
                    Try
                        sqlCmd.ExecuteNonQuery()
                    Catch ex As Exception
                        bFailed = True
                    End Try
                End If
            Next
        Catch ex As Exception
            Return (False)
        End Try
        Return (Not bFailed)
    End Function

    ''' <summary>
    ''' Counts the databases named like the combo text. A count of 0 closes sqlCon and reports
    ''' DatabaseNotFound; any other count reports Equal, and any exception reports Failed.
    ''' </summary>
    Public Function CheckVersion() As Integer
        Try
            sqlCmd = New OleDbCommand("select count(*) from sys.databases where name=?", sqlCon)
            ' OLE DB parameters are positional, so this value fills the single ? and the "@name"
            ' label has no effect.
            sqlCmd.Parameters.AddWithValue("@name", cboxDBName.Text)
            Dim sresult As String = sqlCmd.ExecuteScalar.ToString
            sqlCmd.Parameters.Clear()
            If sresult = "0" Then
                sqlCon.Close()
                Return VersionCheck.DatabaseNotFound
            Else
                Return VersionCheck.Equal
            End If
        Catch sqlex As SqlException
            Return VersionCheck.Failed
        Catch ex As Exception
            Return VersionCheck.Failed
        End Try
    End Function


    Public Function ParseScriptToCommands(ByVal strScript As String) As String()
        ' Splits on GO followed by a CRLF, ignoring case. Scripts with bare line feeds are not
        ' split and run as one batch.
        Return System.Text.RegularExpressions.Regex.Split(strScript, "GO" & vbCrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function

#End Region

End Class
