' Stand-in for the DevExpress control library: DevExpress.XtraReports.UserDesigner. The design panel
' shows the open report's bands and controls (a plan, not an editor) on its first tab and a print
' preview of it on its second; its New/Open/Save/Save As buttons go to the command handlers added to
' it. The toolbar, dock and bar classes are the designer's parts with nothing of their own to do.
Imports System.ComponentModel.Design
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraReports.UI

Namespace DevExpress.XtraReports.UserDesigner

    Public Enum ReportState
        None
        Changed
        Opened
        Saved
    End Enum

    Public Enum ReportCommand
        NewReport
        OpenFile
        SaveFile
        SaveFileAs
        [Exit]
    End Enum

    Public Enum DesignDockPanelType
        FieldList
        PropertyGrid
        ToolBox
        ReportExplorer
    End Enum

    Public Interface ICommandHandler
        Sub HandleCommand(command As ReportCommand, args() As Object, ByRef handled As Boolean)
        Function CanHandleCommand(command As ReportCommand) As Boolean
    End Interface

    Public Class ReportStateEventArgs
        Inherits EventArgs
        Public Sub New(state As ReportState)
            ReportState = state
        End Sub
        Public ReadOnly Property ReportState As ReportState
    End Class

    Public Class DesignerLoadedEventArgs
        Inherits EventArgs
        Public Sub New(host As IDesignerHost)
            DesignerHost = host
        End Sub
        Public ReadOnly Property DesignerHost As IDesignerHost
    End Class

    Public Class XRDesignPanel
        Inherits UserControl

        Private ReadOnly mTabs As New TabControl With {.Dock = DockStyle.Fill, .Alignment = TabAlignment.Bottom}
        Private ReadOnly mPlan As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.White}
        Private ReadOnly mPreview As New DevExpress.XtraPrinting.Control.PrintControl With {.Dock = DockStyle.Fill, .Zoom = 0.8F}
        Private ReadOnly mHandlers As New List(Of ICommandHandler)
        Private mReport As XtraReport, mState As ReportState

        Public Event ReportStateChanged(sender As Object, e As ReportStateEventArgs)
        Public Event SelectedTabIndexChanged As EventHandler
        ''' <summary>
        ''' This class never raises DesignerHostLoaded, ComponentAdded, ComponentRemoved or
        ''' ComponentChanged. The DevExpress panel raises them as its designer host loads and as
        ''' components are added, removed or changed.
        ''' </summary>
        Public Event DesignerHostLoaded(sender As Object, e As DesignerLoadedEventArgs)
        Public Event ComponentAdded As ComponentEventHandler
        Public Event ComponentRemoved As ComponentEventHandler
        Public Event ComponentChanged As ComponentChangedEventHandler

        Public Sub New()
            Dim design As New TabPage("Designer"), preview As New TabPage("Preview")
            Dim tools As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
            For Each c In {ReportCommand.NewReport, ReportCommand.OpenFile, ReportCommand.SaveFile, ReportCommand.SaveFileAs}
                Dim cmd = c
                tools.Items.Add(New ToolStripButton(cmd.ToString().Replace("File", "").Replace("As", " As").Replace("NewReport", "New"), Nothing, Sub() ExecCommand(cmd)))
            Next
            AddHandler mPlan.Paint, AddressOf PaintPlan
            design.Controls.Add(mPlan) : design.Controls.Add(tools)
            preview.Controls.Add(mPreview)
            mTabs.TabPages.Add(design) : mTabs.TabPages.Add(preview)
            AddHandler mTabs.SelectedIndexChanged, AddressOf TabChanged
            Controls.Add(mTabs)
        End Sub

        Public ReadOnly Property Report As XtraReport
            Get
                Return mReport
            End Get
        End Property

        Public Property FileName As String = ""

        Public Property ReportState As ReportState
            Get
                Return mState
            End Get
            Set(value As ReportState)
                mState = value
                RaiseEvent ReportStateChanged(Me, New ReportStateEventArgs(value))
            End Set
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return mTabs.SelectedIndex
            End Get
            Set(value As Integer)
                mTabs.SelectedIndex = value
            End Set
        End Property

        Public Sub OpenReport(report As XtraReport)
            mReport = report
            mPlan.AutoScrollMinSize = New Size(900, If(report Is Nothing, 0, report.Bands.Sum(Function(b) b.Height + 20)))
            mPlan.Invalidate()
            ReportState = ReportState.Opened
        End Sub

        Public Sub AddCommandHandler(handler As ICommandHandler)
            mHandlers.Add(handler)
        End Sub

        ''' <summary>
        ''' When no handler sets handled, the command does nothing here. The DevExpress panel then
        ''' falls back to its own New, Open, Save and Save As behaviour.
        ''' </summary>
        Private Sub ExecCommand(command As ReportCommand)
            For Each h In mHandlers.ToArray()
                Dim handled = False
                If h.CanHandleCommand(command) Then h.HandleCommand(command, New Object() {}, handled)
                If handled Then Return
            Next
        End Sub

        Private Sub TabChanged(sender As Object, e As EventArgs)
            RaiseEvent SelectedTabIndexChanged(Me, EventArgs.Empty)
            If mTabs.SelectedIndex = 1 AndAlso mReport IsNot Nothing Then
                mPreview.Pages = mReport.MakePages()
            End If
        End Sub

        ' Each band as a strip with its name, its controls as boxes with their text or bound field.
        Private Sub PaintPlan(sender As Object, e As PaintEventArgs)
            If mReport Is Nothing Then Return
            Dim g = e.Graphics, y = mPlan.AutoScrollPosition.Y, x = mPlan.AutoScrollPosition.X
            For Each b In mReport.Bands.GetSortedBands().Cast(Of Band)()
                g.FillRectangle(SystemBrushes.Control, x, y, 900, 18)
                g.DrawString(b.GetType().Name & " " & b.Name, Font, Brushes.Black, x + 2, y + 2)
                y += 18
                For Each c In b.Controls
                    Dim r As New Rectangle(x + c.Location.X, y + c.Location.Y, c.Size.Width, c.Size.Height)
                    g.DrawRectangle(Pens.Gray, r)
                    Dim text = If(c.DataBindings.Count > 0, "[" & c.DataBindings(0).DataMember & "]", If(c.Text <> "", c.Text, c.Name))
                    g.DrawString(text, Font, Brushes.Black, r)
                Next
                y += b.Height + 2
            Next
        End Sub
    End Class

    Public Class DesignControlContainer
        Inherits ControlContainer
    End Class

    ' The list of the report's data fields.
    Public Class XRDesignFieldList
        Inherits DevExpress.XtraTreeList.TreeList
        Public Property MinWidth As Integer
    End Class

    Public Class XRDesignPropertyGrid
        Inherits PropertyGrid
    End Class

    Public Class FieldListDockPanel
        Inherits DockPanel
        Public Sub New()
            ControlContainer.Controls.Add(New XRDesignFieldList With {.Dock = DockStyle.Fill})
        End Sub
    End Class

    Public Class PropertyGridDockPanel
        Inherits DockPanel
        Public Sub New()
            ControlContainer.Controls.Add(New XRDesignPropertyGrid With {.Dock = DockStyle.Fill})
        End Sub
    End Class

    Public Class ToolBoxDockPanel
        Inherits DockPanel
    End Class

    Public Class ReportExplorerDockPanel
        Inherits DockPanel
    End Class

    ' Keeps one dock panel of each kind, made when first asked for.
    Public Class XRDesignDockManager
        Inherits Component

        Private ReadOnly mPanels As New Dictionary(Of DesignDockPanelType, DockPanel)
        Public Event RegisterDockPanel(sender As Object, e As DockPanelEventArgs)

        Default Public ReadOnly Property Item(type As DesignDockPanelType) As DockPanel
            Get
                Dim p As DockPanel = Nothing
                If Not mPanels.TryGetValue(type, p) Then
                    Select Case type
                        Case DesignDockPanelType.FieldList : p = New FieldListDockPanel
                        Case DesignDockPanelType.PropertyGrid : p = New PropertyGridDockPanel
                        Case DesignDockPanelType.ToolBox : p = New ToolBoxDockPanel
                        Case Else : p = New ReportExplorerDockPanel
                    End Select
                    mPanels(type) = p
                    RaiseEvent RegisterDockPanel(Me, New DockPanelEventArgs(p))
                End If
                Return p
            End Get
        End Property
    End Class

    Public Class XRDesignBarManager
        Inherits BarManager
        Public Event CreateToolbar(sender As Object, e As CreateToolbarEventArgs)
    End Class

    Public Class DesignBar
        Inherits Bar
    End Class

    Public Class CommandBarItem
        Inherits BarButtonItem
    End Class

    Public Class CommandColorBarItem
        Inherits CommandBarItem
    End Class

    Public Class XRZoomBarEditItem
        Inherits BarEditItem
    End Class

    Public Class XRBarToolbarsListItem
        Inherits BarListItem
    End Class

    Public Class BarDockPanelsListItem
        Inherits BarListItem
    End Class

    Public Class BarReportTabButtonsListItem
        Inherits BarListItem
    End Class

    Public Class DesignRepositoryItemComboBox
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    End Class

    Public Class RecentlyUsedItemsComboBox
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    End Class

End Namespace
