Imports System.Windows.Forms

' The start: the login form, on a database name that does not exist yet, offers to create it from
' the program's own scripts; then the README's first user reaches the main window, and a wrong
' password gets the program's own refusal.
Public Class LoginDatabase
    Public ReadOnly Name As String = "belltest" & DateTime.Now.ToString("MMddHHmmss")
    Public ReadOnly CreationSaid As New MessageBoxes()
    Public ReadOnly Login As frmBellerophonLog

    Public Sub New()
        Login = LoginTests.OpenLogin(Name, LoginTests.FirstUser, LoginTests.FirstPassword)
        CreationSaid.Run(Sub() Login.button1.PerformClick())
    End Sub
End Class

Public Class LoginTests
    Implements IClassFixture(Of LoginDatabase)

    Public Const FirstUser As String = "ADMIN"
    Public Const FirstPassword As String = "admin"
    Private ReadOnly db As LoginDatabase

    Public Sub New(ByVal db As LoginDatabase)
        Me.db = db
    End Sub

    Friend Shared Function OpenLogin(ByVal database As String, ByVal user As String, ByVal password As String) As frmBellerophonLog
        Dim login As New frmBellerophonLog
        login.Show()
        login.chkboxServer.Checked = True
        login.txtServerName.Text = "127.0.0.1"
        login.chkboxChangeDB.Checked = True
        login.cboxDBName.Text = database
        login.tUser.Text = user
        login.tPass.Text = password
        Return login
    End Function

    <Fact>
    Public Sub NewDatabaseIsCreatedThenFirstUserReachesMainWindow()
        Assert.Contains(db.CreationSaid.Said, Function(s) s.Contains("created successfully"))
        ' the user logs in again on the same form
        Dim login = db.Login
        Dim before = Application.OpenForms.OfType(Of frmBellerophon)().ToList()   ' windows other tests' sessions left
        Dim boxes As New MessageBoxes()
        boxes.Run(Sub() login.button1.PerformClick())
        Dim main = Application.OpenForms.OfType(Of frmBellerophon)().SingleOrDefault(Function(f) f.Visible AndAlso Not before.Contains(f))
        Assert.NotNull(main)
        Assert.False(login.Visible)
        Assert.True(main.nbcMain.Groups.Count > 0)
        Assert.StartsWith("Welcome ", main.xtpWelcome.Text)
        boxes.Run(Sub() main.Close())
    End Sub

    ' A statement of a setup script that the server refuses fails the script's run, so that a new
    ' database whose scripts failed is not reported as created.
    <Fact>
    Public Sub SetupScriptWithARefusedStatementFails()
        Dim go = vbCrLf & "GO" & vbCrLf
        Assert.False(db.Login.RunScript("USE [" & db.Name & "]" & go & "SELECT NOSUCHCOLUMN FROM s3USER" & go & "SELECT COUNT(*) FROM s3USER" & go))
        Assert.True(db.Login.RunScript("USE [" & db.Name & "]" & go & "SELECT COUNT(*) FROM s3USER" & go))
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Dim login = OpenLogin(db.Name, FirstUser, "not the password")
        Dim before = Application.OpenForms.OfType(Of frmBellerophon)().ToList()
        Dim boxes As New MessageBoxes()
        boxes.Run(Sub() login.button1.PerformClick())
        Assert.Contains(boxes.Said, Function(s) s.StartsWith("Error in Login"))
        Assert.True(login.Visible)
        Assert.DoesNotContain(Application.OpenForms.OfType(Of frmBellerophon)(), Function(f) f.Visible AndAlso Not before.Contains(f))
        login.Close()
    End Sub
End Class
