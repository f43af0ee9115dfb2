' Shows an icon picker and a grid of active users, with hover help on the form's controls.
' FormStart fills the icon list, PopUsers binds users to GridUsers, and Load wires each control's
' MouseHover to DoHelp.
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraEditors
Imports System.Runtime.Serialization.Formatters.Binary

Public Class frmUserShortcuts
    Public myDad As frmBellerophon
    Public myMum As myUserMenu

    Sub FormStart()
        GetIcons()
    End Sub
    Private Sub GetIcons()
        ilbc1.Items.Clear()
        ' Adds one uncaptioned item per image, whose image index equals its position, so every
        ' icon in icMain24x24 is listed.
        For t As Int16 = 0 To icMain24x24.Images.Count - 1
            ilbc1.Items.Add("", t)
        Next
    End Sub
    Private Sub PopUsers()
        Dim SQL As String = ""
        Dim rsUsers As New ADODB.Recordset
        ' STATUS, DATE and TIME each come from a subquery sorted by sDate then sTime descending,
        ' so each takes the most recent movement; the right outer joins keep users who lack staff,
        ' department or image rows.
        SQL = "SELECT s3USER.USERNAME, s3USER.ACCESSLEVEL, s3USER.ENABLED, s3STAFF.FORENAME, s3STAFF.SURNAME, s3STAFFDEPARTMENTS.DEPARTMENT, "
        SQL &= "(SELECT TOP (1) STATUS FROM s3USERMOVEMENTS "
        SQL &= "WHERE (s3USER.SYSID = USERID) ORDER BY sDate DESC, sTime DESC) AS STATUS, "
        SQL &= "(SELECT TOP (1) sDate FROM s3USERMOVEMENTS AS s3USERMOVEMENTS_2 "
        SQL &= "WHERE (s3USER.SYSID = USERID) ORDER BY sDate DESC, sTime DESC) AS DATE, "
        SQL &= "(SELECT TOP (1) sTime FROM s3USERMOVEMENTS AS s3USERMOVEMENTS_1 "
        SQL &= "WHERE(s3USER.SYSID = USERID) ORDER BY sDate DESC, sTime DESC) AS TIME, s3STAFFIMAGES.IMAGE "
        SQL &= "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
        SQL &= "s3STAFFIMAGES RIGHT OUTER JOIN "
        SQL &= "s3STAFF ON s3STAFFIMAGES.STAFFID = s3STAFF.SYSID ON s3STAFFDEPARTMENTS.SYSID = s3STAFF.DEPARTMENT RIGHT OUTER JOIN "
        SQL &= "s3USER ON s3STAFF.USERid = s3USER.SYSID "
        ' Keeps only enabled users whose latest status does not start with WEB; a user with no
        ' movements gets NULL there, which fails NOT LIKE, so they are dropped too.
        SQL &= "WHERE (s3USER.ENABLED = 'true') AND "
        SQL &= "((SELECT TOP (1) STATUS FROM s3USERMOVEMENTS AS s3USERMOVEMENTS_3 "
        SQL &= "WHERE(s3USER.SYSID = USERID) ORDER BY sDate DESC, sTime DESC) NOT LIKE 'WEB%') "
        SQL &= "ORDER BY s3STAFF.FORENAME, s3STAFF.SURNAME"
        rsUsers.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        rsUsers.Close()
        Dim da As New System.Data.OleDb.OleDbDataAdapter(SQL, myDad.myOleConnection)
        Dim dt As New DataTable("Users")
        da.Fill(dt)
        GridUsers.DataSource = dt
    End Sub

    Private Sub GridUsers_Click(sender As Object, e As EventArgs) Handles GridUsers.Click

    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim helpCaption As String = ""
        ' sender is late-bound, so a sender without Text, or with empty Text, gets the caption
        ' Help.
        Try
            helpCaption = sender.text
        Catch ex As Exception
            helpCaption = "Help"
        End Try
        If helpCaption = "" Then helpCaption = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, helpCaption, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim cont As Control
        ' Recursion reaches controls at every depth, and containers also get the handler.
        For Each cont In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    Private Sub frmGen_Load(sender As Object, e As EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub
End Class
