' Jobs of the Help Desk trial's menu (see ../shared/notes/jobs.md), each opened as a user opens it.
<Collection("Helpdesk")>
Public Class HelpdeskJobs
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    <Fact>
    Public Sub Probe()
        Dim log As New System.Text.StringBuilder
        For Each b In s.Main.nbcMain.Controls.OfType(Of Button)()
            log.AppendLine("GROUP " & b.Text & " visible=" & b.Visible)
        Next
        For Each l In s.Main.nbcMain.Controls.OfType(Of LinkLabel)()
            log.AppendLine("  LINK " & l.Text & " visible=" & l.Visible)
        Next
        s.Boxes.Run(Sub() s3GBCode.cMsgBoxOK("Ok", "probe box", "t", False, False))
        log.AppendLine("after box mainEnabled=" & s.Main.Enabled & String.Join(" | ", s.Boxes.Said))
        For Each gi In {({"User Options", "My Customisation"}), ({"User Options", "My System Alerts"}), ({"User Options", "My User Interaction"}), ({"Reporting", "Report Creation Tool"}), ({"Help Desk", "Help Desk"}), ({"Help Desk", "Customers"})}
            s.Boxes.Said.Clear()
            Try
                Dim p = s.Open(gi(0), gi(1))
                log.AppendLine(gi(1) & " -> tab " & p.Text & " mainEnabled=" & s.Main.Enabled & " said: " & String.Join(" | ", s.Boxes.Said))
            Catch ex As Exception
                log.AppendLine(gi(1) & " EXC " & ex.ToString() & " said: " & String.Join(" | ", s.Boxes.Said))
                Dim hb = s.Main.nbcMain.Controls.OfType(Of Button)().First(Function(b) b.Text = gi(0))
                log.AppendLine(" mainEnabled=" & s.Main.Enabled & " mainVisible=" & s.Main.Visible & " navEnabled=" & s.Main.nbcMain.Enabled & " canselect=" & hb.CanSelect & " forms=" & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name & ":" & f.Visible & ":" & f.Modal)))
                log.AppendLine(" style=" & s.Main.nbcMain.PaintStyleName & " active=" & If(s.Main.nbcMain.ActiveGroup Is Nothing, "-", s.Main.nbcMain.ActiveGroup.Caption))
                For Each c As Control In s.Main.nbcMain.Controls
                    log.AppendLine("   " & c.GetType().Name & " " & c.Text & " vis=" & c.Visible)
                Next
            End Try
        Next
        IO.File.WriteAllText("/tmp/jobs-hd/probe.txt", log.ToString())
    End Sub
End Class
