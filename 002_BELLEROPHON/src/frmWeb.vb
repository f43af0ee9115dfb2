' A small browser window that navigates to typed addresses and uses home, back and forward
' buttons. Each navigation is written to the s3WEBMONITOR table through the owning main form's
' OleDb connection, stamped with that form's user ID. Controls show hover help in the same way as
' the other forms.
Imports System.Data.oledb
Public Class frmWeb
    ''' <summary>
    ''' The owning form supplies the connection, the user ID, the seed for new IDs and the help
    ''' context.
    ''' </summary>
    Public myDad As frmBellerophon
    Public MainForm As Form

    Public mymum As frmBellerophon

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' ControlChars.Cr is Enter. Whatever was typed is passed to Navigate unchanged.
        If e.KeyChar = ControlChars.Cr Then
            WebBrowser1.Navigate(TextBox1.Text)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        WebBrowser1.GoHome()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        WebBrowser1.GoBack()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WebBrowser1.GoForward()
    End Sub

    Private Sub logPage(ByVal sPage As String)
        Dim myOleCmd As New OleDbCommand
        Dim mySQLServer As String

        Dim myThis As frmBellerophon
        myThis = myDad
        Dim sTime As String
        Dim sDate As String

        ' The time is written with a fixed date prefix, so only its time-of-day part carries
        ' information.
        sTime = Format(Now, "01/01/1901 HH:mm:ss")
        sDate = Format(Now, "MM/dd/yyyy")

        ' Only the URL goes in as a parameter, matched by position to the ? placeholder. The ID,
        ' user and date values are concatenated into the SQL.
        mySQLServer = "INSERT INTO s3WEBMONITOR(SYSID,USERID,URL,dDATE,dTIME) VALUES (" & _
                GetNewSeed(myThis).ToString & "," & Str(myThis.UserId) & ",?,'" & sDate & "','" & sTime & "') "
        Try
            myOleCmd.CommandText = mySQLServer
            myOleCmd.Parameters.AddWithValue("@URL", sPage)
            myOleCmd.Connection = myThis.myOleConnection
            ' Any error while running the insert is swallowed, so navigation continues without a
            ' log row.
            myOleCmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try

    End Sub


    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        ' Navigating also fires for the home, back and forward buttons, so those pages are logged
        ' too.
        logPage(e.Url.ToString())
    End Sub


    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strHelpText As String
        Try
            strHelpText = sender.text
        Catch
            strHelpText = "Help"
        End Try
        If strHelpText = "" Then strHelpText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strHelpText, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim cCtrl As Control

        For Each cCtrl In ParentCont.Controls
            If cCtrl.Controls.Count > 0 Then
                ItterateControls(cCtrl)
            End If
            Try
                AddHandler cCtrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub


    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub


End Class
