<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHRMain
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHRMain))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barMainMenu = New DevExpress.XtraBars.Bar()
        Me.barbttnStaff = New DevExpress.XtraBars.BarButtonItem()
        Me.barbttnMaint = New DevExpress.XtraBars.BarButtonItem()
        Me.barbttnSched = New DevExpress.XtraBars.BarButtonItem()
        Me.barbttnCorr = New DevExpress.XtraBars.BarButtonItem()
        Me.barbttnTimeAndAttendance = New DevExpress.XtraBars.BarButtonItem()
        Me.barbttnOverview = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tbMain = New DevExpress.XtraTab.XtraTabControl()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barMainMenu})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageCollection1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barbttnStaff, Me.barbttnMaint, Me.barbttnSched, Me.barbttnCorr, Me.barbttnTimeAndAttendance, Me.barbttnOverview})
        Me.BarManager1.MainMenu = Me.barMainMenu
        Me.BarManager1.MaxItemId = 11
        '
        'barMainMenu
        '
        Me.barMainMenu.BarName = "Main menu"
        Me.barMainMenu.DockCol = 0
        Me.barMainMenu.DockRow = 0
        Me.barMainMenu.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMainMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barbttnStaff, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barbttnMaint), New DevExpress.XtraBars.LinkPersistInfo(Me.barbttnSched), New DevExpress.XtraBars.LinkPersistInfo(Me.barbttnCorr), New DevExpress.XtraBars.LinkPersistInfo(Me.barbttnTimeAndAttendance), New DevExpress.XtraBars.LinkPersistInfo(Me.barbttnOverview)})
        Me.barMainMenu.OptionsBar.UseWholeRow = True
        Me.barMainMenu.Text = "Main menu"
        '
        'barbttnStaff
        '
        Me.barbttnStaff.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.barbttnStaff.Caption = "Staff"
        Me.barbttnStaff.GroupIndex = 1
        Me.barbttnStaff.Id = 0
        Me.barbttnStaff.ImageIndex = 2
        Me.barbttnStaff.Name = "barbttnStaff"
        Me.barbttnStaff.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barbttnMaint
        '
        Me.barbttnMaint.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.barbttnMaint.Caption = "Maintenance"
        Me.barbttnMaint.GroupIndex = 1
        Me.barbttnMaint.Id = 2
        Me.barbttnMaint.ImageIndex = 1
        Me.barbttnMaint.Name = "barbttnMaint"
        Me.barbttnMaint.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barbttnSched
        '
        Me.barbttnSched.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.barbttnSched.Caption = "Scheduling"
        Me.barbttnSched.GroupIndex = 1
        Me.barbttnSched.Id = 3
        Me.barbttnSched.ImageIndex = 0
        Me.barbttnSched.Name = "barbttnSched"
        Me.barbttnSched.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.barbttnSched.SmallWithoutTextWidth = 50
        Me.barbttnSched.SmallWithTextWidth = 100
        '
        'barbttnCorr
        '
        Me.barbttnCorr.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.barbttnCorr.Caption = "Correspondence"
        Me.barbttnCorr.GroupIndex = 1
        Me.barbttnCorr.Id = 5
        Me.barbttnCorr.ImageIndex = 3
        Me.barbttnCorr.Name = "barbttnCorr"
        Me.barbttnCorr.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barbttnTimeAndAttendance
        '
        Me.barbttnTimeAndAttendance.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.barbttnTimeAndAttendance.Caption = "Time And Attendance"
        Me.barbttnTimeAndAttendance.GroupIndex = 1
        Me.barbttnTimeAndAttendance.Id = 6
        Me.barbttnTimeAndAttendance.ImageIndex = 4
        Me.barbttnTimeAndAttendance.Name = "barbttnTimeAndAttendance"
        Me.barbttnTimeAndAttendance.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barbttnOverview
        '
        Me.barbttnOverview.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.barbttnOverview.Caption = "Overview"
        Me.barbttnOverview.GroupIndex = 1
        Me.barbttnOverview.Id = 7
        Me.barbttnOverview.ImageIndex = 5
        Me.barbttnOverview.Name = "barbttnOverview"
        Me.barbttnOverview.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'tbMain
        '
        Me.tbMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbMain.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbMain.Location = New System.Drawing.Point(0, 34)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.tbMain.Size = New System.Drawing.Size(1129, 466)
        Me.tbMain.TabIndex = 4
        '
        'frmHRMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1129, 500)
        Me.Controls.Add(Me.tbMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRMain"
        Me.Text = "frmHRMain"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barMainMenu As DevExpress.XtraBars.Bar
    Friend WithEvents barbttnStaff As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tbMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents barbttnMaint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbttnSched As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents barbttnCorr As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbttnTimeAndAttendance As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbttnOverview As DevExpress.XtraBars.BarButtonItem
End Class
