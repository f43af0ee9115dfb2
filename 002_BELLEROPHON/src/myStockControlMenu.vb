' Hosts the stock screens as tabs inside the tab control tcStockMain on this menu form. Each
' button handler builds a child form, makes it non-top-level and docked to fill, passes it the
' main form myDad, wraps it in a new TabPage, then adds and selects that page. A per-screen
' Boolean flag is set when a tab opens, and a later click with the flag set only calls
' SelectTabPage with the tab's title. The M.R.P. handler scans the tab titles instead of keeping a
' flag, and three handlers first ask CanUserAccess.
Imports System.Drawing.Drawing2D
Public Class myStockControlMenu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Cleared to False by the Ranges, Stock Records, Stock Valuations, Locations, Suppliers,
    ''' Colours, Routes and Stock Take handlers whenever they open a new tab.
    ''' </summary>
    Public bWeb As Boolean
    Public myDad As frmBellerophon
    Public bhelp As Boolean
    Public bmyStockRecords As Boolean
    Public bmyroutes As Boolean
    Public bmytake As Boolean
    ''' <summary>
    ''' Set when btStockVal_Click opens the Stock Valuations tab, and checked by that handler.
    ''' </summary>
    Public bmyorders As Boolean
    Public bmylocations As Boolean
    Public bColours As Boolean
    Public bSuppliers As Boolean
    Public bmyImp As Boolean
    Public bExp As Boolean
    Public bImp As Boolean
    Public bRanges As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Lets the base class paint first, then fills the client area with a diagonal gradient from
    ''' white to the stdCRed/stdCGreen/stdCBlue colour, but only when bRemote is False. On Error
    ''' Resume Next makes any failure harmless, for example a zero-size client rectangle that the
    ''' LinearGradientBrush constructor rejects; the later calls then fail too and are skipped as
    ''' well.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)

        MyBase.OnPaintBackground(e)

        On Error Resume Next
        Dim oBrush As LinearGradientBrush = New LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then
            e.Graphics.FillRectangle(oBrush, Me.ClientRectangle)
        End If
        oBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Bound to Load, so Skin(Me) is applied once when the form first loads, not on every
    ''' activation.
    ''' </summary>
    Private Sub myStockControlMenu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' Tab index 0 can never be closed. Disposing any other selected page removes it from
    ''' tcStockMain.
    ''' </summary>
    Private Sub tcStockMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcStockMain.DoubleClick
        If Me.tcStockMain.SelectedIndex > 0 Then
            Me.tcStockMain.SelectedTab.Dispose()
        End If
    End Sub

    Private Sub btRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRanges.Click

        ' This is the pattern most handlers below repeat: flag check, build and embed the child,
        ' add the page, select it, then run the child's start routine.
        Dim fChild As New frmRanges
        If Me.bRanges = False Then
            Me.bWeb = False
            ' A Form must stop being top-level before it can be added to a TabPage's Controls, or
            ' the add throws.
            fChild.TopLevel = False
            fChild.Dock = DockStyle.Fill
            ' The same main-form reference goes into both fields of the child form.
            fChild.myDad = Me.myDad
            fChild.mymum = Me.myDad
            Me.bRanges = True
            Dim myPage As New TabPage
            myPage.Controls.Add(fChild)
            myPage.ToolTipText = "Double click to close"

            myPage.Text = "Ranges"
            myPage.ImageIndex = 4
            fChild.Visible = True
            Me.tcStockMain.TabPages.Add(myPage)
            ' The new page is always the last one, so index TabCount - 1 selects it.
            Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
            ' Runs after the page is added and selected, so the child is already hosted when it
            ' starts loading.
            fChild.FormStart()
        Else
            ' The title passed here must match the myPage.Text set above exactly for the existing
            ' tab to be found.
            SelectTabPage(Me.tcStockMain, "Ranges")
        End If
    End Sub


    Private Sub btStockRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btStockRec.Click

        Dim fChild As New frmStockRecords
        ' A user with SecClear above 6 always takes the first branch. For example, at SecClear 7 a
        ' second click opens another Stock Records tab even though bmyStockRecords is already
        ' True.
        If Me.bmyStockRecords = False Or Me.myDad.SecClear > 6 Then
            Me.bWeb = False
            fChild.TopLevel = False
            fChild.Dock = DockStyle.Fill
            fChild.Visible = True
            fChild.myDad = Me.myDad
            fChild.myMum = Me.myDad
            ' Loads the first record before the page exists, whereas most other screens are
            ' started only after they are added.
            fChild.GetFirstRec()
            Me.bmyStockRecords = True
            Dim myPage As New TabPage
            myPage.Controls.Add(fChild)
            myPage.ToolTipText = "Double click to close"

            myPage.Text = "Stock Records"
            ' ImageIndex picks the tab's icon from the tab control's image list.
            myPage.ImageIndex = 0
            Me.tcStockMain.TabPages.Add(myPage)
            Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
        Else
            SelectTabPage(Me.tcStockMain, "Stock Records")
        End If
    End Sub

    Private Sub btStockVal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btStockVal.Click

        Dim fChild As New frmStockVal
        If Me.bmyorders = False Then
            Me.bWeb = False
            fChild.TopLevel = False
            fChild.Dock = DockStyle.Fill
            fChild.Visible = True
            fChild.myDad = Me.myDad
            fChild.myMum = Me.myDad
            Me.bmyorders = True
            Dim myPage As New TabPage
            myPage.Controls.Add(fChild)
            myPage.ToolTipText = "Double click to close"

            myPage.Text = "Stock Valuations"
            myPage.ImageIndex = 1
            Me.tcStockMain.TabPages.Add(myPage)
            Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
            ' Started after the page is selected, as in the Ranges handler.
            fChild.FormStart()
        Else
            SelectTabPage(Me.tcStockMain, "Stock Valuations")
        End If
    End Sub

    Private Sub btStockLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btStockLoc.Click

        Dim fChild As New frmLocations
        If Me.bmylocations = False Then
            Me.bWeb = False
            fChild.TopLevel = False
            fChild.Dock = DockStyle.Fill
            fChild.myDad = Me.myDad
            fChild.myMum = Me.myDad
            Me.bmylocations = True
            Dim myPage As New TabPage
            myPage.Controls.Add(fChild)
            myPage.ToolTipText = "Double click to close"

            myPage.Text = "Locations"
            myPage.ImageIndex = 7
            fChild.Visible = True
            Me.tcStockMain.TabPages.Add(myPage)
            Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
            ' Started only after it is added and selected.
            fChild.FormStart()
        Else
            SelectTabPage(Me.tcStockMain, "Locations")
        End If
    End Sub

    Private Sub btSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSuppliers.Click

        Dim fChild As New frmSuppliers
        If Me.bSuppliers = False Then
            Me.bWeb = False
            fChild.TopLevel = False
            fChild.Dock = DockStyle.Fill
            fChild.myDad = Me.myDad
            ' The Suppliers form takes the main form through a field named mymum2 rather than a
            ' mum-named field.
            fChild.mymum2 = Me.myDad
            Me.bSuppliers = True
            Dim myPage As New TabPage
            myPage.Controls.Add(fChild)
            myPage.ToolTipText = "Double click to close"

            myPage.Text = "Suppliers"
            myPage.ImageIndex = 2
            fChild.Visible = True
            Me.tcStockMain.TabPages.Add(myPage)
            Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
            fChild.FormStart()
        Else
            SelectTabPage(Me.tcStockMain, "Suppliers")
        End If

    End Sub

    Private Sub btColours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColours.Click

        Dim fChild As New frmColours
        If Me.bColours = False Then
            Me.bWeb = False
            fChild.TopLevel = False
            fChild.Dock = DockStyle.Fill
            fChild.myDad = Me.myDad
            fChild.myMum = Me.myDad
            Me.bColours = True
            Dim myPage As New TabPage
            myPage.Controls.Add(fChild)
            myPage.ToolTipText = "Double click to close"

            myPage.Text = "Colours"
            myPage.ImageIndex = 3
            fChild.Visible = True
            Me.tcStockMain.TabPages.Add(myPage)
            Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
            ' The Colours form's start routine is named frmStart, not FormStart.
            fChild.frmStart()
        Else
            SelectTabPage(Me.tcStockMain, "Colours")
        End If
    End Sub


    Private Sub btRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRoutes.Click
        Dim fChild As New frmAddRoute
        If Me.bmyroutes = False Then
            Me.bWeb = False
            fChild.TopLevel = False
            fChild.Dock = DockStyle.Fill
            fChild.Visible = True
            fChild.myDad = Me.myDad
            fChild.mymum = Me.myDad
            ' Fills the route list before the page is created or added.
            fChild.UpdateList()
            Me.bmyroutes = True
            Dim myPage As New TabPage
            myPage.Controls.Add(fChild)
            myPage.ToolTipText = "Double click to close"

            myPage.Text = "Routes"
            myPage.ImageIndex = 5
            Me.tcStockMain.TabPages.Add(myPage)
            Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
        Else
            SelectTabPage(Me.tcStockMain, "Routes")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fChild As New frmStockTake
        If Me.bmytake = False Then
            Me.bWeb = False
            fChild.TopLevel = False
            fChild.Dock = DockStyle.Fill
            fChild.Visible = True
            fChild.myDad = Me.myDad
            fChild.myMum = Me.myDad
            Me.bmytake = True
            Dim myPage As New TabPage
            myPage.Controls.Add(fChild)
            myPage.ToolTipText = "Double click to close"

            myPage.Text = "Stock Take"
            ' Image 5 is shared with Routes and Update Products.
            myPage.ImageIndex = 5
            ' Starts the stock-take form before its page is added to tcStockMain.
            fChild.frmStart()
            Me.tcStockMain.TabPages.Add(myPage)
            Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
        Else
            SelectTabPage(Me.tcStockMain, "Stock Take")
        End If

    End Sub

    Private Sub Label1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick

        ' Any positive height counts as expanded, so a double-click either collapses pButts to 0
        ' or restores it to 56 pixels.
        If Me.pButts.Height > 0 Then
            pButts.Height = 0
        Else
            pButts.Height = 56
        End If

    End Sub

    Private Sub btTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTypes.Click

        Dim bFound As Boolean = False
        Dim i As Integer = 0

        ' The M.R.P. tab has no flag, so the open tabs are scanned by title. A closed M.R.P. tab
        ' is no longer found, and it can be opened again.
        For i = 0 To Me.tcStockMain.TabCount - 1

            If Me.tcStockMain.TabPages(i).Text = "M.R.P." Then
                bFound = True
            End If


        Next

        If bFound = False Then

            ' The access check uses this form's name, the clicked button's name (read late-bound
            ' through Object) and the user id. If the check fails, nothing opens. An already open
            ' M.R.P. tab is selected without the check.
            If CanUserAccess(myDad, Me.Name, CType(sender, Object).name, Me.myDad.UserId.ToString, False) = True Then

                Dim fChild As New frmMRP

                fChild.TopLevel = False
                fChild.Visible = True
                fChild.Dock = DockStyle.Fill
                fChild.myDad = Me.myDad

                Dim myPage As New TabPage


                myPage.Controls.Add(fChild)
                myPage.Text = "M.R.P."
                ' Records the title of the page being opened in the shared cnstMainTabPageOn.
                cnstMainTabPageOn = myPage.Text
                myPage.ToolTipText = "Double click to close"

                ' No ImageIndex is set here, unlike the other pages.
                Me.tcStockMain.TabPages.Add(myPage)
                Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1

            End If

        Else

            SelectTabPage(Me.tcStockMain, "M.R.P.")

        End If


    End Sub



    ''' <summary>
    ''' Opens without an access check and leaves bWeb unchanged, and the import form needs no start
    ''' call.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim fChild As New frmImport
        If Me.bmyImp = False Then

            fChild.TopLevel = False
            fChild.Dock = DockStyle.Fill
            fChild.Visible = True

            fChild.myDad = Me.myDad
            fChild.myMum = Me.myDad
            Me.bmyImp = True
            Dim myPage As New TabPage
            myPage.Controls.Add(fChild)
            myPage.ToolTipText = "Double click to close"

            myPage.Text = "Update Products"
            myPage.ImageIndex = 5
            Me.tcStockMain.TabPages.Add(myPage)
            Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
        Else
            SelectTabPage(Me.tcStockMain, "Update Products")
        End If
    End Sub

    Private Sub btnExports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExports.Click

        ' The access check comes before the flag test, so even switching to an already open Stock
        ' Export tab requires access.
        If CanUserAccess(myDad, Me.Name, CType(sender, Object).name, Me.myDad.UserId.ToString, False) = True Then

            Dim fChild As New frmExport
            If Me.bExp = False Then
                fChild.TopLevel = False
                fChild.Dock = DockStyle.Fill
                fChild.Visible = True

                fChild.myDad = Me.myDad
                fChild.myMum = Me.myDad
                Me.bExp = True
                Dim myPage As New TabPage
                myPage.Controls.Add(fChild)
                myPage.ToolTipText = "Double click to close"

                myPage.Text = "Stock Export"
                myPage.ImageIndex = 6
                Me.tcStockMain.TabPages.Add(myPage)
                Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
                ' Started after the page is added and selected.
                fChild.FormStart()
            Else
                SelectTabPage(Me.tcStockMain, "Stock Export")
            End If
        End If
    End Sub

    Private Sub btnStockImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStockImport.Click

        ' Gated in the same way as Stock Export, so a denied user cannot reach an existing
        ' Supplier Stock Import tab either.
        If CanUserAccess(myDad, Me.Name, CType(sender, Object).name, Me.myDad.UserId.ToString, False) = True Then

            Dim fChild As New frmImportProds
            If Me.bImp = False Then
                fChild.TopLevel = False
                fChild.Dock = DockStyle.Fill
                fChild.Visible = True

                fChild.myDad = Me.myDad
                fChild.myMum = Me.myDad
                Me.bImp = True
                Dim myPage As New TabPage
                myPage.Controls.Add(fChild)
                myPage.ToolTipText = "Double click to close"

                myPage.Text = "Supplier Stock Import"
                ' Shares image 6 with Stock Export.
                myPage.ImageIndex = 6
                Me.tcStockMain.TabPages.Add(myPage)
                Me.tcStockMain.SelectedIndex = Me.tcStockMain.TabCount - 1
            Else
                SelectTabPage(Me.tcStockMain, "Supplier Stock Import")
            End If
        End If

    End Sub
End Class
