' The licence stays in force: a new database is the edition's 14-day trial, and the modules it does
' not hold stay hidden from the menu.
<Collection("Helpdesk")>
Public Class LicenceTests
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    <Fact>
    Public Sub NewDatabaseRunsAsTheTrialWithOnlyItsModules()
        Assert.EndsWith("TRIAL VERSION 14 Day(s) Left", s.Main.ribcMain.ApplicationCaption)
        Assert.False(s.Main.nbStock.Visible)
        Assert.False(s.Main.nbManufacturing.Visible)
        Assert.True(s.Main.nbHelpDesk.Visible)
    End Sub
End Class
