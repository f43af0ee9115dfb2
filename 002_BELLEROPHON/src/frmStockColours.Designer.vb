Partial Class frmStockColours
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tcMain = New DevExpress.XtraTab.XtraTabControl
        Me.tbColours = New DevExpress.XtraTab.XtraTabPage
        Me.spCColoursMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.spCColours1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.grdColours = New DevExpress.XtraGrid.GridControl
        Me.grdViewColours = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtColoursInfo = New DevExpress.XtraEditors.TextEdit
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.pnlBarCode = New DevExpress.XtraEditors.PanelControl
        Me.Barcode1 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.txtColoursCost = New DevExpress.XtraEditors.TextEdit
        Me.btnColPrintLabel = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemColour = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddColour = New DevExpress.XtraEditors.SimpleButton
        Me.txtColourStock = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.chViewVals = New DevExpress.XtraEditors.CheckEdit
        Me.txtColourStockVal = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtColourAvCost = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.pnlCFinInfo = New DevExpress.XtraEditors.PanelControl
        Me.txtColoursUnalloc = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.btnColourRemLoc = New DevExpress.XtraEditors.SimpleButton
        Me.btnColourBase = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.txtColourLevAtLoc = New DevExpress.XtraEditors.TextEdit
        Me.txtColourBay = New DevExpress.XtraEditors.TextEdit
        Me.txtColourRack = New DevExpress.XtraEditors.TextEdit
        Me.txtColourRow = New DevExpress.XtraEditors.TextEdit
        Me.txtColourBase = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.btnColourNewLoc = New DevExpress.XtraEditors.SimpleButton
        Me.btnColourPrevLoc = New DevExpress.XtraEditors.SimpleButton
        Me.btnColourNextLoc = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtColourLocationMax = New DevExpress.XtraEditors.TextEdit
        Me.txtColourLocation = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.txtColoursAlloc = New DevExpress.XtraEditors.TextEdit
        Me.txtColoursOnOrder = New DevExpress.XtraEditors.TextEdit
        Me.txtColoursCurrentLevel = New DevExpress.XtraEditors.TextEdit
        Me.txtColoursMinLevel = New DevExpress.XtraEditors.TextEdit
        Me.txtColoursMaxLevel = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.pnlStockVals = New DevExpress.XtraEditors.PanelControl
        Me.grdVals = New DevExpress.XtraGrid.GridControl
        Me.grdViewVals = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl
        Me.chCheckAll = New DevExpress.XtraBars.BarCheckItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.tcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcMain.SuspendLayout()
        Me.tbColours.SuspendLayout()
        CType(Me.spCColoursMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCColoursMain.SuspendLayout()
        CType(Me.spCColours1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCColours1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.grdColours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewColours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColoursInfo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.pnlBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBarCode.SuspendLayout()
        CType(Me.txtColoursCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.chViewVals.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourStockVal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourAvCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCFinInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCFinInfo.SuspendLayout()
        CType(Me.txtColoursUnalloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourLevAtLoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourBay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourRack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourRow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourBase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourLocationMax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColourLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColoursAlloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColoursOnOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColoursCurrentLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColoursMinLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColoursMaxLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlStockVals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStockVals.SuspendLayout()
        CType(Me.grdVals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewVals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedTabPage = Me.tbColours
        Me.tcMain.Size = New System.Drawing.Size(953, 687)
        Me.tcMain.TabIndex = 0
        Me.tcMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbColours})
        '
        'tbColours
        '
        Me.tbColours.Controls.Add(Me.spCColoursMain)
        Me.tbColours.Name = "tbColours"
        Me.tbColours.Size = New System.Drawing.Size(944, 656)
        Me.tbColours.Text = "Colours"
        '
        'spCColoursMain
        '
        Me.spCColoursMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCColoursMain.Horizontal = False
        Me.spCColoursMain.Location = New System.Drawing.Point(0, 0)
        Me.spCColoursMain.Name = "spCColoursMain"
        '
        'spCColoursMain.Panel1
        '
        Me.spCColoursMain.Panel1.Controls.Add(Me.spCColours1)
        Me.spCColoursMain.Panel1.Text = "Panel1"
        '
        'spCColoursMain.Panel2
        '
        Me.spCColoursMain.Panel2.Controls.Add(Me.pnlStockVals)
        Me.spCColoursMain.Panel2.Text = "Panel2"
        Me.spCColoursMain.Size = New System.Drawing.Size(944, 656)
        Me.spCColoursMain.SplitterPosition = 409
        Me.spCColoursMain.TabIndex = 0
        Me.spCColoursMain.Text = "SplitContainerControl2"
        '
        'spCColours1
        '
        Me.spCColours1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCColours1.Horizontal = False
        Me.spCColours1.Location = New System.Drawing.Point(0, 0)
        Me.spCColours1.Name = "spCColours1"
        '
        'spCColours1.Panel1
        '
        Me.spCColours1.Panel1.Controls.Add(Me.SplitContainerControl2)
        Me.spCColours1.Panel1.Text = "Panel1"
        '
        'spCColours1.Panel2
        '
        Me.spCColours1.Panel2.Controls.Add(Me.pnlCFinInfo)
        Me.spCColours1.Panel2.Text = "Panel2"
        Me.spCColours1.Size = New System.Drawing.Size(944, 409)
        Me.spCColours1.SplitterPosition = 231
        Me.spCColours1.TabIndex = 0
        Me.spCColours1.Text = "SplitContainerControl2"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.grdColours)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.txtColoursInfo)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(944, 231)
        Me.SplitContainerControl2.SplitterPosition = 509
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'grdColours
        '
        Me.grdColours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdColours.Location = New System.Drawing.Point(0, 0)
        Me.grdColours.MainView = Me.grdViewColours
        Me.grdColours.Name = "grdColours"
        Me.grdColours.Size = New System.Drawing.Size(509, 211)
        Me.grdColours.TabIndex = 0
        Me.grdColours.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewColours})
        '
        'grdViewColours
        '
        Me.grdViewColours.GridControl = Me.grdColours
        Me.grdViewColours.Name = "grdViewColours"
        Me.grdViewColours.OptionsView.ShowGroupPanel = False
        '
        'txtColoursInfo
        '
        Me.txtColoursInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtColoursInfo.Location = New System.Drawing.Point(0, 211)
        Me.txtColoursInfo.Name = "txtColoursInfo"
        Me.txtColoursInfo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtColoursInfo.Properties.Appearance.Options.UseFont = True
        Me.txtColoursInfo.Properties.ReadOnly = True
        Me.txtColoursInfo.Size = New System.Drawing.Size(509, 20)
        Me.txtColoursInfo.TabIndex = 1
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.pnlBarCode)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl28)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtColoursCost)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnColPrintLabel)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnRemColour)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnAddColour)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtColourStock)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl14)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl5)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(429, 231)
        Me.SplitContainerControl1.SplitterPosition = 232
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'pnlBarCode
        '
        Me.pnlBarCode.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlBarCode.Controls.Add(Me.Barcode1)
        Me.pnlBarCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBarCode.Location = New System.Drawing.Point(0, 115)
        Me.pnlBarCode.Name = "pnlBarCode"
        Me.pnlBarCode.Size = New System.Drawing.Size(232, 83)
        Me.pnlBarCode.TabIndex = 9
        '
        'Barcode1
        '
        Me.Barcode1.ApplyTilde = True
        Me.Barcode1.BackColor = System.Drawing.Color.White
        Me.Barcode1.BarHeightCM = "1.000"
        Me.Barcode1.CaptionAbove = ""
        Me.Barcode1.CaptionBelow = ""
        Me.Barcode1.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionBottomSpace = "0.10"
        Me.Barcode1.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode1.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode1.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionTopSpace = "0.10"
        Me.Barcode1.CheckCharacter = True
        Me.Barcode1.CheckCharacterInText = False
        Me.Barcode1.CODABARStartChar = "A"
        Me.Barcode1.CODABARStopChar = "B"
        Me.Barcode1.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.AutoA
        Me.Barcode1.DataToEncode = "1234567890"
        Me.Barcode1.DoPaint = True
        Me.Barcode1.FitControlToBarcode = True
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.200"
        Me.Barcode1.Location = New System.Drawing.Point(21, 7)
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowToWideRatio = "2.0"
        Me.Barcode1.PostnetHeightShort = "0.1270"
        Me.Barcode1.PostnetHeightTall = "0.3226"
        Me.Barcode1.PostnetSpacing = "0.066"
        Me.Barcode1.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.High200DPI
        Me.Barcode1.ResolutionCustomDPI = "200.00"
        Me.Barcode1.ResolutionPrinterToUse = ""
        Me.Barcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode1.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.RotNoneAngle
        Me.Barcode1.ShowText = True
        Me.Barcode1.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.BelowBarcode
        Me.Barcode1.Size = New System.Drawing.Size(105, 68)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code128
        Me.Barcode1.TabIndex = 75
        Me.Barcode1.TextFontColor = System.Drawing.Color.Black
        Me.Barcode1.TextMarginCM = "0.100"
        Me.Barcode1.TopMarginCM = "0.200"
        Me.Barcode1.UPCESystem = "1"
        Me.Barcode1.Visible = False
        Me.Barcode1.XDimensionCM = "0.0260"
        Me.Barcode1.XDimensionMILS = "10.2362"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelControl28.Location = New System.Drawing.Point(0, 198)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl28.TabIndex = 8
        Me.LabelControl28.Text = "Cost (£)"
        '
        'txtColoursCost
        '
        Me.txtColoursCost.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtColoursCost.Location = New System.Drawing.Point(0, 211)
        Me.txtColoursCost.Name = "txtColoursCost"
        Me.txtColoursCost.Properties.ReadOnly = True
        Me.txtColoursCost.Size = New System.Drawing.Size(232, 20)
        Me.txtColoursCost.TabIndex = 6
        '
        'btnColPrintLabel
        '
        Me.btnColPrintLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnColPrintLabel.Location = New System.Drawing.Point(0, 92)
        Me.btnColPrintLabel.Name = "btnColPrintLabel"
        Me.btnColPrintLabel.Size = New System.Drawing.Size(232, 23)
        Me.btnColPrintLabel.TabIndex = 3
        Me.btnColPrintLabel.Text = "Print Label"
        '
        'btnRemColour
        '
        Me.btnRemColour.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRemColour.Location = New System.Drawing.Point(0, 69)
        Me.btnRemColour.Name = "btnRemColour"
        Me.btnRemColour.Size = New System.Drawing.Size(232, 23)
        Me.btnRemColour.TabIndex = 2
        Me.btnRemColour.Text = "Remove Ticked"
        '
        'btnAddColour
        '
        Me.btnAddColour.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAddColour.Location = New System.Drawing.Point(0, 46)
        Me.btnAddColour.Name = "btnAddColour"
        Me.btnAddColour.Size = New System.Drawing.Size(232, 23)
        Me.btnAddColour.TabIndex = 1
        Me.btnAddColour.Text = "Add Colours"
        '
        'txtColourStock
        '
        Me.txtColourStock.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtColourStock.Location = New System.Drawing.Point(0, 26)
        Me.txtColourStock.Name = "txtColourStock"
        Me.txtColourStock.Size = New System.Drawing.Size(232, 20)
        Me.txtColourStock.TabIndex = 0
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl14.Location = New System.Drawing.Point(0, 13)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl14.TabIndex = 5
        Me.LabelControl14.Text = "In Colour"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl5.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "Available Stock"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.PanelControl3)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(191, 231)
        Me.PanelControl2.TabIndex = 16
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.chViewVals)
        Me.PanelControl3.Controls.Add(Me.txtColourStockVal)
        Me.PanelControl3.Controls.Add(Me.LabelControl9)
        Me.PanelControl3.Controls.Add(Me.txtColourAvCost)
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(191, 231)
        Me.PanelControl3.TabIndex = 18
        '
        'chViewVals
        '
        Me.chViewVals.Location = New System.Drawing.Point(10, 198)
        Me.chViewVals.Name = "chViewVals"
        Me.chViewVals.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chViewVals.Properties.Appearance.Options.UseFont = True
        Me.chViewVals.Properties.Caption = "View Stock Valuations"
        Me.chViewVals.Size = New System.Drawing.Size(149, 19)
        Me.chViewVals.TabIndex = 4
        '
        'txtColourStockVal
        '
        Me.txtColourStockVal.Location = New System.Drawing.Point(10, 89)
        Me.txtColourStockVal.Name = "txtColourStockVal"
        Me.txtColourStockVal.Properties.ReadOnly = True
        Me.txtColourStockVal.Size = New System.Drawing.Size(137, 20)
        Me.txtColourStockVal.TabIndex = 10
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(10, 57)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(75, 12)
        Me.LabelControl9.TabIndex = 3
        Me.LabelControl9.Text = "Value of Stock:"
        '
        'txtColourAvCost
        '
        Me.txtColourAvCost.Location = New System.Drawing.Point(10, 20)
        Me.txtColourAvCost.Name = "txtColourAvCost"
        Me.txtColourAvCost.Properties.ReadOnly = True
        Me.txtColourAvCost.Size = New System.Drawing.Size(140, 20)
        Me.txtColourAvCost.TabIndex = 8
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(10, 3)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(45, 12)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Av. Cost:"
        '
        'pnlCFinInfo
        '
        Me.pnlCFinInfo.Controls.Add(Me.txtColoursUnalloc)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl27)
        Me.pnlCFinInfo.Controls.Add(Me.btnColourRemLoc)
        Me.pnlCFinInfo.Controls.Add(Me.btnColourBase)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl26)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl25)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl24)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl23)
        Me.pnlCFinInfo.Controls.Add(Me.txtColourLevAtLoc)
        Me.pnlCFinInfo.Controls.Add(Me.txtColourBay)
        Me.pnlCFinInfo.Controls.Add(Me.txtColourRack)
        Me.pnlCFinInfo.Controls.Add(Me.txtColourRow)
        Me.pnlCFinInfo.Controls.Add(Me.txtColourBase)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl22)
        Me.pnlCFinInfo.Controls.Add(Me.btnColourNewLoc)
        Me.pnlCFinInfo.Controls.Add(Me.btnColourPrevLoc)
        Me.pnlCFinInfo.Controls.Add(Me.btnColourNextLoc)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl21)
        Me.pnlCFinInfo.Controls.Add(Me.txtColourLocationMax)
        Me.pnlCFinInfo.Controls.Add(Me.txtColourLocation)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl20)
        Me.pnlCFinInfo.Controls.Add(Me.txtColoursAlloc)
        Me.pnlCFinInfo.Controls.Add(Me.txtColoursOnOrder)
        Me.pnlCFinInfo.Controls.Add(Me.txtColoursCurrentLevel)
        Me.pnlCFinInfo.Controls.Add(Me.txtColoursMinLevel)
        Me.pnlCFinInfo.Controls.Add(Me.txtColoursMaxLevel)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl19)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl18)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl17)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl16)
        Me.pnlCFinInfo.Controls.Add(Me.LabelControl15)
        Me.pnlCFinInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCFinInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlCFinInfo.Name = "pnlCFinInfo"
        Me.pnlCFinInfo.Size = New System.Drawing.Size(944, 172)
        Me.pnlCFinInfo.TabIndex = 0
        '
        'txtColoursUnalloc
        '
        Me.txtColoursUnalloc.Location = New System.Drawing.Point(523, 10)
        Me.txtColoursUnalloc.Name = "txtColoursUnalloc"
        Me.txtColoursUnalloc.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtColoursUnalloc.Size = New System.Drawing.Size(30, 20)
        Me.txtColoursUnalloc.TabIndex = 8
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(447, 13)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl27.TabIndex = 29
        Me.LabelControl27.Text = "Unallocated:"
        '
        'btnColourRemLoc
        '
        Me.btnColourRemLoc.Location = New System.Drawing.Point(357, 123)
        Me.btnColourRemLoc.Name = "btnColourRemLoc"
        Me.btnColourRemLoc.Size = New System.Drawing.Size(110, 23)
        Me.btnColourRemLoc.TabIndex = 14
        Me.btnColourRemLoc.Text = "Remove Location"
        '
        'btnColourBase
        '
        Me.btnColourBase.Location = New System.Drawing.Point(357, 71)
        Me.btnColourBase.Name = "btnColourBase"
        Me.btnColourBase.Size = New System.Drawing.Size(27, 23)
        Me.btnColourBase.TabIndex = 13
        Me.btnColourBase.Text = "..."
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Location = New System.Drawing.Point(161, 129)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl26.TabIndex = 26
        Me.LabelControl26.Text = "Level at Location:"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(161, 103)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl25.TabIndex = 25
        Me.LabelControl25.Text = "Bay:"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(7, 129)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl24.TabIndex = 24
        Me.LabelControl24.Text = "Rack:"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(7, 103)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl23.TabIndex = 23
        Me.LabelControl23.Text = "Row:"
        '
        'txtColourLevAtLoc
        '
        Me.txtColourLevAtLoc.Location = New System.Drawing.Point(281, 126)
        Me.txtColourLevAtLoc.Name = "txtColourLevAtLoc"
        Me.txtColourLevAtLoc.Size = New System.Drawing.Size(59, 20)
        Me.txtColourLevAtLoc.TabIndex = 22
        '
        'txtColourBay
        '
        Me.txtColourBay.Location = New System.Drawing.Point(281, 100)
        Me.txtColourBay.Name = "txtColourBay"
        Me.txtColourBay.Properties.ReadOnly = True
        Me.txtColourBay.Size = New System.Drawing.Size(59, 20)
        Me.txtColourBay.TabIndex = 21
        '
        'txtColourRack
        '
        Me.txtColourRack.Location = New System.Drawing.Point(79, 126)
        Me.txtColourRack.Name = "txtColourRack"
        Me.txtColourRack.Properties.ReadOnly = True
        Me.txtColourRack.Size = New System.Drawing.Size(59, 20)
        Me.txtColourRack.TabIndex = 20
        '
        'txtColourRow
        '
        Me.txtColourRow.Location = New System.Drawing.Point(79, 100)
        Me.txtColourRow.Name = "txtColourRow"
        Me.txtColourRow.Properties.ReadOnly = True
        Me.txtColourRow.Size = New System.Drawing.Size(59, 20)
        Me.txtColourRow.TabIndex = 19
        '
        'txtColourBase
        '
        Me.txtColourBase.Location = New System.Drawing.Point(79, 74)
        Me.txtColourBase.Name = "txtColourBase"
        Me.txtColourBase.Properties.ReadOnly = True
        Me.txtColourBase.Size = New System.Drawing.Size(261, 20)
        Me.txtColourBase.TabIndex = 0
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(5, 77)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl22.TabIndex = 17
        Me.LabelControl22.Text = "Base:"
        '
        'btnColourNewLoc
        '
        Me.btnColourNewLoc.Location = New System.Drawing.Point(357, 40)
        Me.btnColourNewLoc.Name = "btnColourNewLoc"
        Me.btnColourNewLoc.Size = New System.Drawing.Size(75, 23)
        Me.btnColourNewLoc.TabIndex = 12
        Me.btnColourNewLoc.Text = "Add New"
        '
        'btnColourPrevLoc
        '
        Me.btnColourPrevLoc.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!)
        Me.btnColourPrevLoc.Appearance.Options.UseFont = True
        Me.btnColourPrevLoc.Location = New System.Drawing.Point(172, 40)
        Me.btnColourPrevLoc.Name = "btnColourPrevLoc"
        Me.btnColourPrevLoc.Size = New System.Drawing.Size(19, 23)
        Me.btnColourPrevLoc.TabIndex = 10
        Me.btnColourPrevLoc.Text = "ß"
        '
        'btnColourNextLoc
        '
        Me.btnColourNextLoc.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnColourNextLoc.Appearance.Options.UseFont = True
        Me.btnColourNextLoc.Location = New System.Drawing.Point(197, 40)
        Me.btnColourNextLoc.Name = "btnColourNextLoc"
        Me.btnColourNextLoc.Size = New System.Drawing.Size(19, 23)
        Me.btnColourNextLoc.TabIndex = 11
        Me.btnColourNextLoc.Text = "à"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(115, 46)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl21.TabIndex = 1
        Me.LabelControl21.Text = "Of"
        '
        'txtColourLocationMax
        '
        Me.txtColourLocationMax.Location = New System.Drawing.Point(133, 43)
        Me.txtColourLocationMax.Name = "txtColourLocationMax"
        Me.txtColourLocationMax.Properties.ReadOnly = True
        Me.txtColourLocationMax.Size = New System.Drawing.Size(30, 20)
        Me.txtColourLocationMax.TabIndex = 12
        '
        'txtColourLocation
        '
        Me.txtColourLocation.Location = New System.Drawing.Point(79, 43)
        Me.txtColourLocation.Name = "txtColourLocation"
        Me.txtColourLocation.Properties.ReadOnly = True
        Me.txtColourLocation.Size = New System.Drawing.Size(30, 20)
        Me.txtColourLocation.TabIndex = 11
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(5, 46)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl20.TabIndex = 10
        Me.LabelControl20.Text = "Location:"
        '
        'txtColoursAlloc
        '
        Me.txtColoursAlloc.Location = New System.Drawing.Point(411, 10)
        Me.txtColoursAlloc.Name = "txtColoursAlloc"
        Me.txtColoursAlloc.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtColoursAlloc.Size = New System.Drawing.Size(30, 20)
        Me.txtColoursAlloc.TabIndex = 7
        '
        'txtColoursOnOrder
        '
        Me.txtColoursOnOrder.Location = New System.Drawing.Point(623, 10)
        Me.txtColoursOnOrder.Name = "txtColoursOnOrder"
        Me.txtColoursOnOrder.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtColoursOnOrder.Size = New System.Drawing.Size(30, 20)
        Me.txtColoursOnOrder.TabIndex = 9
        '
        'txtColoursCurrentLevel
        '
        Me.txtColoursCurrentLevel.Location = New System.Drawing.Point(303, 10)
        Me.txtColoursCurrentLevel.Name = "txtColoursCurrentLevel"
        Me.txtColoursCurrentLevel.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtColoursCurrentLevel.Size = New System.Drawing.Size(30, 20)
        Me.txtColoursCurrentLevel.TabIndex = 2
        '
        'txtColoursMinLevel
        '
        Me.txtColoursMinLevel.Location = New System.Drawing.Point(205, 10)
        Me.txtColoursMinLevel.Name = "txtColoursMinLevel"
        Me.txtColoursMinLevel.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtColoursMinLevel.Size = New System.Drawing.Size(30, 20)
        Me.txtColoursMinLevel.TabIndex = 6
        '
        'txtColoursMaxLevel
        '
        Me.txtColoursMaxLevel.Location = New System.Drawing.Point(79, 10)
        Me.txtColoursMaxLevel.Name = "txtColoursMaxLevel"
        Me.txtColoursMaxLevel.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtColoursMaxLevel.Size = New System.Drawing.Size(30, 20)
        Me.txtColoursMaxLevel.TabIndex = 5
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(5, 13)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl19.TabIndex = 4
        Me.LabelControl19.Text = "Max Level:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(564, 13)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl18.TabIndex = 3
        Me.LabelControl18.Text = "On Order:"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(349, 13)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl17.TabIndex = 2
        Me.LabelControl17.Text = "Allocated:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(250, 13)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl16.TabIndex = 1
        Me.LabelControl16.Text = "Current:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(133, 13)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl15.TabIndex = 0
        Me.LabelControl15.Text = "Min Level:"
        '
        'pnlStockVals
        '
        Me.pnlStockVals.Controls.Add(Me.grdVals)
        Me.pnlStockVals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStockVals.Location = New System.Drawing.Point(0, 0)
        Me.pnlStockVals.Name = "pnlStockVals"
        Me.pnlStockVals.Size = New System.Drawing.Size(944, 241)
        Me.pnlStockVals.TabIndex = 0
        '
        'grdVals
        '
        Me.grdVals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdVals.Location = New System.Drawing.Point(2, 2)
        Me.grdVals.MainView = Me.grdViewVals
        Me.grdVals.Name = "grdVals"
        Me.grdVals.Size = New System.Drawing.Size(940, 237)
        Me.grdVals.TabIndex = 0
        Me.grdVals.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewVals})
        '
        'grdViewVals
        '
        Me.grdViewVals.GridControl = Me.grdVals
        Me.grdViewVals.Name = "grdViewVals"
        Me.grdViewVals.OptionsBehavior.Editable = False
        Me.grdViewVals.OptionsView.ShowGroupPanel = False
        '
        'BarManager1
        '
        Me.BarManager1.AllowShowToolbarsPopup = False
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.BarDockControl1)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.chCheckAll})
        Me.BarManager1.MaxItemId = 2
        '
        'chCheckAll
        '
        Me.chCheckAll.Caption = "Un/Select All"
        Me.chCheckAll.Id = 1
        Me.chCheckAll.Name = "chCheckAll"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.chCheckAll)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'frmStockColours
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(953, 687)
        Me.ControlBox = False
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmStockColours"
        CType(Me.tcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcMain.ResumeLayout(False)
        Me.tbColours.ResumeLayout(False)
        CType(Me.spCColoursMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCColoursMain.ResumeLayout(False)
        CType(Me.spCColours1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCColours1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.grdColours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewColours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColoursInfo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.pnlBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBarCode.ResumeLayout(False)
        CType(Me.txtColoursCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.chViewVals.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourStockVal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourAvCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCFinInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCFinInfo.ResumeLayout(False)
        Me.pnlCFinInfo.PerformLayout()
        CType(Me.txtColoursUnalloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourLevAtLoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourBay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourRack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourBase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourLocationMax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColourLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColoursAlloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColoursOnOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColoursCurrentLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColoursMinLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColoursMaxLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlStockVals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStockVals.ResumeLayout(False)
        CType(Me.grdVals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewVals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
