Imports System.Reflection
Imports System.Windows.Forms

' A user's session for the job tests: the login form creates a new database of the edition's trial
' and logs the README's first user in; tests then work the main window as a user does.
Public MustInherit Class Session
    Implements IDisposable

    Public ReadOnly Main As frmBellerophon
    Public ReadOnly Boxes As New MessageBoxes()

    Protected Sub New(ByVal helpdesk As Boolean, ByVal crm As Boolean)
        Dim before = Application.OpenForms.OfType(Of frmBellerophon)().ToList()   ' a window an earlier session left open
        Dim db = If(crm, "bellcrm", "bellhd") & DateTime.Now.ToString("MMddHHmmssfff")
        For i As Integer = 1 To 2   ' the first click creates the database, the second logs in
            Dim login = LoginTests.OpenLogin(db, LoginTests.FirstUser, LoginTests.FirstPassword)
            login.cboxHelpDeskVer.Checked = helpdesk
            login.chCRM.Checked = crm
            Boxes.Run(Sub() login.button1.PerformClick())
        Next
        Main = Application.OpenForms.OfType(Of frmBellerophon)().Single(Function(f) f.Visible AndAlso Not before.Contains(f))
    End Sub

    ' Clicks a navigation item as shown on screen: its group's header, then its link.
    Public Function Open(ByVal group As String, ByVal item As String) As DevExpress.XtraTab.XtraTabPage
        Dim header = Main.nbcMain.Controls.OfType(Of Button)().Single(Function(b) b.Visible AndAlso b.Text = group)
        Boxes.Run(Sub() header.PerformClick())
        Dim link = Main.nbcMain.Controls.OfType(Of LinkLabel)().Single(Function(l) l.Visible AndAlso l.Text = item)
        Dim onClicked = GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        Boxes.Run(Sub() onClicked.Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))}))
        Return Main.xtcMain.SelectedTabPage
    End Function

    ' Clicks a link of a group the trial hides: the group becomes the active one, as its header's
    ' click makes it, and the link is clicked (the licence still hides both on screen).
    Public Function OpenBehindGate(ByVal group As String, ByVal item As String) As DevExpress.XtraTab.XtraTabPage
        Dim g = Main.nbcMain.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup)().Single(Function(x) x.Caption = group)
        Dim link = g.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)().Single(Function(l) l.Caption = item)
        Main.nbcMain.ActiveGroup = g
        Dim onClicked = GetType(DevExpress.XtraNavBar.NavBarControl).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        Boxes.Run(Sub() onClicked.Invoke(Main.nbcMain, {link}))
        Return Main.xtcMain.SelectedTabPage
    End Function

    ' Runs a step that opens the program's list pickers one after another, and in each takes the
    ' row of the next text given (past the texts given, or for a text "", the row it offers first)
    ' (OK); gives what the boxes said meanwhile.
    Public Function Picking(ByVal stepToRun As Action, ParamArray rows() As String) As List(Of String)
        Dim picked As New List(Of frmPicker)
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.OfType(Of frmPicker)().Where(Function(x) x.Visible AndAlso Not picked.Contains(x)).ToList()
                                   Dim text = If(picked.Count < rows.Length, rows(picked.Count), "")
                                   picked.Add(d)
                                   If text <> "" Then
                                       For Each item As ListViewItem In d.lvPicker.Items
                                           item.Selected = item.Text = text
                                       Next
                                   End If
                                   d.btOk.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Return Saying(stepToRun)
        Finally
            t.Stop()
        End Try
    End Function

    ' Runs a step that opens the program's list picker, and takes (ticks and selects) its row of the text given.
    Public Function PickingRow(ByVal text As String, ByVal stepToRun As Action) As List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.OfType(Of frmPicker)().Where(Function(x) x.Visible).ToList()
                                   For Each item As ListViewItem In d.lvPicker.Items
                                       item.Selected = item.Text = text
                                       item.Checked = item.Text = text
                                   Next
                                   d.btOk.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Return Saying(stepToRun)
        Finally
            t.Stop()
        End Try
    End Function

    ' Brings a control to the front as a user does: each tab page that holds it is selected.
    Public Shared Sub Reveal(ByVal c As Control)
        Dim p = c
        While p IsNot Nothing
            If TypeOf p Is TabPage AndAlso TypeOf p.Parent Is TabControl Then DirectCast(p.Parent, TabControl).SelectedTab = DirectCast(p, TabPage)
            If TypeOf p Is DevExpress.XtraTab.XtraTabPage AndAlso TypeOf p.Parent Is DevExpress.XtraTab.XtraTabControl Then DirectCast(p.Parent, DevExpress.XtraTab.XtraTabControl).SelectedTabPage = DirectCast(p, DevExpress.XtraTab.XtraTabPage)
            p = p.Parent
        End While
    End Sub

    ' What the boxes said while a button was clicked as a user clicks it, once it is in view.
    Public Function Clicking(ByVal b As Button) As List(Of String)
        Reveal(b)
        Assert.True(b.Visible AndAlso b.Enabled, b.Name & " is not to be clicked")
        Return Saying(Sub() b.PerformClick())
    End Function

    ' What the boxes said while a step ran.
    Public Function Saying(ByVal stepToRun As Action) As List(Of String)
        Dim n = Boxes.Said.Count
        Boxes.Run(stepToRun)
        Return Boxes.Said.Skip(n).ToList()
    End Function

    ' Opens System Options afresh from the application menu (its screens fill their lists when
    ' opened) and returns the menu.
    Public Function SysMenu() As mySysMenu
        For Each p In Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "System Options").ToList()
            p.Dispose()
        Next
        Boxes.Run(Sub() Main.bbiSystemOptions.PerformClick())
        Return Find(Of mySysMenu)(Main.xtcMain.SelectedTabPage)
    End Function

    ' Clicks a System Options button and returns the screen of type T it opened.
    Public Function Screen(Of T As Control)(ByVal m As mySysMenu, ByVal item As DevExpress.XtraBars.BarItem) As T
        Boxes.Run(Sub() item.PerformClick())
        Return Find(Of T)(m.xtcSystem.SelectedTabPage)
    End Function

    ' Clicks a control as its Click does (also one the edition hides; Windows Forms' PerformClick
    ' skips a control that is hidden, or when another control's validation holds the focus).
    Public Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Runs a step that asks for a file (a file dialog titled title) and answers it with the file named.
    Public Function WithFile(ByVal title As String, ByVal file As String, ByVal stepToRun As Action) As List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Text = title).ToList()
                                   Dim name = All(Of ComboBox)(d).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                                   Dim ok = All(Of Button)(d).First(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open")
                                   name.Text = IO.Path.GetDirectoryName(file)   ' into the file's folder first, whichever folder the dialog opened in
                                   ok.PerformClick()
                                   name.Text = file
                                   ok.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Return Saying(stepToRun)
        Finally
            t.Stop()
        End Try
    End Function

    ' The controls of type T inside a control, at any depth.
    Public Shared Function All(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(DirectCast(c, T))
            found.AddRange(All(Of T)(c))
        Next
        Return found
    End Function

    ' Runs a step that opens a dialog of type T, and works the dialog as a user does once it shows.
    Public Sub WithDialog(Of T As Form)(ByVal stepToRun As Action, ByVal work As Action(Of T))
        Dim done = False
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                   If f Is Nothing OrElse done Then Return
                                   done = True
                                   work(f)
                               End Sub
        timer.Start()
        Try
            Boxes.Run(stepToRun)
        Finally
            timer.Stop()
        End Try
        Assert.True(done, GetType(T).Name & " did not show")
    End Sub

    ' Opens a job afresh (its tab closed first) by clicking its link in a group the trial hides
    ' (OpenBehindGate).
    Public Function OpenFresh(ByVal group As String, ByVal item As String) As DevExpress.XtraTab.XtraTabPage
        For Each p In Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(x) x.Text = item).ToList()
            p.Dispose()
        Next
        Return OpenBehindGate(group, item)
    End Function

    ' Opens System Options afresh and clicks one of its items; gives the screen of type T it opened.
    Public Function SysScreen(Of T As Control)(ByVal item As Func(Of mySysMenu, DevExpress.XtraBars.BarItem)) As T
        Dim m = SysMenu()
        Return Screen(Of T)(m, item(m))
    End Function

    ' Runs a protected method of a control (an On... event raiser) as the control itself does.
    Public Shared Sub Invoke(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ' Runs a statement on the session's connection, its values given as parameters (?).
    Public Function Sql(ByVal text As String, ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command With {.ActiveConnection = Main.myConnection, .CommandText = text}
        For Each v In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
        Next
        Return cmd.Execute()
    End Function

    ' The first column of a query's first row, as text.
    Public Function Scalar(ByVal text As String, ParamArray values() As Object) As String
        Return CStr(Sql(text, values).Fields(0).Value)
    End Function

    ' The first control of type T on a tab page, searched through its children.
    Public Shared Function Find(Of T As Control)(ByVal parent As Control) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then Return DirectCast(c, T)
            Dim inner = Find(Of T)(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Boxes.Run(Sub() Main.Close())
    End Sub
End Class

Public Class HelpdeskSession
    Inherits Session
    Public Sub New()
        MyBase.New(True, False)
    End Sub
End Class

Public Class CrmSession
    Inherits Session
    Public Sub New()
        MyBase.New(False, True)
    End Sub
End Class

<CollectionDefinition("Helpdesk")>
Public Class HelpdeskCollection
    Implements ICollectionFixture(Of HelpdeskSession)
End Class

<CollectionDefinition("CRM")>
Public Class CrmCollection
    Implements ICollectionFixture(Of CrmSession)
End Class
