' Adds hover help to the form: when it loads, it walks every nested control and hooks each one's
' MouseHover to DoHelp, which calls ShowHelp with the form's name, the control's name, myDad and
' the control's text. The public fields hold the signed-in user's details and the database
' connections.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing.Imaging
Imports ADODB

Partial Public Class frmDesk

    Public WithEvents myConnection As New Connection
    Public WithEvents myOleConnection As New System.Data.OleDb.OleDbConnection
    Public SecClear As Integer

    Public UserDept As String
    Public UserDeptID As Long
    Public UserId As Long
    Public UserPass As String
    Public UserName As String
    Public mLastMessage As Long
    Public bLeftBar As Boolean
    Public bRightBar As Boolean
    Public currentForm
    Public Messcount As Long = 1
    Public myUserIntMenu As myUserMenu

    Private myClick As Short = 0
    Private myFontSize As Short = 1
    Private myTimeOut As Short = 1

    Public myDad As frmBellerophon
    Public myMum As frmBellerophon

    ' Window message constants
    Private Const WM_SYSCOMMAND As Long = &H112
    Private Const SC_MAXIMIZE As Long = 61488

    Private Declare Function SendMessage _
    Lib "user32" Alias "SendMessageA" _
      (ByVal hwnd As Integer, _
       ByVal wMsg As Integer, _
       ByVal wParam As Integer, _
       ByVal lParam As Integer) _
       As Integer

    Private Declare Function SetParent Lib "user32.dll" _
    (ByVal hWndChild As Integer, _
     ByVal hWndNewParent As Integer) _
    As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Reads the caption through late binding, so any sender works; if the text is unreadable or
    ''' empty, "Help" is used instead.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mhelp As String
        Try
            mhelp = sender.text
        Catch se As Exception
            mhelp = "Help"
        End Try

        If mhelp = "" Then mhelp = "Help"

        Call ShowHelp(Me.Name, sender.Name, myDad, mhelp, Nothing)

    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim m As Control

        ' Depth-first: a container's children get their handlers before the container itself does.
        For Each m In ParentCont.Controls
            If m.Controls.Count > 0 Then
                Call ItterateControls(m)
            End If
            ' A failure here is ignored so the rest of the controls still get hooked.
            Try
                AddHandler m.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next m

    End Sub

    ''' <summary>
    ''' Runs once per load; walking the tree again would add a second DoHelp handler to every
    ''' control.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
