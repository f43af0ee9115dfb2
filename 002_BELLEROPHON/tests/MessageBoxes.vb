Imports System.Windows.Forms

' Answers the program's own message boxes (frmcMsgBox, frmcMsgBoxBig, frmMsgBoxBigNew, frmMsgBoxOKNew) and plain MsgBoxes while a step runs, the way a
' user would, and keeps what each one said.
Public Class MessageBoxes
    Public ReadOnly Said As New List(Of String)
    Private ReadOnly answer As Integer

    ' answer: 1 clicks each box's first button, 2 its second where it has one
    Public Sub New(Optional ByVal answer As Integer = 1)
        Me.answer = answer
    End Sub

    Public Sub Run(ByVal stepToRun As Action)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub() AnswerOpenBoxes()
        t.Start()
        Try
            stepToRun()
            For i As Integer = 1 To 5
                Application.DoEvents()
            Next
        Finally
            t.Stop()
        End Try
    End Sub

    Private Sub AnswerOpenBoxes()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Continue For
            If TypeOf f Is frmcMsgBox Then
                Dim box = DirectCast(f, frmcMsgBox)
                Said.Add(box.Prompt)
                If answer = 2 AndAlso box.Button2.Visible Then box.Button2.PerformClick() Else box.Button1.PerformClick()
            ElseIf TypeOf f Is frmcMsgBoxBig Then
                Dim box = DirectCast(f, frmcMsgBoxBig)
                Said.Add(box.Prompt)
                box.Button1.PerformClick()
            ElseIf TypeOf f Is frmMsgBoxBigNew Then
                Dim box = DirectCast(f, frmMsgBoxBigNew)
                ' Xvfb has no window manager to activate a shown dialog, and this box gives its
                ' buttons their answers only when activated.
                If box.Button1.Tag Is Nothing Then GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
                Said.Add(box.Prompt)
                If answer = 2 AndAlso box.Button2.Visible Then box.Button2.PerformClick() Else box.Button1.PerformClick()
            ElseIf TypeOf f Is frmMsgBoxOKNew Then
                Dim box = DirectCast(f, frmMsgBoxOKNew)
                Said.Add(box.Prompt)
                box.Button1.PerformClick()
            ElseIf f.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then   ' a plain MsgBox, as Mono shows it
                Const Hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                Said.Add(CStr(f.GetType().GetField("msgbox_text", Hidden).GetValue(f)))
                Dim buttons = DirectCast(f.GetType().GetField("buttons", Hidden).GetValue(f), Button()).Where(Function(b) b IsNot Nothing).ToList()
                buttons(If(answer = 2 AndAlso buttons.Count > 1, 1, 0)).PerformClick()
            End If
        Next
    End Sub
End Class
