' Draws an analog clock on a circular 150-pixel form. initclock builds the hand and marker paths
' pointing straight up from the centre. clock_Paint rotates each path to the angle for the current
' time and draws it, and Timer1 forces a repaint on every tick. initclock needs the four cHands
' fields to hold instances and center to be set before it runs. cHands remembers its current
' angle, so each setAngle call rotates its path only by the difference.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Partial Public Class MyClock

    Private handHour As cHands
    Private handMinute As cHands
    Private handSecond As cHands
    Private markers As cHands
    Private center As PointF

    Private Sub initclock()
        Me.ClientSize = New Size(150, 150)
        ' A diamond from the centre to a tip at y=35, 10 pixels wide at y=60. The minute hand
        ' below uses the same shape with a longer tip at y=15.
        Dim shand As Point() = {New Point(Int(clock.Width / 2), Int(clock.Height / 2)), _
                                New Point(Int((clock.Width / 2) - 5), 60), _
                                New Point(Int(clock.Width / 2), 35), _
                                New Point(Int((clock.Width / 2) + 5), 60), _
                                New Point(Int(clock.Width / 2), Int(clock.Height / 2))}
        handHour.Path.AddLines(shand)
        handHour.filled = True

        shand = New Point() {New Point(Int(clock.Width / 2), Int(clock.Height / 2)), _
                             New Point(Int((clock.Width / 2) - 5), 60), _
                             New Point(Int(clock.Width / 2), 15), _
                             New Point(Int((clock.Width / 2) + 5), 60), _
                             New Point(Int(clock.Width / 2), Int(clock.Height / 2))}
        handMinute.Path.AddLines(shand)
        handMinute.filled = True

        handSecond.Path.AddLine(center, New PointF(Int(clock.Width / 2), 15))
        handSecond.filled = False
        markers.Path.AddLine(New PointF(Int(clock.Width / 2), 5), New PointF(Int(clock.Width / 2), 15))
        Dim gP As New System.Drawing.Drawing2D.GraphicsPath
        gP.AddEllipse(0, 0, 150, 150)
        ' Clipping the form to a 150x150 ellipse makes the window itself round.
        Me.Region = New System.Drawing.Region(gP)
    End Sub

    Private Sub clock_Paint(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.PaintEventArgs) Handles clock.Paint
        Dim minuteMark As Integer = 1
        ' Loops over 0, 5, …, 60, which is 13 passes. Angles 0 and 360 both draw the
        ' twelve-o'clock marker.
        For minuteMark = 0 To 60 Step 5
            markers.setAngle(6 * minuteMark, center)
            markers.draw2(e.Graphics)
        Next

        ' "hh" is 12-hour time, so 12 gives 360, which points the same way as 0. Minutes add half
        ' a degree each, so 3:30 gives 90 + 15 = 105°.
        handHour.setAngle(30 * Val(Format(Now, "hh")) + Val(Format(Now, "mm")) / 2, center)
        handMinute.setAngle(6 * Val(Format(Now, "mm")), center)
        Dim v As Double = Format(Now, "ss")
        Dim ts As TimeSpan = Now.TimeOfDay
        ' Adds the fractional second so the hand moves smoothly. setAngle takes an Integer, so
        ' 12.25 s gives 73.5°, which rounds to 74.
        Dim newV As Double = v + ts.Milliseconds / 1000
        Dim mysecond As Double = Val(newV)
        handSecond.setAngle(6 * mysecond, center)


        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        handHour.draw(e.Graphics)
        handMinute.draw(e.Graphics)
        handSecond.draw(e.Graphics)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        clock.Invalidate()
    End Sub
End Class
Public Class cHands
    Private Angle As Integer
    Public Path As Drawing2D.GraphicsPath
    Public filled As Boolean
    Public Sub New()
        Angle = 0
        Path = New Drawing2D.GraphicsPath
        filled = False
    End Sub
    ''' <summary>
    ''' Rotates about imgCenter by the change from the stored angle rather than the absolute value.
    ''' That makes the path's current orientation part of the object's state.
    ''' </summary>
    Public Sub setAngle(ByVal newAngle As Integer, ByVal imgCenter As PointF)
        Dim deltaAngle As Integer = newAngle - Angle
        Dim matRotation As New System.Drawing.Drawing2D.Matrix
        matRotation.RotateAt(deltaAngle, imgCenter)
        Path.Transform(matRotation)
        matRotation.Dispose()
        Angle = newAngle
    End Sub
    Public Sub draw(ByVal imgDraw As Graphics)
        If filled Then
            imgDraw.FillPath(Brushes.MidnightBlue, Path)
            imgDraw.DrawPath(Pens.Silver, Path)
        Else
            imgDraw.DrawPath(Pens.MidnightBlue, Path)
        End If
    End Sub
    ''' <summary>
    ''' Draws the outline only, with a 3-pixel pen disposed after each call.
    ''' </summary>
    Public Sub draw2(ByVal imgDraw As Graphics)
        Using markerPen As New Pen(Color.MidnightBlue, 3)
            imgDraw.DrawPath(markerPen, Path)
        End Using
    End Sub
End Class
