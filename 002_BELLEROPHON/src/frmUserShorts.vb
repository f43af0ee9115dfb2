' Lets the signed-in user assign icons to screens as personal shortcuts, stored as rows in
' s3USERSHORTS keyed by user id and form name. FormStart fills two lists: every screen from
' s3SECURITYFORMS, showing this user's chosen icon where one exists, and every image in
' ImageList1. Adding first checks s3SECURITYACCESS for the selected screen, then deletes and
' reinserts the row; removing deletes it; both reload the screen list afterwards. myDad supplies
' both connections and the user id, so it must be set before FormStart or any button runs.
Partial Public Class frmUserShorts
    ''' <summary>
    ''' Source of myConnection (ADODB), myOleConnection (OLE DB) and UserId for every query here.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only touched on dispose, to clear its bMyShorts flag.
    ''' </summary>
    Public myMum As myUserMenu
    ' where thos MDIChild menu lives
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' On badly drawing overs and undraw ?
        On Error Resume Next
        Dim lgBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(lgBrush, Me.ClientRectangle)
        ' Always free the brush to avoid running out of resources
        lgBrush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The Try also covers myMum never having been set.
    ''' </summary>
    Private Sub frmUserShorts_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try ' Just in case the Dad's already been destroyed
            myMum.bMyShorts = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name this handles Load, so the skin is applied once.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    Public Sub FormStart()
        GetScreens()
        GetIcons()
    End Sub

    Private Sub GetIcons()
        Dim c As Short
        lvIcons.Items.Clear()
        ' Items get empty text and image index c, so an item's position equals its image index;
        ' bAddChecked_Click relies on this when it stores SelectedIndices(0) as ICON.
        For c = 0 To ImageList1.Images.Count - 1
            lvIcons.Items.Add("", c)
        Next c

    End Sub

    Private Sub GetScreens()
        Dim rsData As New ADODB.Recordset
        Dim tmpString As String
        Dim tmpItem As System.Windows.Forms.ListViewItem
        rsData.ActiveConnection = myDad.myConnection
        Try
            lvScreens.Items.Clear()

            ' The user filter sits in the ON clause rather than WHERE, so screens without a
            ' shortcut still appear, with null USERID and ICON.
            tmpString = "SELECT s3USERSHORTS.USERID,s3SECURITYFORMS.SYSID,s3USERSHORTS.ICON, s3SECURITYFORMS.sSCREENNAME, s3SECURITYFORMS.sFORMNAME, s3SECURITYFORMS.mMODULEID FROM s3SECURITYFORMS LEFT OUTER JOIN s3USERSHORTS ON s3SECURITYFORMS.sFORMNAME = s3USERSHORTS.FORMNAME AND s3USERSHORTS.USERID = " & myDad.UserId.ToString & " ORDER BY s3SECURITYFORMS.sSCREENNAME"

            rsData.Open(tmpString)
            ' On an empty result MoveFirst raises an error, which the outer Catch swallows,
            ' leaving the list empty.
            rsData.MoveFirst()
            Do While Not rsData.EOF
                ' The join only takes this user's shortcuts, so each screen gives one row.
                tmpItem = New System.Windows.Forms.ListViewItem((rsData.Fields("SYSID").Value.ToString))
                tmpItem.SubItems.Add(rsData.Fields("sSCREENNAME").Value.ToString)
                ' Subitem 2, the form name, is the key that add, remove and the access check read
                ' back.
                tmpItem.SubItems.Add(rsData.Fields("sFORMNAME").Value.ToString)
                Try
                    ' For screens without a shortcut the fields are null; the empty Catch keeps
                    ' such values from ending the loop, and the item stays without an image.
                    If rsData.Fields("USERID").Value = myDad.UserId Then
                        tmpItem.ImageIndex = rsData.Fields("ICON").Value
                    End If
                Catch ex As Exception
                End Try
                lvScreens.Items.Add(tmpItem)
                rsData.MoveNext()
            Loop
            rsData.Close()
        Catch ex As Exception

        Finally
            ' Closes the recordset if an error skipped the Close above.
            If rsData.State = ADODB.ObjectStateEnum.adStateOpen Then rsData.Close()
        End Try
    End Sub


    Private Sub bAddChecked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAddChecked.Click
        If lvScreens.SelectedItems.Count < 1 Or lvIcons.SelectedItems.Count < 1 Then
            cMsgBoxOK("OK", "Select a screen and an Icon", "Error on Add", True, True)
            Exit Sub
        End If
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim strSql As String
        If CheckUserAccess() Then
            ' Removing this user's existing row for this form first means adding again replaces the icon
            ' instead of piling up rows.
            strSql = "DELETE FROM s3USERSHORTS WHERE FORMNAME=? AND USERID=" & myDad.UserId.ToString
            cmd.Parameters.AddWithValue("FORMNAME", lvScreens.SelectedItems(0).SubItems(2).Text)
            Try
                cmd.Connection = myDad.myOleConnection
                cmd.CommandText = strSql
                ' A failed delete is ignored so the insert is still tried.
                cmd.ExecuteScalar()
            Catch ex As Exception
            End Try
            ' ICON is the selected icon's position, for example 2 for the third icon.
            strSql = "INSERT INTO s3USERSHORTS (SYSID,USERID,FORMNAME,ICON) VALUES (" & _
                GetNewSeed(myDad).ToString & "," & _
                myDad.UserId.ToString & ",?," & _
                lvIcons.SelectedIndices(0).ToString & _
                ")"
            ' The same command is reused, and the ? placeholder is positional, so the old
            ' parameter must go before the new one is added.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("FORMNAME", lvScreens.SelectedItems(0).SubItems(2).Text)
            Try
                cmd.Connection = myDad.myOleConnection
                cmd.CommandText = strSql
                cmd.ExecuteScalar()
            Catch ex As Exception
            End Try
            ' Reloads so the new icon shows beside the screen.
            GetScreens()
        Else
            cMsgBoxOK("Ok", "Cannot create a Shortcut to this Screen as you've not been setup to Access it in System Security. Contact your SuperUser or Line Manager.", "Security Problem", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Any granted button on the selected screen's form allows a shortcut. If anything throws,
    ''' including no selected screen, the Catch has no Return, so the function yields False.
    ''' </summary>
    Private Function CheckUserAccess() As Boolean
        Dim rsData As New ADODB.Recordset
        Try
            Dim myGrant As Boolean = False
            Dim strSql As String = ""
            ' Build a Records to find out if this opIDion is granted
            strSql = "SELECT s3SECURITYACCESS.USERID, s3SECURITYBUTTONS.bBUTTONNAME, s3SECURITYBUTTONS.bBUTTONSYSNAME, s3SECURITYFORMS.sSCREENNAME, s3SECURITYFORMS.sFORMNAME, s3SECURITYMODULES.mMODULENAME FROM s3SECURITYFORMS LEFT OUTER JOIN s3SECURITYMODULES ON s3SECURITYFORMS.mMODULEID = s3SECURITYMODULES.SYSID RIGHT OUTER JOIN s3SECURITYBUTTONS ON s3SECURITYFORMS.SYSID = s3SECURITYBUTTONS.fFORMID RIGHT OUTER JOIN s3SECURITYACCESS ON s3SECURITYBUTTONS.SYSID = s3SECURITYACCESS.oOPTIONID WHERE s3SECURITYACCESS.USERID = " & Str(myDad.UserId)

            ' A keyset cursor gives a real RecordCount; a forward-only cursor would report -1 and
            ' skip the loop.
            rsData.Open((strSql), myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsData.RecordCount > 0 Then
                rsData.MoveFirst()
                Do While Not rsData.EOF
                    ' You have access
                    If Not IsDBNull(rsData.Fields("sFORMNAME").Value) AndAlso lvScreens.SelectedItems(0).SubItems(2).Text = rsData.Fields("sFORMNAME").Value Then
                        myGrant = True
                        Exit Do
                    End If
                    rsData.MoveNext()
                Loop
            End If
            rsData.Close()
            Return myGrant
        Catch ex As Exception
        Finally
            If rsData.State = ADODB.ObjectStateEnum.adStateOpen Then rsData.Close()
        End Try
    End Function
    Private Sub bRemoveRights_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRemoveRights.Click
        If lvScreens.SelectedItems.Count < 1 Then cMsgBoxOK("OK", "Select a screen", "Error on Delete", True, True) : Exit Sub
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim strSql As String
        ' Deleting a row that does not exist is harmless, and errors are ignored.
        strSql = "DELETE FROM s3USERSHORTS WHERE FORMNAME=? AND USERID=" & myDad.UserId.ToString
        cmd.Parameters.AddWithValue("FORMNAME", lvScreens.SelectedItems(0).SubItems(2).Text)
        Try
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = strSql
            cmd.ExecuteScalar()
        Catch ex As Exception
        End Try
        GetScreens()
    End Sub

    ''' <summary>
    ''' Uses the hovered control's text as the help title, falling back to "Help" when it is empty
    ''' or cannot be read.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelp As String
        ' Set the help string
        Try
            sHelp = sender.text
        Catch ex As Exception
            sHelp = "Help"
        End Try
        If sHelp = "" Then sHelp = "Help"
        ' Help is looked up by this form's name and the control's name.
        ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myControl As Control
        For Each myControl In ParentCont.Controls
            ' Recurses first so controls inside containers get the handler too; containers
            ' themselves also get it.
            If myControl.Controls.Count > 0 Then ItterateControls(myControl)
            Try
                AddHandler myControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A second Load handler alongside the one that applies the skin.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Se the Help Code
        ItterateControls(Me)
    End Sub
End Class
