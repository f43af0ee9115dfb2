''' <summary>
''' Hosts task-management screens inside one tab page, swapping a single embedded child form in and
''' out. Each toolbar handler first disposes whatever sits in XtraTabPage1, then builds a
''' frmNewTask, frmTaskAssign or frmCustRole as a non-top-level form docked to fill the page and
''' passes it the shared myDad reference. The add paths also fill the child's role list from
''' agJobRoles, which is why myDad must be set before any handler or frminit runs: its myConnection
''' is read directly. On load, every control already on the form gets a hover handler that opens
''' help keyed by that control's text.
''' </summary>
Public Class frmStaffTasks
    ''' <summary>
    ''' Gives children and the role query access to myConnection; callers assign it before showing
    ''' the form.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As mySystemMenu

    Private Sub brAddTask_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brAddTask.ItemClick
        Dim frmP As New frmNewTask
        frmP.myDad = myDad
        frmP.action = "add"

        XtraTabControl1.SelectedTabPage = XtraTabPage1
        ClearEmbeddedScreen()

        frmP.TopLevel = False
        frmP.Visible = True
        frmP.Dock = DockStyle.Fill
        frmP.BringToFront()
        XtraTabPage1.Controls.Add(frmP)

        ' These settings are applied after the child is on the page, which hides the find button
        ' and the edit box and empties the edit text for a fresh entry.
        frmP.action = "add"
        frmP.btnTaskFind.Visible = False
        frmP.txtTaskEdit.Visible = False
        frmP.txtTaskEdit.Text = ""

        dim myData as new ADODB.recordset
        myData.activeconnection = myDad.myConnection
        ' Roles come back sorted by sJobRole, so the list shows them alphabetically.
        myData.open("Select * from agJobRoles Order by sJobRole")
        ' Clearing through the CollectionBase cast empties the list before the loop, so any items
        ' the child already holds are not doubled.
        DirectCast(frmP.lsbRoles.Items, System.Collections.CollectionBase).Clear()
            
        ' On an empty table EOF is already true, so the list stays empty and only Close runs.
        if not myData.EOF
                  myData.MoveFirst()
                  do while not myData.EOF
                        frmP.lsbRoles.Items.add(myData.Fields("sJobRole").Value)
                        myData.MoveNext()
                  loop
        End If
            
        myData.Close()

    End Sub

    ''' <summary>
    ''' Opens the child in edit mode; unlike the add path it neither loads roles nor hides the find
    ''' controls.
    ''' </summary>
    Private Sub brEditTask_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim frmP As New frmNewTask

        frmP.myDad = myDad
        frmP.action = "edit"

        XtraTabControl1.SelectedTabPage = XtraTabPage1
        ' Clearing before adding keeps exactly one child screen on the page at a time.
        ClearEmbeddedScreen()

        frmP.TopLevel = False
        frmP.Visible = True
        frmP.Dock = DockStyle.Fill
        frmP.BringToFront()
        XtraTabPage1.Controls.Add(frmP)

    End Sub

    Private Sub brDelTask_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim frmP As New frmNewTask

        frmP.myDad = myDad
        frmP.action = "del"

        XtraTabControl1.SelectedTabPage = XtraTabPage1
        ClearEmbeddedScreen()

        frmP.TopLevel = False
        frmP.Visible = True
        frmP.Dock = DockStyle.Fill
        frmP.BringToFront()
        XtraTabPage1.Controls.Add(frmP)

    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        XtraTabControl1.SelectedTabPage = XtraTabPage1
        ClearEmbeddedScreen()

        Dim frmP As New frmTaskAssign

        frmP.myDad = myDad

        frmP.TopLevel = False
        frmP.Visible = True
        frmP.Dock = DockStyle.Fill
        frmP.BringToFront()
        XtraTabPage1.Controls.Add(frmP)
        ' The inner tab is chosen after embedding, so the assignment screen always opens on its
        ' first page.
        frmP.XtraTabControl1.SelectedTabPageIndex = 0


    End Sub

    ''' <summary>
    ''' Public entry for the default add screen; same steps as the add button plus splitPage(False)
    ''' before the roles are loaded.
    ''' </summary>
    Public Sub frminit()
        Dim frmP As New frmNewTask

        frmP.myDad = myDad
        frmP.action = "add"

        XtraTabControl1.SelectedTabPage = XtraTabPage1
        ClearEmbeddedScreen()

        frmP.TopLevel = False
        frmP.Visible = True
        frmP.Dock = DockStyle.Fill
        frmP.BringToFront()
        XtraTabPage1.Controls.Add(frmP)

        frmP.action = "add"
        frmP.btnTaskFind.Visible = False
        frmP.txtTaskEdit.Visible = False
        frmP.txtTaskEdit.Text = ""
        frmP.splitPage(False)
        Dim myData As New ADODB.Recordset
        myData.ActiveConnection = myDad.myConnection
        myData.Open("Select * from agJobRoles Order by sJobRole")
        DirectCast(frmP.lsbRoles.Items, System.Collections.CollectionBase).Clear()

        If Not myData.EOF Then
            myData.MoveFirst()
            Do While Not myData.EOF
                frmP.lsbRoles.Items.Add(myData.Fields("sJobRole").Value)
                myData.MoveNext()
            Loop
        End If

        myData.Close()
    End Sub
    ''' <summary>
    ''' Duplicates frminit, so a change to the add setup has to be made in both places.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim frmP As New frmNewTask
        frmP.myDad = myDad
        frmP.action = "add"

        XtraTabControl1.SelectedTabPage = XtraTabPage1
        ClearEmbeddedScreen()

        frmP.TopLevel = False
        frmP.Visible = True
        frmP.Dock = DockStyle.Fill
        frmP.BringToFront()
        XtraTabPage1.Controls.Add(frmP)

        frmP.action = "add"
        frmP.btnTaskFind.Visible = False
        frmP.txtTaskEdit.Visible = False
        frmP.txtTaskEdit.Text = ""
        frmP.splitPage(False)
        Dim myData As New ADODB.Recordset

        myData.ActiveConnection = myDad.myConnection
        myData.Open("Select * from agJobRoles Order by sJobRole")
        DirectCast(frmP.lsbRoles.Items, System.Collections.CollectionBase).Clear()

        If Not myData.EOF Then
            myData.MoveFirst()
            Do While Not myData.EOF
                frmP.lsbRoles.Items.Add(myData.Fields("sJobRole").Value)
                myData.MoveNext()
            Loop
        End If

        myData.Close()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Dim frmP As New frmNewTask

        frmP.myDad = myDad
        frmP.action = "edit"

        XtraTabControl1.SelectedTabPage = XtraTabPage1
        ClearEmbeddedScreen()
        ' Here splitPage runs before the child is embedded, whereas the add paths call it after
        ' embedding.
        frmP.splitPage(False)
        frmP.TopLevel = False
        frmP.Visible = True
        frmP.Dock = DockStyle.Fill
        frmP.BringToFront()
        XtraTabPage1.Controls.Add(frmP)


    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Dim frmP As New frmNewTask

        frmP.myDad = myDad
        frmP.action = "del"

        XtraTabControl1.SelectedTabPage = XtraTabPage1
        ClearEmbeddedScreen()

        frmP.TopLevel = False
        frmP.Visible = True
        frmP.Dock = DockStyle.Fill
        frmP.BringToFront()
        XtraTabPage1.Controls.Add(frmP)

    End Sub

    Private Sub BarButtonItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Dim frmP As New frmCustRole

        frmP.myDad = myDad
      
        XtraTabControl1.SelectedTabPage = XtraTabPage1
        ClearEmbeddedScreen()

        frmP.TopLevel = False
        frmP.Visible = True
        frmP.Dock = DockStyle.Fill
        ' The customer-role screen is opened on its second inner tab rather than its first.
        frmP.XtraTabControl1.SelectedTabPage = frmP.XtraTabPage2
        frmP.BringToFront()
        XtraTabPage1.Controls.Add(frmP)

    End Sub

    ''' <summary>
    ''' Disposing a control removes it from the page's Controls collection, so index 0 always names
    ''' the next remaining child and the loop ends once the page is empty; a For Each over the same
    ''' collection would be changed while it was being walked.
    ''' </summary>
    Private Sub ClearEmbeddedScreen()
        Do While XtraTabPage1.Controls.Count > 0
            XtraTabPage1.Controls(0).Dispose()
        Loop
    End Sub

#Region "help"
    ''' <summary>
    ''' The key is read through late binding, so a sender without a Text member lands in the Catch
    ''' and falls back to "Help", and empty text does the same; the form name and control name go
    ''' along as well.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myKey As String

        Try
            myKey = sender.text
        Catch ex As Exception
            myKey = "Help"
        End Try
        If myKey = "" Then myKey = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myKey, Nothing)

    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim Cont As Control

        ' Children are visited before their container gets its handler, so every nested level is
        ' covered; a failure to attach is ignored and the walk continues.
        For Each Cont In ParentCont.Controls
            If Cont.Controls.Count > 0 Then ItterateControls(Cont)
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next

    End Sub
    ''' <summary>
    ''' Runs once at load, so only controls present then get hover help; screens embedded later by
    ''' the handlers above are not walked.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
#End Region

    
End Class
