' Jobs of the Help Desk trial's menu (see ../shared/notes/jobs.md), each opened as a user opens it.
<Collection("Helpdesk")>
Public Class HelpdeskJobs
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    <Fact>
    Public Sub MyCustomisationOpensItsTab()
        Dim page = s.Open("User Options", "My Customisation")
        Assert.Equal("My Customisation", page.Text)
    End Sub
End Class
