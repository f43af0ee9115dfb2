Public Class s3WinTop
    Private myPointClicked As System.Drawing.Point
    Private myFormDragging As Boolean
    Public bCanMove As Boolean = False
    ''' <summary>
    ''' The close label honours this flag; the menu's Close item closes the form regardless.
    ''' </summary>
    Public bCanClose As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub
    Public Property lTitle() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal Value As String)
            lblTitle.Text = Value
        End Set
    End Property
    Private Sub Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Close.Click
        ' Throws if the control is not on a form, since ParentForm is then Nothing.
        ParentForm.Close()
    End Sub

    Private Sub Miniminse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Miniminse.Click
        ParentForm.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        If bCanClose Then ParentForm.Close()
    End Sub


    Private Sub form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTitle.MouseDown
        ' Dragging starts only when bCanMove is True, from the point pressed, which MouseMove keeps
        ' under the cursor.
        If bCanMove And e.Button = MouseButtons.Left Then
            myFormDragging = True
            myPointClicked = New Point(e.X, e.Y)
        End If
    End Sub
    Private Sub form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTitle.MouseUp
        ' Dragging only stops when bCanMove is True.
        If bCanMove Then myFormDragging = False
    End Sub
    Private Sub form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTitle.MouseMove
        Dim MyPo As Point
        If myFormDragging Then
            ' Get the current screen position of the mouse... 
            MyPo = ParentForm.PointToScreen(New Point(e.X, e.Y))
            ' ... then offset the location depending on where on the form the form was clicked 
            MyPo.Offset((myPointClicked.X * -1), (myPointClicked.Y * -1))
            ' Example: cursor at screen (500, 300), clicked at (40, 10), form moves to (460, 290).
            ParentForm.Location = MyPo
        End If
    End Sub

End Class
