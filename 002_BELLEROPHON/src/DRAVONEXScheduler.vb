' Hosts a week of seven DevExpress grids, one per day, with a date label and a detail memo that
' describes the focused row. On Load the control sets the weekend check box, sets the detail level
' to "MED", shows StartDate and sizes the grids. Callers fill each grid through test to test6, and
' set the Lvl*Name and Lvl*Desc properties that the focus handlers use to build the memo text.
' Every grid view, and each detail view opened by expanding a master row, shares the same
' handlers. Those handlers are called late-bound on sender, so they work for any of the views.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.LookAndFeel
Imports System.Drawing
Imports DevExpress.XtraEditors

Partial Public Class DRAVONEXScheduler
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ChkShowWeekends As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents RepositoryItemMemoExEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents RepositoryItemHyperLinkEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem

#Region "PROPERTIES"

    Private _startdate As Date
    Private _LookStyle As DefaultLookAndFeel
    Private _Lvl1Name As String
    Private _Lvl2Name As String
    Private _Lvl3Name As String
    Private _Lvl1Desc As String
    Private _Lvl2Desc As String
    Private _Lvl3Desc As String
    Private _FullDataSet As DataSet
    Private _ConDataTable As DataTable
    ''' <summary>
    ''' Holds "LOW", "MED" or "HIGH" and picks the memo format in both focused-row handlers. It is
    ''' Nothing until Load sets it, and a Nothing value falls to Case Else.
    ''' </summary>
    Private detailLvl As String

    ''' <summary>
    ''' Setting Checked raises CheckedChanged only when the value really changes. The explicit
    ''' refreshweek call therefore sizes the grids even when the box was already checked.
    ''' </summary>
    Private Sub DRAVONEXScheduler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChkShowWeekends.Checked = True
        popSched("SELECT * FROM agMACHINES", "sGROUPID")
        ' Set after popSched. A row focus change before this line finds detailLvl Nothing and
        ' writes no memo text.
        detailLvl = "MED"
        updateDate()
        refreshweek(ChkShowWeekends.Checked)
        Me.BarStaticItem2.Caption = "Load dataset"
    End Sub

#End Region

#Region "GET/SET properties"

    Property StartDate() As Date
        Get
            Return _startdate
        End Get
        Set(ByVal Value As Date)
            _startdate = Value
        End Set
    End Property

    Property LookStyle() As DefaultLookAndFeel
        Get
            Return _LookStyle
        End Get
        Set(ByVal Value As DefaultLookAndFeel)
            _LookStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Lvl1Name is the label put before the text in "MED" and "HIGH" memos for top-level views.
    ''' Lvl1Desc is the column whose cell value gives that text. Lvl2Name and Lvl2Desc play the same
    ''' roles for detail views.
    ''' </summary>
    Public Property Lvl1Name() As String
        Get
            Return _Lvl1Name
        End Get
        Set(ByVal Value As String)
            _Lvl1Name = Value
        End Set
    End Property

    Public Property Lvl2Name() As String
        Get
            Return _Lvl2Name
        End Get
        Set(ByVal Value As String)
            _Lvl2Name = Value
        End Set
    End Property

    Public Property Lvl3Name() As String
        Get
            Return _Lvl3Name
        End Get
        Set(ByVal Value As String)
            _Lvl3Name = Value
        End Set
    End Property
    Public Property Lvl1Desc() As String
        Get
            Return _Lvl1Desc
        End Get
        Set(ByVal Value As String)
            _Lvl1Desc = Value
        End Set
    End Property

    Public Property Lvl2Desc() As String
        Get
            Return _Lvl2Desc
        End Get
        Set(ByVal Value As String)
            _Lvl2Desc = Value
        End Set
    End Property

    Public Property Lvl3Desc() As String
        Get
            Return _Lvl3Desc
        End Get
        Set(ByVal Value As String)
            _Lvl3Desc = Value
        End Set
    End Property

    Public Property FullDataSet() As DataSet
        Get
            Return _FullDataSet
        End Get
        Set(Value As DataSet)
            _FullDataSet = Value
        End Set
    End Property

    Public Property ConDataTable() As DataTable
        Get
            Return _ConDataTable
        End Get
        Set(Value As DataTable)
            _ConDataTable = Value
        End Set
    End Property

    ''' <summary>
    ''' test through test6 each bind one table, in order, to GridControl1 through GridControl7. So
    ''' test binds the first day's grid and test6 binds the seventh.
    ''' </summary>
    Public Sub test(ByVal condatatable As DataTable)
        Me.GridControl1.DataSource = condatatable
    End Sub

    Public Sub test1(ByVal condatatable As DataTable)
        Me.GridControl2.DataSource = condatatable
    End Sub

    Public Sub test2(ByVal condatatable As DataTable)
        Me.GridControl3.DataSource = condatatable
    End Sub
    Public Sub test3(ByVal condatatable As DataTable)
        Me.GridControl4.DataSource = condatatable
    End Sub
    Public Sub test4(ByVal condatatable As DataTable)
        Me.GridControl5.DataSource = condatatable

    End Sub
    Public Sub test5(ByVal condatatable As DataTable)
        Me.GridControl6.DataSource = condatatable

    End Sub
    Public Sub test6(ByVal condatatable As DataTable)
        Me.GridControl7.DataSource = condatatable

    End Sub
#End Region

#Region "EVENTS"

    Public Event LVL1Click As LVL1ClickEventHandler
    Public Event LVL2Click As LVL2ClickEventHandler
    Public Event LVL3Click As LVL3ClickEventHandler

#End Region

#Region "EVENT Handlers"

    ''' <summary>
    ''' Only the date label is refreshed. StartDate and the grids stay as they are.
    ''' </summary>
    Private Sub DayView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayView.Click
        updateDate()
    End Sub

    Private Sub WeekView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeekView.Click
        updateDate()
    End Sub

    Private Sub MonthView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthView.Click
        updateDate()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        StartDate = StartDate.AddDays(1)
        updateDate()
    End Sub

    ''' <summary>
    ''' Going back a day stops at Date.MinValue, where AddDays would throw ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub BtnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrev.Click
        If StartDate >= Date.MinValue.AddDays(1) Then StartDate = StartDate.AddDays(-1)
        updateDate()
    End Sub

    ''' <summary>
    ''' Changing the level does not redraw MemoDetails. The new format takes effect at the next row
    ''' focus change.
    ''' </summary>
    Private Sub BtnLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLow.Click
        detailLvl = "LOW"
    End Sub

    Private Sub BtnMedium_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMedium.Click
        detailLvl = "MED"
    End Sub

    Private Sub BtnHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHigh.Click
        detailLvl = "HIGH"
    End Sub

