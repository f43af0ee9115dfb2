' A floating help popup that places itself at the mouse pointer, shows a help message, can speak
' it, and can update, add or delete that message's row in the agHELP table through myDad's OleDb
' connection. Mouse enter and hover on the form and its controls clear bHide, mouse leave sets it,
' and each tHelp tick closes the form once bHide is set. pTimer counts ticks in iDelay before
' showing the form and starting speech. Update and delete read the row key from txtHelpMsg.Tag.
Imports System.Data.OleDb


' This is a form that displays informative messages, it is updatable.
Public Class frmHelp
    ''' <summary>
    ''' Written by the mouse enter, hover and leave handlers and read by tHelp_Tick to decide
    ''' whether to close.
    ''' </summary>
    Public bHide As Boolean = False 'first condition is that the form does not hide
    Public myDad As frmBellerophon
    Public tempform As String
    Public tempobj As String
    ''' <summary>
    ''' Counts pTimer ticks from 0: ticks one to five raise it to 5, and the sixth tick shows the
    ''' form.
    ''' </summary>
    Public iDelay As Short = 0
    Private Sub frmHelp_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' this is for the help form to set itself as user clicks on items at a
        If Cursor.Position.Y - 2 + Me.Height > Screen.PrimaryScreen.Bounds.Height Then
            Me.Top = Cursor.Position.Y - Me.Height + 4
        Else
            Me.Top = Cursor.Position.Y - 8
        End If

        If Cursor.Position.X - 2 + Me.Width > Screen.PrimaryScreen.Bounds.Width Then
            Me.Left = Cursor.Position.X - Me.Width + 4
        Else
            Me.Left = Cursor.Position.X - 8
        End If
        ' Clears any selection so the message is not shown highlighted when the form activates.
        txtHelpMsg.SelectionLength = 0
    End Sub

    Public Sub FormLoad()
    End Sub
    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only direct children in Me.Controls get the hover handler, not controls nested inside
        ' them.
        For Each c As Control In Me.Controls
            AddHandler c.MouseHover, AddressOf myMouseHover
        Next
        ' The box is the inverse of cnstbHelpSpeak, so checked means no speech; a change here
        ' raises chkboxSpeak_CheckedChanged.
        Me.chkboxSpeak.Checked = Not cnstbHelpSpeak 'reverse
    End Sub

    Private Sub tHelp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tHelp.Tick
        If bHide = True Then
            Me.Close()
            PtHelpGirl1.StopTalking()
        End If
    End Sub
    Private Sub myMouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter, txtHelpMsg.MouseEnter, btnUpdateHelp.MouseEnter, BtnDisableHelp.MouseEnter, BtnAddHelp.MouseEnter, deletebtn.MouseEnter, lblHelpTitle.MouseEnter, TitleTxt.MouseEnter, PtHelpGirl1.MouseEnter, chkboxSpeak.MouseEnter
        bHide = False
    End Sub
    Private Sub myMouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bHide = False
    End Sub
    Private Sub PtHelpGirl1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PtHelpGirl1.MouseHover
        bHide = False
    End Sub

    Private Sub myMouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave, txtHelpMsg.MouseLeave, btnUpdateHelp.MouseLeave, BtnDisableHelp.MouseLeave, BtnAddHelp.MouseLeave, deletebtn.MouseLeave, lblHelpTitle.MouseLeave, TitleTxt.MouseLeave, PtHelpGirl1.MouseLeave, chkboxSpeak.MouseLeave
        bHide = True
    End Sub
    Private Sub btnUpdateHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateHelp.Click
        Dim sSqlCmd As String = ""
        Dim myCommand As New OleDbCommand
        sSqlCmd = "UPDATE agHELP SET HELPTEXT=?, TITLE=? WHERE SYSHELP=?"
        ' OleDb parameters are positional, so AddWithValue order must match the ? placeholders;
        ' If(x,"") turns Nothing into an empty string.
        myCommand.Parameters.AddWithValue("?", If(Me.txtHelpMsg.Text, ""))
        myCommand.Parameters.AddWithValue("?", If(Me.TitleTxt.Text, ""))
        myCommand.Parameters.AddWithValue("?", Me.txtHelpMsg.Tag.ToString)
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = sSqlCmd
        Try
            ' On failure only a message box appears; the form closes either way.
            myCommand.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Could not Update the Message.", "Error", False, False)
        End Try
        Me.Close()
    End Sub

    Private Sub Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddHelp.Click  'add it to database
        Dim sSqlCmd As String = ""
        Dim myCommand As New OleDbCommand
        ' Empty fields get defaults: title "Help" and a single-space message.
        If (TitleTxt.Text = "") Then TitleTxt.Text = "Help"
        If (Me.txtHelpMsg.Text = "") Then Me.txtHelpMsg.Text = " "
        ' No column list, so the five values fill the table's columns in order: new key from
        ' GetNewSeed, title, tempform, tempobj, text; the closing parenthesis is appended later.
        sSqlCmd = "INSERT INTO agHELP VALUES (?,?,?,? ,? "
        myCommand.Parameters.AddWithValue("?", GetNewSeed(myDad).ToString)
        myCommand.Parameters.AddWithValue("?", If(TitleTxt.Text, ""))
        myCommand.Parameters.AddWithValue("?", If(tempform, ""))
        myCommand.Parameters.AddWithValue("?", If(tempobj, ""))
        myCommand.Parameters.AddWithValue("?", If(Me.txtHelpMsg.Text, ""))
        sSqlCmd += ")"
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = sSqlCmd
        Try
            myCommand.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Could not Save the Message.", "Error", False, False)
        End Try
        Me.Close()
    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deletebtn.Click   'delete it from database and close the form
        Dim sSqlCmd As String = ""
        Dim myCommand As New OleDbCommand
        sSqlCmd = "delete from agHELP where SYSHELP = ?"
        myCommand.Parameters.AddWithValue("?", Me.txtHelpMsg.Tag.ToString)
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = sSqlCmd
        Try
            myCommand.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Could not Delete the Message.", "Error", False, False)
        End Try
        Me.Close()
    End Sub

    Private Sub BtnDisableHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisableHelp.Click  ' just set that help boolean to false
        ' Turns help off globally and mirrors the state onto myDad's menu check item.
        cnstShowHelp = False 'This state tells if help is shown or not
        myDad.BarCheckItem1.Checked = cnstShowHelp       'Used elsewhere to see if help is shown.
        Me.Close()
    End Sub

    Private Sub pTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pTimer.Tick
        If Not iDelay = 5 Then
            Me.iDelay += CShort(1)
        Else
            Me.Show()
            ' When the box is checked pTimer stays enabled, so each later tick calls Show again.
            If Not Me.chkboxSpeak.Checked Then
                PtHelpGirl1.Say(Me.txtHelpMsg.Text)
                pTimer.Enabled = False
            End If
        End If
    End Sub

    Private Sub chkboxSpeak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxSpeak.CheckedChanged
        ' Unchecking re-enables pTimer; iDelay is never reset, so once it has reached 5 the next
        ' tick speaks at once.
        If Me.chkboxSpeak.Checked Then
            cnstbHelpSpeak = False
            PtHelpGirl1.StopTalking()
        Else
            cnstbHelpSpeak = True
            pTimer.Enabled = True
        End If
    End Sub
End Class
