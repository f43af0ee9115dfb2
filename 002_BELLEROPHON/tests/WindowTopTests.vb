' Checks that moving the mouse over lblTitle shifts the form only after a left-button press on
' that label, with bCanMove set on the s3WinTop before the form is shown.
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

' The title bar every message box carries: pressing its title and moving the mouse drags the form.
Public Class WindowTopTests
    <Fact>
    Public Sub TitleDragMovesTheForm()
        Using f As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(100, 100)}
            Dim top As New s3WinTop With {.bCanMove = True}
            f.Controls.Add(top)
            f.Show()
            Dim before = f.Location
            Raise(top.lblTitle, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 30, 30, 0))
            Assert.Equal(before, f.Location)
            Raise(top.lblTitle, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
            Raise(top.lblTitle, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 30, 30, 0))
            Assert.NotEqual(before, f.Location)
        End Using
    End Sub

    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As MouseEventArgs)
        ' OnMouseDown and OnMouseMove are protected members of Control, so they are looked up as
        ' non-public instance methods and invoked directly on the label.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub
End Class