#End Region

#Region "METHODS"

    Private Sub updateDate()
        ' Date is converted to text by an implicit conversion in the current culture. An unset
        ' StartDate shows the default Date value.
        LblDate.Text = StartDate
    End Sub

    Public Sub popSched(ByVal SQL_for_lvl1 As String, _
                        Optional ByVal GroupingField As String = "", _
                        Optional ByVal SQL_for_lvl2 As String = "", _
                        Optional ByVal GroupingField2 As String = "", _
                        Optional ByVal SQL_for_lvl3 As String = "", _
                        Optional ByVal GroupingField3 As String = "")

    End Sub

    Private Sub GenericFocusedColumnChanged(ByVal sender As Object, _
            ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) _
            Handles GridView1.FocusedColumnChanged, GridView2.FocusedColumnChanged, _
                    GridView3.FocusedColumnChanged, GridView4.FocusedColumnChanged, _
                    GridView5.FocusedColumnChanged, GridView6.FocusedColumnChanged, _
                    GridView7.FocusedColumnChanged

        Try
            ' Only the "CHECK" column can be edited. Focusing any other column turns editing off
            ' for the whole view. Any exception is swallowed, and Editable then keeps its previous
            ' value.
            Select Case e.FocusedColumn.ColumnHandle
                Case sender.Columns("CHECK").ColumnHandle
                    sender.OptionsBehavior.Editable = True
                Case Else
                    sender.OptionsBehavior.Editable = False
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Genlvl1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) _
    Handles GridView1.FocusedRowChanged, GridView2.FocusedRowChanged, GridView3.FocusedRowChanged, GridView4.FocusedRowChanged, _
            GridView5.FocusedRowChanged, GridView6.FocusedRowChanged, GridView7.FocusedRowChanged
        ' If a cell value is Nothing, it is shown as an empty string, so
        ' MemoDetails always reflects the focused row.
        Try
            ' Example for "HIGH": with Lvl1Name "Machine", a Lvl1Desc cell of "Press" and an
            ' ssysmachinegroups cell of 4, the memo reads "Machine: Press, Number: 4". "LOW" gives
            ' just "Press".
            Select Case detailLvl
                Case "LOW"
                    Me.MemoDetails.Text = Convert.ToString(sender.GetRowCellValue(e.FocusedRowHandle, Lvl1Desc))
                Case "MED"
                    Me.MemoDetails.Text = Lvl1Name + ": " + Convert.ToString(sender.GetRowCellValue(e.FocusedRowHandle, Lvl1Desc))
                Case "HIGH"
                    Me.MemoDetails.Text = Lvl1Name + ": " + Convert.ToString(sender.GetRowCellValue(e.FocusedRowHandle, Lvl1Desc)) + ", Number: " + Convert.ToString(sender.GetRowCellValue(e.FocusedRowHandle, "ssysmachinegroups"))
                Case Else
                    Me.BarStaticItem2.Caption = "Load dataset"
            End Select
        Catch ex As Exception

        End Try


        ' Runs after the Try even when it failed. The status caption therefore repeats whatever
        ' MemoDetails holds at that point.
        Me.BarStaticItem2.Caption = Me.MemoDetails.Text + " Load dataset"
        ' The view is locked again on every focus change: no detail tabs, no filtering, sorting,
        ' column moving or column menu.
        sender.OptionsDetail.ShowDetailTabs = False
        sender.OptionsCustomization.AllowFilter = False
        sender.OptionsCustomization.AllowSort = False
        sender.OptionsCustomization.AllowColumnMoving = False
        sender.OptionsMenu.EnableColumnMenu = False

    End Sub

    ''' <summary>
    ''' Also handles the seven top-level views, so a focus change there runs this handler as well as
    ''' Genlvl1_FocusedRowChanged. Both write MemoDetails.Text.
    ''' </summary>
    Private Sub Genlvl2_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) _
    Handles GridView1.FocusedRowChanged, GridView2.FocusedRowChanged, GridView3.FocusedRowChanged, GridView4.FocusedRowChanged, _
            GridView5.FocusedRowChanged, GridView6.FocusedRowChanged, GridView7.FocusedRowChanged
        Try
            Select Case detailLvl
                Case "LOW"

                    ' Unlike the level-1 handler, this one calls ToString directly. A Nothing cell
                    ' therefore throws, and the Catch leaves MemoDetails unchanged.
                    Me.MemoDetails.Text = sender.GetRowCellValue(e.FocusedRowHandle, Lvl2Desc).ToString

                Case "MED"
                    Me.MemoDetails.Text = Lvl2Name + ": " + sender.GetRowCellValue(e.FocusedRowHandle, Lvl2Desc).ToString
                Case "HIGH"
                    ' The "HIGH" suffix reads the "sgroupid" column, which is the grouping field
                    ' Load passes to popSched.
                    Me.MemoDetails.Text = Lvl2Name + ": " + sender.GetRowCellValue(e.FocusedRowHandle, Lvl2Desc).ToString + ", Number:  " + sender.GetRowCellValue(e.FocusedRowHandle, "sgroupid").ToString
                Case Else
            End Select
        Catch ex As Exception

        End Try
        sender.OptionsDetail.ShowDetailTabs = False
        sender.OptionsCustomization.AllowFilter = False
        sender.OptionsCustomization.AllowSort = False
        sender.OptionsCustomization.AllowColumnMoving = False
        sender.OptionsMenu.EnableColumnMenu = False
    End Sub

    Private Sub Gen_MasterRowExpanded(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs) _
    Handles GridView1.MasterRowExpanded, GridView2.MasterRowExpanded, GridView3.MasterRowExpanded, GridView4.MasterRowExpanded, _
            GridView5.MasterRowExpanded, GridView6.MasterRowExpanded, GridView7.MasterRowExpanded
        ' Detail views exist only once a master row is expanded. That is why their focus handler
        ' is attached here with AddHandler rather than by a Handles clause. Index 0 takes the
        ' first relation's detail view.
        Dim DView As DevExpress.XtraGrid.Views.Grid.GridView = sender.GetDetailView(e.RowHandle, 0)
        AddHandler DView.FocusedRowChanged, AddressOf Genlvl2_FocusedRowChanged
        ' Detail views keep column resizing but block column moving and sorting. The master view
        ' is then locked the same way the focus handlers lock it.
        DView.OptionsCustomization.AllowColumnResizing = True
        DView.OptionsCustomization.AllowColumnMoving = False
        DView.OptionsCustomization.AllowSort = False
        sender.OptionsDetail.ShowDetailTabs = False
        sender.OptionsCustomization.AllowFilter = False
        sender.OptionsCustomization.AllowSort = False
        sender.OptionsCustomization.AllowColumnMoving = False
        sender.OptionsMenu.EnableColumnMenu = False
    End Sub

    Private Sub refreshweek(ByVal ShowWeekend As Boolean)

        ' Width is narrowed to Int16, so a control wider than 32767 pixels raises
        ' OverflowException here.
        Dim gridwidth As Int16 = MyClass.Width

        If ShowWeekend Then
            ' Division gives a Double, which is rounded when assigned to Width. For example, 705 /
            ' 7 = 100.71 becomes 101 per grid, so seven grids take 707 pixels.
            Me.GridControl1.Width = gridwidth / 7
            Me.GridControl2.Width = gridwidth / 7
            Me.GridControl3.Width = gridwidth / 7
            Me.GridControl4.Width = gridwidth / 7
            Me.GridControl5.Width = gridwidth / 7
            Me.GridControl6.Width = gridwidth / 7
            Me.GridControl7.Width = gridwidth / 7
            Me.GridControl6.Visible = True
            Me.GridControl7.Visible = True

        Else
            ' Only the five weekday grids are resized, for example 700 / 5 = 140 each. The weekend
            ' grids keep their old widths but are hidden.
            Me.GridControl1.Width = gridwidth / 5
            Me.GridControl2.Width = gridwidth / 5
            Me.GridControl3.Width = gridwidth / 5
            Me.GridControl4.Width = gridwidth / 5
            Me.GridControl5.Width = gridwidth / 5
            Me.GridControl6.Visible = False
            Me.GridControl7.Visible = False
        End If

    End Sub

#End Region

    Private Sub ChkShowWeekends_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShowWeekends.CheckedChanged
        ' Runs on every toggle, so the column widths always match the current checkbox state.
        refreshweek(ChkShowWeekends.Checked)
    End Sub
End Class
