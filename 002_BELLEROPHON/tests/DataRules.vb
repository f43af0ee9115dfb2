' The data rules every job rests on, through the program's own helpers over the SQL Server stand-in:
' ids from the seed tables (@@IDENTITY), TOP 1 look-ups, bit columns read as Boolean, and dates the
' program writes month first read back as the same date.
<Collection("Helpdesk")>
Public Class DataRules
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    <Fact>
    Public Sub NewSeedsRise()
        Dim first = GetNewSeed(s.Main)
        Assert.Equal(first + 1, GetNewSeed(s.Main))
    End Sub

    <Fact>
    Public Sub LookUpsReadTheLoggedInUser()
        Dim where = "SYSID=" & s.Main.UserId
        Assert.Equal(LoginTests.FirstUser, GetText("USERNAME", "s3USER", where, s.Main), ignoreCase:=True)
        Assert.True(GetBool("ENABLED", "s3USER", where, s.Main))
        Assert.Equal(s.Main.UserId, GetID("SYSID", "s3USER", where, s.Main))
    End Sub

    <Fact>
    Public Sub LoginDateReadsBackAsToday()
        ' LogLogin wrote sDATE as MM/dd/yyyy
        Dim written = GetText("sDATE", "s3USERMOVEMENTS", "USERID=" & s.Main.UserId & " AND STATUS='LOGIN' ORDER BY SYSID DESC", s.Main)
        Assert.Equal(Today, CDate(written).Date)
    End Sub
End Class
