<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockLevels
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
        Me.spCMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.spCTop = New DevExpress.XtraEditors.SplitContainerControl
        Me.grdLevels = New DevExpress.XtraGrid.GridControl
        Me.grdViewLevels = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtRangeFilter = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtSelectedRange = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtAvail = New DevExpress.XtraEditors.TextEdit
        Me.txtUnalloc = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.btnRemLoc = New DevExpress.XtraEditors.SimpleButton
        Me.btnBase = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtLevAtLoc = New DevExpress.XtraEditors.TextEdit
        Me.txtBay = New DevExpress.XtraEditors.TextEdit
        Me.txtRack = New DevExpress.XtraEditors.TextEdit
        Me.txtRow = New DevExpress.XtraEditors.TextEdit
        Me.txtBase = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.btnNewLoc = New DevExpress.XtraEditors.SimpleButton
        Me.btnPrevLoc = New DevExpress.XtraEditors.SimpleButton
        Me.btnNextLoc = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtLocationMax = New DevExpress.XtraEditors.TextEdit
        Me.txtLocN = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtAlloc = New DevExpress.XtraEditors.TextEdit
        Me.txtOnOrder = New DevExpress.XtraEditors.TextEdit
        Me.txtCurrentLevel = New DevExpress.XtraEditors.TextEdit
        Me.txtMinLevel = New DevExpress.XtraEditors.TextEdit
        Me.txtMaxLevel = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.txtColourRack = New DevExpress.XtraEditors.TextEdit
        Me.txtColourRow = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtColourLocation = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.txtColoursMaxLevel = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.pnlTransGrid = New DevExpress.XtraEditors.PanelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtStockTrans = New DevExpress.XtraEditors.TextEdit
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCMain.SuspendLayout()
        CType(Me.spCTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCTop.SuspendLayout()
        CType(Me.grdLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtRangeFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSelectedRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAvail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnalloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevAtLoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationMax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAlloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOnOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourRack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourRow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColoursMaxLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTransGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTransGrid.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStockTrans.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spCMain
        '
        Me.spCMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCMain.Horizontal = False
        Me.spCMain.Location = New System.Drawing.Point(0, 0)
        Me.spCMain.Name = "spCMain"
        '
        'spCMain.Panel1
        '
        Me.spCMain.Panel1.Controls.Add(Me.spCTop)
        Me.spCMain.Panel1.Text = "Panel1"
        '
        'spCMain.Panel2
        '
        Me.spCMain.Panel2.Controls.Add(Me.pnlTransGrid)
        Me.spCMain.Panel2.Text = "Panel2"
        Me.spCMain.Size = New System.Drawing.Size(828, 710)
        Me.spCMain.SplitterPosition = 457
        Me.spCMain.TabIndex = 0
        Me.spCMain.Text = "SplitContainerControl1"
        '
        'spCTop
        '
        Me.spCTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCTop.Location = New System.Drawing.Point(0, 0)
        Me.spCTop.Name = "spCTop"
        '
        'spCTop.Panel1
        '
        Me.spCTop.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCTop.Panel1.Controls.Add(Me.grdLevels)
        Me.spCTop.Panel1.Controls.Add(Me.PanelControl1)
        Me.spCTop.Panel1.Controls.Add(Me.txtSelectedRange)
        Me.spCTop.Panel1.Text = "Panel1"
        '
        'spCTop.Panel2
        '
        Me.spCTop.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl7)
        Me.spCTop.Panel2.Controls.Add(Me.txtAvail)
        Me.spCTop.Panel2.Controls.Add(Me.txtUnalloc)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl27)
        Me.spCTop.Panel2.Controls.Add(Me.btnRemLoc)
        Me.spCTop.Panel2.Controls.Add(Me.btnBase)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl26)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl25)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl1)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl2)
        Me.spCTop.Panel2.Controls.Add(Me.txtLevAtLoc)
        Me.spCTop.Panel2.Controls.Add(Me.txtBay)
        Me.spCTop.Panel2.Controls.Add(Me.txtRack)
        Me.spCTop.Panel2.Controls.Add(Me.txtRow)
        Me.spCTop.Panel2.Controls.Add(Me.txtBase)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl3)
        Me.spCTop.Panel2.Controls.Add(Me.btnNewLoc)
        Me.spCTop.Panel2.Controls.Add(Me.btnPrevLoc)
        Me.spCTop.Panel2.Controls.Add(Me.btnNextLoc)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl4)
        Me.spCTop.Panel2.Controls.Add(Me.txtLocationMax)
        Me.spCTop.Panel2.Controls.Add(Me.txtLocN)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl5)
        Me.spCTop.Panel2.Controls.Add(Me.txtAlloc)
        Me.spCTop.Panel2.Controls.Add(Me.txtOnOrder)
        Me.spCTop.Panel2.Controls.Add(Me.txtCurrentLevel)
        Me.spCTop.Panel2.Controls.Add(Me.txtMinLevel)
        Me.spCTop.Panel2.Controls.Add(Me.txtMaxLevel)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl6)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl18)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl17)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl16)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl15)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl24)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl23)
        Me.spCTop.Panel2.Controls.Add(Me.txtColourRack)
        Me.spCTop.Panel2.Controls.Add(Me.txtColourRow)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl22)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl21)
        Me.spCTop.Panel2.Controls.Add(Me.txtColourLocation)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl20)
        Me.spCTop.Panel2.Controls.Add(Me.txtColoursMaxLevel)
        Me.spCTop.Panel2.Controls.Add(Me.LabelControl19)
        Me.spCTop.Panel2.Text = "Panel2"
        Me.spCTop.Size = New System.Drawing.Size(824, 453)
        Me.spCTop.SplitterPosition = 314
        Me.spCTop.TabIndex = 0
        Me.spCTop.Text = "SplitContainerControl1"
        '
        'grdLevels
        '
        Me.grdLevels.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdLevels.EmbeddedNavigator
        '
        Me.grdLevels.EmbeddedNavigator.Name = ""
        Me.grdLevels.Location = New System.Drawing.Point(0, 38)
        Me.grdLevels.MainView = Me.grdViewLevels
        Me.grdLevels.Name = "grdLevels"
        Me.grdLevels.Size = New System.Drawing.Size(314, 395)
        Me.grdLevels.TabIndex = 1
        Me.grdLevels.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewLevels})
        '
        'grdViewLevels
        '
        Me.grdViewLevels.GridControl = Me.grdLevels
        Me.grdViewLevels.Name = "grdViewLevels"
        Me.grdViewLevels.OptionsBehavior.Editable = False
        Me.grdViewLevels.OptionsView.ShowGroupPanel = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.txtRangeFilter)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(314, 38)
        Me.PanelControl1.TabIndex = 89
        '
        'txtRangeFilter
        '
        Me.txtRangeFilter.Location = New System.Drawing.Point(71, 9)
        Me.txtRangeFilter.Name = "txtRangeFilter"
        Me.txtRangeFilter.Size = New System.Drawing.Size(141, 20)
        Me.txtRangeFilter.TabIndex = 0
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(3, 12)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "Find Range"
        '
        'txtSelectedRange
        '
        Me.txtSelectedRange.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtSelectedRange.Location = New System.Drawing.Point(0, 433)
        Me.txtSelectedRange.Name = "txtSelectedRange"
        Me.txtSelectedRange.Properties.ReadOnly = True
        Me.txtSelectedRange.Size = New System.Drawing.Size(314, 20)
        Me.txtSelectedRange.TabIndex = 1
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(10, 33)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl7.TabIndex = 88
        Me.LabelControl7.Text = "Available:"
        '
        'txtAvail
        '
        Me.txtAvail.Location = New System.Drawing.Point(84, 30)
        Me.txtAvail.Name = "txtAvail"
        Me.txtAvail.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAvail.Properties.Appearance.Options.UseBackColor = True
        Me.txtAvail.Properties.ReadOnly = True
        Me.txtAvail.Size = New System.Drawing.Size(154, 20)
        Me.txtAvail.TabIndex = 87
        '
        'txtUnalloc
        '
        Me.txtUnalloc.Location = New System.Drawing.Point(208, 138)
        Me.txtUnalloc.Name = "txtUnalloc"
        Me.txtUnalloc.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtUnalloc.Size = New System.Drawing.Size(30, 20)
        Me.txtUnalloc.TabIndex = 6
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(126, 141)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl27.TabIndex = 85
        Me.LabelControl27.Text = "Unallocated:"
        '
        'btnRemLoc
        '
        Me.btnRemLoc.Location = New System.Drawing.Point(360, 278)
        Me.btnRemLoc.Name = "btnRemLoc"
        Me.btnRemLoc.Size = New System.Drawing.Size(110, 23)
        Me.btnRemLoc.TabIndex = 13
        Me.btnRemLoc.Text = "Remove Location"
        '
        'btnBase
        '
        Me.btnBase.Enabled = False
        Me.btnBase.Location = New System.Drawing.Point(360, 226)
        Me.btnBase.Name = "btnBase"
        Me.btnBase.Size = New System.Drawing.Size(27, 23)
        Me.btnBase.TabIndex = 11
        Me.btnBase.Text = "..."
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Location = New System.Drawing.Point(164, 284)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl26.TabIndex = 82
        Me.LabelControl26.Text = "Level at Location:"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(164, 258)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl25.TabIndex = 81
        Me.LabelControl25.Text = "Bay:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(10, 284)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl1.TabIndex = 80
        Me.LabelControl1.Text = "Rack:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(10, 258)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl2.TabIndex = 79
        Me.LabelControl2.Text = "Row:"
        '
        'txtLevAtLoc
        '
        Me.txtLevAtLoc.Location = New System.Drawing.Point(284, 281)
        Me.txtLevAtLoc.Name = "txtLevAtLoc"
        Me.txtLevAtLoc.Size = New System.Drawing.Size(59, 20)
        Me.txtLevAtLoc.TabIndex = 12
        '
        'txtBay
        '
        Me.txtBay.Location = New System.Drawing.Point(284, 255)
        Me.txtBay.Name = "txtBay"
        Me.txtBay.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtBay.Properties.Appearance.Options.UseBackColor = True
        Me.txtBay.Properties.ReadOnly = True
        Me.txtBay.Size = New System.Drawing.Size(59, 20)
        Me.txtBay.TabIndex = 77
        '
        'txtRack
        '
        Me.txtRack.Location = New System.Drawing.Point(82, 281)
        Me.txtRack.Name = "txtRack"
        Me.txtRack.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtRack.Properties.Appearance.Options.UseBackColor = True
        Me.txtRack.Properties.ReadOnly = True
        Me.txtRack.Size = New System.Drawing.Size(59, 20)
        Me.txtRack.TabIndex = 76
        '
        'txtRow
        '
        Me.txtRow.Location = New System.Drawing.Point(82, 255)
        Me.txtRow.Name = "txtRow"
        Me.txtRow.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtRow.Properties.Appearance.Options.UseBackColor = True
        Me.txtRow.Properties.ReadOnly = True
        Me.txtRow.Size = New System.Drawing.Size(59, 20)
        Me.txtRow.TabIndex = 75
        '
        'txtBase
        '
        Me.txtBase.Location = New System.Drawing.Point(82, 229)
        Me.txtBase.Name = "txtBase"
        Me.txtBase.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtBase.Properties.Appearance.Options.UseBackColor = True
        Me.txtBase.Properties.ReadOnly = True
        Me.txtBase.Size = New System.Drawing.Size(261, 20)
        Me.txtBase.TabIndex = 74
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(8, 232)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl3.TabIndex = 73
        Me.LabelControl3.Text = "Base:"
        '
        'btnNewLoc
        '
        Me.btnNewLoc.Location = New System.Drawing.Point(360, 195)
        Me.btnNewLoc.Name = "btnNewLoc"
        Me.btnNewLoc.Size = New System.Drawing.Size(75, 23)
        Me.btnNewLoc.TabIndex = 10
        Me.btnNewLoc.Text = "Add New"
        '
        'btnPrevLoc
        '
        Me.btnPrevLoc.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!)
        Me.btnPrevLoc.Appearance.Options.UseFont = True
        Me.btnPrevLoc.Location = New System.Drawing.Point(175, 195)
        Me.btnPrevLoc.Name = "btnPrevLoc"
        Me.btnPrevLoc.Size = New System.Drawing.Size(19, 23)
        Me.btnPrevLoc.TabIndex = 8
        Me.btnPrevLoc.Text = "ß"
        '
        'btnNextLoc
        '
        Me.btnNextLoc.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnNextLoc.Appearance.Options.UseFont = True
        Me.btnNextLoc.Location = New System.Drawing.Point(200, 195)
        Me.btnNextLoc.Name = "btnNextLoc"
        Me.btnNextLoc.Size = New System.Drawing.Size(19, 23)
        Me.btnNextLoc.TabIndex = 9
        Me.btnNextLoc.Text = "à"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(118, 201)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl4.TabIndex = 69
        Me.LabelControl4.Text = "Of"
        '
        'txtLocationMax
        '
        Me.txtLocationMax.Location = New System.Drawing.Point(136, 198)
        Me.txtLocationMax.Name = "txtLocationMax"
        Me.txtLocationMax.Properties.ReadOnly = True
        Me.txtLocationMax.Size = New System.Drawing.Size(30, 20)
        Me.txtLocationMax.TabIndex = 68
        '
        'txtLocN
        '
        Me.txtLocN.Location = New System.Drawing.Point(82, 198)
        Me.txtLocN.Name = "txtLocN"
        Me.txtLocN.Properties.ReadOnly = True
        Me.txtLocN.Size = New System.Drawing.Size(30, 20)
        Me.txtLocN.TabIndex = 67
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(8, 201)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl5.TabIndex = 66
        Me.LabelControl5.Text = "Location:"
        '
        'txtAlloc
        '
        Me.txtAlloc.Location = New System.Drawing.Point(84, 138)
        Me.txtAlloc.Name = "txtAlloc"
        Me.txtAlloc.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtAlloc.Size = New System.Drawing.Size(30, 20)
        Me.txtAlloc.TabIndex = 5
        '
        'txtOnOrder
        '
        Me.txtOnOrder.Location = New System.Drawing.Point(327, 138)
        Me.txtOnOrder.Name = "txtOnOrder"
        Me.txtOnOrder.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtOnOrder.Size = New System.Drawing.Size(30, 20)
        Me.txtOnOrder.TabIndex = 7
        '
        'txtCurrentLevel
        '
        Me.txtCurrentLevel.Location = New System.Drawing.Point(327, 91)
        Me.txtCurrentLevel.Name = "txtCurrentLevel"
        Me.txtCurrentLevel.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtCurrentLevel.Size = New System.Drawing.Size(30, 20)
        Me.txtCurrentLevel.TabIndex = 4
        '
        'txtMinLevel
        '
        Me.txtMinLevel.Location = New System.Drawing.Point(208, 87)
        Me.txtMinLevel.Name = "txtMinLevel"
        Me.txtMinLevel.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtMinLevel.Size = New System.Drawing.Size(30, 20)
        Me.txtMinLevel.TabIndex = 3
        '
        'txtMaxLevel
        '
        Me.txtMaxLevel.Location = New System.Drawing.Point(84, 87)
        Me.txtMaxLevel.Name = "txtMaxLevel"
        Me.txtMaxLevel.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtMaxLevel.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtMaxLevel.Size = New System.Drawing.Size(30, 20)
        Me.txtMaxLevel.TabIndex = 2
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(10, 90)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl6.TabIndex = 60
        Me.LabelControl6.Text = "Max Level:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(267, 141)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl18.TabIndex = 59
        Me.LabelControl18.Text = "On Order:"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(14, 141)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl17.TabIndex = 58
        Me.LabelControl17.Text = "Allocated:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(274, 94)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl16.TabIndex = 57
        Me.LabelControl16.Text = "Current:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(134, 94)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl15.TabIndex = 56
        Me.LabelControl15.Text = "Min Level:"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(-151, 277)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl24.TabIndex = 55
        Me.LabelControl24.Text = "Rack:"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(-151, 251)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl23.TabIndex = 54
        Me.LabelControl23.Text = "Row:"
        '
        'txtColourRack
        '
        Me.txtColourRack.Location = New System.Drawing.Point(-79, 274)
        Me.txtColourRack.Name = "txtColourRack"
        Me.txtColourRack.Size = New System.Drawing.Size(59, 20)
        Me.txtColourRack.TabIndex = 51
        '
        'txtColourRow
        '
        Me.txtColourRow.Location = New System.Drawing.Point(-79, 248)
        Me.txtColourRow.Name = "txtColourRow"
        Me.txtColourRow.Size = New System.Drawing.Size(59, 20)
        Me.txtColourRow.TabIndex = 50
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(-153, 225)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl22.TabIndex = 48
        Me.LabelControl22.Text = "Base:"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(-43, 194)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl21.TabIndex = 44
        Me.LabelControl21.Text = "Of"
        '
        'txtColourLocation
        '
        Me.txtColourLocation.Location = New System.Drawing.Point(-79, 191)
        Me.txtColourLocation.Name = "txtColourLocation"
        Me.txtColourLocation.Properties.ReadOnly = True
        Me.txtColourLocation.Size = New System.Drawing.Size(30, 20)
        Me.txtColourLocation.TabIndex = 42
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(-153, 194)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl20.TabIndex = 41
        Me.LabelControl20.Text = "Location:"
        '
        'txtColoursMaxLevel
        '
        Me.txtColoursMaxLevel.Location = New System.Drawing.Point(-79, 158)
        Me.txtColoursMaxLevel.Name = "txtColoursMaxLevel"
        Me.txtColoursMaxLevel.Size = New System.Drawing.Size(30, 20)
        Me.txtColoursMaxLevel.TabIndex = 36
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(-153, 161)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl19.TabIndex = 35
        Me.LabelControl19.Text = "Max Level:"
        '
        'pnlTransGrid
        '
        Me.pnlTransGrid.Controls.Add(Me.GridControl1)
        Me.pnlTransGrid.Controls.Add(Me.txtStockTrans)
        Me.pnlTransGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTransGrid.Location = New System.Drawing.Point(0, 0)
        Me.pnlTransGrid.Name = "pnlTransGrid"
        Me.pnlTransGrid.Size = New System.Drawing.Size(824, 243)
        Me.pnlTransGrid.TabIndex = 0
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridControl1.EmbeddedNavigator
        '
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(2, 22)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(820, 219)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'txtStockTrans
        '
        Me.txtStockTrans.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtStockTrans.Location = New System.Drawing.Point(2, 2)
        Me.txtStockTrans.Name = "txtStockTrans"
        Me.txtStockTrans.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.txtStockTrans.Properties.Appearance.Options.UseBackColor = True
        Me.txtStockTrans.Properties.Appearance.Options.UseTextOptions = True
        Me.txtStockTrans.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtStockTrans.Properties.ReadOnly = True
        Me.txtStockTrans.Size = New System.Drawing.Size(820, 20)
        Me.txtStockTrans.TabIndex = 89
        '
        'frmStockLevels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(828, 710)
        Me.Controls.Add(Me.spCMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockLevels"
        Me.Text = "frmStockLevels"
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCMain.ResumeLayout(False)
        CType(Me.spCTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCTop.ResumeLayout(False)
        CType(Me.grdLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtRangeFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSelectedRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAvail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnalloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLevAtLoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationMax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAlloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOnOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourRack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColoursMaxLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTransGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTransGrid.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStockTrans.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spCMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents spCTop As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grdLevels As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewLevels As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtSelectedRange As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtColourRack As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColourRow As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtColourLocation As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtColoursMaxLevel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUnalloc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRemLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBase As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLevAtLoc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBay As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRack As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRow As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBase As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnNewLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrevLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNextLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLocationMax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLocN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAlloc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOnOrder As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCurrentLevel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMinLevel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaxLevel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlTransGrid As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAvail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtStockTrans As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRangeFilter As DevExpress.XtraEditors.TextEdit
End Class
