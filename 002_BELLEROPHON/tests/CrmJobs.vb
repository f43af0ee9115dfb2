' Jobs of the CRM trial's menu (see ../shared/notes/jobs.md), each opened as a user opens it.
<Collection("CRM")>
Public Class CrmJobs
    Private ReadOnly s As CrmSession

    Public Sub New(ByVal s As CrmSession)
        Me.s = s
    End Sub

    <Fact>
    Public Sub CrmCustomersOpensItsTab()
        Dim page = s.Open("C.R.M", "CRM Customers")
        Assert.Equal("CRM Customers", page.Text)
        Assert.Empty(s.Boxes.Said)
    End Sub

    <Fact>
    Public Sub CampaignsOpensItsTab()
        Dim page = s.Open("C.R.M", "Campaigns")
        Assert.Equal("CRM Campaigns", page.Text)
        Assert.Empty(s.Boxes.Said)
    End Sub
End Class
