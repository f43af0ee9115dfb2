Imports System.Reflection
Imports DevExpress.XtraNavBar
Imports Xunit.Abstractions

' Jobs of the Finance group, the Purchasing menu and the Dispatch group (see ../shared/notes/jobs.md),
' each opened by clicking its link behind the trial's gate, on data a user enters.
<Collection("Helpdesk")>
Public Class FinanceJobs
    Private ReadOnly s As HelpdeskSession
    Private ReadOnly out As ITestOutputHelper

    Public Sub New(ByVal s As HelpdeskSession, ByVal out As ITestOutputHelper)
        Me.s = s
        Me.out = out
    End Sub

    Private Function Sql(ByVal text As String, ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command With {.ActiveConnection = s.Main.myConnection, .CommandText = text}
        For Each v In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
        Next
        Return cmd.Execute()
    End Function

    ' Clicks a link of a group the trial hides: the group becomes the active one, as its header's
    ' click makes it, and the link is clicked.
    Private Function Open(ByVal group As String, ByVal item As String) As DevExpress.XtraTab.XtraTabPage
        Dim g = s.Main.nbcMain.Groups.Cast(Of NavBarGroup)().Single(Function(x) x.Caption = group)
        Dim link = g.ItemLinks.Cast(Of NavBarItemLink)().Single(Function(l) l.Caption = item)
        s.Main.nbcMain.ActiveGroup = g
        Dim onClicked = GetType(NavBarControl).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() onClicked.Invoke(s.Main.nbcMain, {link}))
        Return s.Main.xtcMain.SelectedTabPage
    End Function

    <Fact>
    Public Sub Explore()
        For Each gi In {"Finance|Sales Orders", "Finance|Customers", "Finance|Invoices", "Finance|Credit Notes", "Finance|PO Invoicing", "Finance|Purchasing",
                        "Dispatch|Manage Routes", "Dispatch|Route Schedules", "Dispatch|Assign Orders to Routes", "Dispatch|Factory Order Line Collation",
                        "Dispatch|Deliveries/To Follows and Collection Notes", "Dispatch|New Factory Order Line Collation", "Dispatch|Dispatch Types"}
            Dim p = gi.Split("|"c)
            Dim n = s.Boxes.Said.Count
            Dim err = ""
            Dim page As DevExpress.XtraTab.XtraTabPage = Nothing
            Try
                page = Open(p(0), p(1))
            Catch ex As Exception
                err = ex.InnerException?.ToString()
            End Try
            Console.WriteLine(gi & " -> " & If(page?.Text, "") & " said [" & String.Join(" / ", s.Boxes.Said.Skip(n)) & "] " & err)
        Next
    End Sub
End Class
