Partial Class frmMachines
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Me.btProcessing = New DevExpress.XtraEditors.SimpleButton
        Me.btProcessed = New DevExpress.XtraEditors.SimpleButton
        Me.btUndoProcessing = New DevExpress.XtraEditors.SimpleButton
        Me.btUndoProcessed = New DevExpress.XtraEditors.SimpleButton
        Me.btBack = New DevExpress.XtraEditors.SimpleButton
        Me.btForward = New DevExpress.XtraEditors.SimpleButton
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton
        Me.lvDone = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.lbDate = New DevExpress.XtraEditors.LabelControl
        Me.lCutToday = New DevExpress.XtraEditors.LabelControl
        Me.lRemain = New DevExpress.XtraEditors.LabelControl
        Me.Barcode1 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.lFont2 = New System.Windows.Forms.Label
        Me.lFont = New System.Windows.Forms.Label
        Me.btnMachine = New DevExpress.XtraEditors.SimpleButton
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.HiddenGroupDefault = New DevExpress.XtraEditors.ListBoxControl
        Me.HiddenGroupIDlist = New DevExpress.XtraEditors.ListBoxControl
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.bDisablePrint = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.rgOrder = New DevExpress.XtraEditors.RadioGroup
        Me.GroupCombo = New DevExpress.XtraEditors.ComboBoxEdit
        Me.machineDropDown = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ProcessTimer = New System.Windows.Forms.Label
        Me.hiddenGroupList = New DevExpress.XtraEditors.ListBoxControl
        Me.Barcode2 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.StatusLbl = New System.Windows.Forms.Label
        Me.hiddenMachineList = New DevExpress.XtraEditors.ListBoxControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.rTime = New System.Windows.Forms.Timer(Me.components)
        Me.DummyTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.bDisablePrint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.rgOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupCombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.machineDropDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenGroupList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenMachineList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btProcessing
        '
        Me.btProcessing.Location = New System.Drawing.Point(0, 0)
        Me.btProcessing.Name = "btProcessing"
        Me.btProcessing.Size = New System.Drawing.Size(276, 26)
        Me.btProcessing.TabIndex = 0
        Me.btProcessing.Text = "Set Selected as Processing"
        '
        'btProcessed
        '
        Me.btProcessed.Location = New System.Drawing.Point(0, 32)
        Me.btProcessed.Name = "btProcessed"
        Me.btProcessed.Size = New System.Drawing.Size(276, 26)
        Me.btProcessed.TabIndex = 1
        Me.btProcessed.Text = "Set Selected as Completed"
        '
        'btUndoProcessing
        '
        Me.btUndoProcessing.Location = New System.Drawing.Point(0, 64)
        Me.btUndoProcessing.Name = "btUndoProcessing"
        Me.btUndoProcessing.Size = New System.Drawing.Size(276, 26)
        Me.btUndoProcessing.TabIndex = 2
        Me.btUndoProcessing.Text = "Undo Selected Processing"
        '
        'btUndoProcessed
        '
        Me.btUndoProcessed.Location = New System.Drawing.Point(0, 96)
        Me.btUndoProcessed.Name = "btUndoProcessed"
        Me.btUndoProcessed.Size = New System.Drawing.Size(276, 26)
        Me.btUndoProcessed.TabIndex = 3
        Me.btUndoProcessed.Text = "Undo Selected Completed"
        '
        'btBack
        '
        Me.btBack.Location = New System.Drawing.Point(0, 0)
        Me.btBack.Name = "btBack"
        Me.btBack.Size = New System.Drawing.Size(74, 26)
        Me.btBack.TabIndex = 4
        Me.btBack.Text = "<"
        '
        'btForward
        '
        Me.btForward.Location = New System.Drawing.Point(204, 0)
        Me.btForward.Name = "btForward"
        Me.btForward.Size = New System.Drawing.Size(72, 26)
        Me.btForward.TabIndex = 5
        Me.btForward.Text = ">"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(175, 503)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 36)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Send Selected to optimizer"
        Me.Button3.Visible = False
        '
        'lvDone
        '
        Me.lvDone.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lvDone.CheckBoxes = True
        Me.lvDone.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lvDone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDone.ForeColor = System.Drawing.Color.White
        Me.lvDone.FullRowSelect = True
        Me.lvDone.GridLines = True
        Me.lvDone.Location = New System.Drawing.Point(0, 27)
        Me.lvDone.Name = "lvDone"
        Me.lvDone.Size = New System.Drawing.Size(276, 475)
        Me.lvDone.TabIndex = 8
        Me.lvDone.UseCompatibleStateImageBehavior = False
        Me.lvDone.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Colour"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Code"
        Me.ColumnHeader2.Width = 40
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Material"
        Me.ColumnHeader3.Width = 75
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "QTY"
        Me.ColumnHeader4.Width = 35
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "X"
        Me.ColumnHeader5.Width = 25
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Y"
        Me.ColumnHeader6.Width = 25
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Z"
        Me.ColumnHeader7.Width = 25
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Batch"
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Seq."
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Range"
        '
        'lbDate
        '
        Me.lbDate.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDate.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.lbDate.Appearance.Options.UseFont = True
        Me.lbDate.Appearance.Options.UseForeColor = True
        Me.lbDate.Appearance.Options.UseTextOptions = True
        Me.lbDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbDate.Location = New System.Drawing.Point(79, 5)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Size = New System.Drawing.Size(124, 19)
        Me.lbDate.TabIndex = 9
        Me.lbDate.Text = "Today"
        '
        'lCutToday
        '
        Me.lCutToday.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCutToday.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.lCutToday.Appearance.Options.UseFont = True
        Me.lCutToday.Appearance.Options.UseForeColor = True
        Me.lCutToday.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lCutToday.Location = New System.Drawing.Point(0, 518)
        Me.lCutToday.Name = "lCutToday"
        Me.lCutToday.Size = New System.Drawing.Size(100, 16)
        Me.lCutToday.TabIndex = 10
        Me.lCutToday.Text = "Completed Today"
        '
        'lRemain
        '
        Me.lRemain.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRemain.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.lRemain.Appearance.Options.UseFont = True
        Me.lRemain.Appearance.Options.UseForeColor = True
        Me.lRemain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lRemain.Location = New System.Drawing.Point(0, 502)
        Me.lRemain.Name = "lRemain"
        Me.lRemain.Size = New System.Drawing.Size(98, 16)
        Me.lRemain.TabIndex = 11
        Me.lRemain.Text = "Remaining on list"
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
        Me.Barcode1.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.Auto
        Me.Barcode1.DataToEncode = "1234567890"
        Me.Barcode1.DoPaint = True
        Me.Barcode1.FitControlToBarcode = True
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.100"
        Me.Barcode1.Location = New System.Drawing.Point(1017, 21)
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowToWideRatio = "1.1"
        Me.Barcode1.PostnetHeightShort = "0.1270"
        Me.Barcode1.PostnetHeightTall = "0.3226"
        Me.Barcode1.PostnetSpacing = "0.066"
        Me.Barcode1.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.Custom
        Me.Barcode1.ResolutionCustomDPI = "200.00"
        Me.Barcode1.ResolutionPrinterToUse = ""
        Me.Barcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode1.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.Rotate0
        Me.Barcode1.ShowText = False
        Me.Barcode1.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.Bottom
        Me.Barcode1.Size = New System.Drawing.Size(97, 51)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code128
        Me.Barcode1.TabIndex = 449
        Me.Barcode1.TextFontColor = System.Drawing.Color.Black
        Me.Barcode1.TextMarginCM = "0.100"
        Me.Barcode1.TopMarginCM = "0.200"
        Me.Barcode1.UPCESystem = "1"
        Me.Barcode1.Visible = False
        Me.Barcode1.XDimensionCM = "0.0010"
        Me.Barcode1.XDimensionMILS = "0.4000"
        '
        'lFont2
        '
        Me.lFont2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont2.Location = New System.Drawing.Point(1049, 40)
        Me.lFont2.Name = "lFont2"
        Me.lFont2.Size = New System.Drawing.Size(100, 23)
        Me.lFont2.TabIndex = 451
        Me.lFont2.Visible = False
        '
        'lFont
        '
        Me.lFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont.Location = New System.Drawing.Point(998, 38)
        Me.lFont.Name = "lFont"
        Me.lFont.Size = New System.Drawing.Size(100, 23)
        Me.lFont.TabIndex = 450
        Me.lFont.Visible = False
        '
        'btnMachine
        '
        Me.btnMachine.Location = New System.Drawing.Point(889, 0)
        Me.btnMachine.Name = "btnMachine"
        Me.btnMachine.Size = New System.Drawing.Size(110, 28)
        Me.btnMachine.TabIndex = 453
        Me.btnMachine.Text = "Default view "
        Me.btnMachine.Visible = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.HiddenGroupDefault)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.HiddenGroupIDlist)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl3)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1189, 773)
        Me.SplitContainerControl1.SplitterPosition = 907
        Me.SplitContainerControl1.TabIndex = 454
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'HiddenGroupDefault
        '
        Me.HiddenGroupDefault.Location = New System.Drawing.Point(298, 323)
        Me.HiddenGroupDefault.Name = "HiddenGroupDefault"
        Me.HiddenGroupDefault.Size = New System.Drawing.Size(116, 19)
        Me.HiddenGroupDefault.TabIndex = 479
        Me.HiddenGroupDefault.Visible = False
        '
        'HiddenGroupIDlist
        '
        Me.HiddenGroupIDlist.Location = New System.Drawing.Point(298, 299)
        Me.HiddenGroupIDlist.Name = "HiddenGroupIDlist"
        Me.HiddenGroupIDlist.Size = New System.Drawing.Size(116, 18)
        Me.HiddenGroupIDlist.TabIndex = 478
        Me.HiddenGroupIDlist.Visible = False
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(907, 773)
        Me.GridControl2.TabIndex = 9
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.Row.Options.UseFont = True
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.OptionsView.ShowIndicator = False
        '
        'GridControl1
        '
        Me.GridControl1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        GridLevelNode1.RelationName = "Level1"
        Me.GridControl1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.GridControl1.Location = New System.Drawing.Point(0, 446)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(261, 317)
        Me.GridControl1.TabIndex = 8
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupFormat = ""
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.GroupDrawMode = DevExpress.XtraGrid.Views.Grid.GroupDrawMode.Office
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.Button3)
        Me.PanelControl1.Controls.Add(Me.lvDone)
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Controls.Add(Me.lRemain)
        Me.PanelControl1.Controls.Add(Me.lCutToday)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 145)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(276, 534)
        Me.PanelControl1.TabIndex = 26
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.btForward)
        Me.PanelControl2.Controls.Add(Me.btBack)
        Me.PanelControl2.Controls.Add(Me.lbDate)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(276, 27)
        Me.PanelControl2.TabIndex = 13
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.btProcessing)
        Me.PanelControl3.Controls.Add(Me.btProcessed)
        Me.PanelControl3.Controls.Add(Me.btUndoProcessing)
        Me.PanelControl3.Controls.Add(Me.bDisablePrint)
        Me.PanelControl3.Controls.Add(Me.btUndoProcessed)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(276, 145)
        Me.PanelControl3.TabIndex = 27
        '
        'bDisablePrint
        '
        Me.bDisablePrint.Location = New System.Drawing.Point(0, 124)
        Me.bDisablePrint.Name = "bDisablePrint"
        Me.bDisablePrint.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bDisablePrint.Properties.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.bDisablePrint.Properties.Appearance.Options.UseFont = True
        Me.bDisablePrint.Properties.Appearance.Options.UseForeColor = True
        Me.bDisablePrint.Properties.Caption = "Disable Label Printing"
        Me.bDisablePrint.Size = New System.Drawing.Size(251, 21)
        Me.bDisablePrint.TabIndex = 12
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Label1)
        Me.GroupControl3.Controls.Add(Me.Label5)
        Me.GroupControl3.Controls.Add(Me.Label2)
        Me.GroupControl3.Controls.Add(Me.Label4)
        Me.GroupControl3.Controls.Add(Me.Label3)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupControl3.Location = New System.Drawing.Point(0, 679)
        Me.GroupControl3.MinimumSize = New System.Drawing.Size(177, 94)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(276, 94)
        Me.GroupControl3.TabIndex = 25
        Me.GroupControl3.Text = "Colour Key"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkRed
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(276, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Parts Awaiting Processing"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(0, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(276, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Missing Parts Being Processed"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkKhaki
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(276, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Parts Being Processed"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(276, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Missing Parts Awaiting Processing "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkGreen
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(276, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Processed Parts"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.rgOrder)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GroupCombo)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.machineDropDown)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.ProcessTimer)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.hiddenGroupList)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.Barcode2)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.StatusLbl)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.hiddenMachineList)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.TextEdit2)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.TextEdit1)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.btnMachine)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.Barcode1)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lFont2)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.lFont)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(1189, 814)
        Me.SplitContainerControl2.SplitterPosition = 35
        Me.SplitContainerControl2.TabIndex = 455
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'rgOrder
        '
        Me.rgOrder.Location = New System.Drawing.Point(587, 1)
        Me.rgOrder.Name = "rgOrder"
        Me.rgOrder.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Order by X"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Order by Y")})
        Me.rgOrder.Size = New System.Drawing.Size(204, 23)
        Me.rgOrder.TabIndex = 466
        '
        'GroupCombo
        '
        Me.GroupCombo.Location = New System.Drawing.Point(298, 4)
        Me.GroupCombo.Name = "GroupCombo"
        Me.GroupCombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GroupCombo.Size = New System.Drawing.Size(130, 20)
        Me.GroupCombo.TabIndex = 463
        '
        'machineDropDown
        '
        Me.machineDropDown.Location = New System.Drawing.Point(433, 4)
        Me.machineDropDown.Name = "machineDropDown"
        Me.machineDropDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.machineDropDown.Size = New System.Drawing.Size(130, 20)
        Me.machineDropDown.TabIndex = 458
        '
        'ProcessTimer
        '
        Me.ProcessTimer.AutoSize = True
        Me.ProcessTimer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ProcessTimer.ForeColor = System.Drawing.Color.DarkBlue
        Me.ProcessTimer.Location = New System.Drawing.Point(993, 5)
        Me.ProcessTimer.Name = "ProcessTimer"
        Me.ProcessTimer.Size = New System.Drawing.Size(95, 17)
        Me.ProcessTimer.TabIndex = 465
        Me.ProcessTimer.Text = "Process timer:"
        Me.ProcessTimer.Visible = False
        '
        'hiddenGroupList
        '
        Me.hiddenGroupList.Location = New System.Drawing.Point(433, 89)
        Me.hiddenGroupList.Name = "hiddenGroupList"
        Me.hiddenGroupList.Size = New System.Drawing.Size(55, 87)
        Me.hiddenGroupList.TabIndex = 462
        '
        'Barcode2
        '
        Me.Barcode2.ApplyTilde = True
        Me.Barcode2.BackColor = System.Drawing.Color.White
        Me.Barcode2.BarHeightCM = "1.000"
        Me.Barcode2.CaptionAbove = ""
        Me.Barcode2.CaptionBelow = ""
        Me.Barcode2.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode2.CaptionBottomSpace = "0.10"
        Me.Barcode2.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode2.CaptionTopSpace = "0.10"
        Me.Barcode2.CheckCharacter = True
        Me.Barcode2.CheckCharacterInText = False
        Me.Barcode2.CODABARStartChar = "A"
        Me.Barcode2.CODABARStopChar = "B"
        Me.Barcode2.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.Auto
        Me.Barcode2.DataToEncode = "1234567890"
        Me.Barcode2.DoPaint = True
        Me.Barcode2.FitControlToBarcode = True
        Me.Barcode2.ForeColor = System.Drawing.Color.Black
        Me.Barcode2.LeftMarginCM = "0.100"
        Me.Barcode2.Location = New System.Drawing.Point(1017, 78)
        Me.Barcode2.Name = "Barcode2"
        Me.Barcode2.NarrowToWideRatio = "1.1"
        Me.Barcode2.PostnetHeightShort = "0.1270"
        Me.Barcode2.PostnetHeightTall = "0.3226"
        Me.Barcode2.PostnetSpacing = "0.066"
        Me.Barcode2.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.Custom
        Me.Barcode2.ResolutionCustomDPI = "200.00"
        Me.Barcode2.ResolutionPrinterToUse = ""
        Me.Barcode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode2.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.Rotate0
        Me.Barcode2.ShowText = False
        Me.Barcode2.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.Bottom
        Me.Barcode2.Size = New System.Drawing.Size(97, 51)
        Me.Barcode2.SuppSeparationCM = "0.350"
        Me.Barcode2.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code128
        Me.Barcode2.TabIndex = 461
        Me.Barcode2.TextFontColor = System.Drawing.Color.Black
        Me.Barcode2.TextMarginCM = "0.100"
        Me.Barcode2.TopMarginCM = "0.200"
        Me.Barcode2.UPCESystem = "1"
        Me.Barcode2.Visible = False
        Me.Barcode2.XDimensionCM = "0.0010"
        Me.Barcode2.XDimensionMILS = "0.4000"
        '
        'StatusLbl
        '
        Me.StatusLbl.AutoSize = True
        Me.StatusLbl.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.StatusLbl.ForeColor = System.Drawing.Color.DarkBlue
        Me.StatusLbl.Location = New System.Drawing.Point(9, 5)
        Me.StatusLbl.Name = "StatusLbl"
        Me.StatusLbl.Size = New System.Drawing.Size(47, 17)
        Me.StatusLbl.TabIndex = 460
        Me.StatusLbl.Text = "Label1"
        '
        'hiddenMachineList
        '
        Me.hiddenMachineList.Location = New System.Drawing.Point(362, 89)
        Me.hiddenMachineList.Name = "hiddenMachineList"
        Me.hiddenMachineList.Size = New System.Drawing.Size(55, 87)
        Me.hiddenMachineList.TabIndex = 459
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(202, 47)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit2.TabIndex = 456
        Me.TextEdit2.Visible = False
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(96, 47)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit1.TabIndex = 454
        Me.TextEdit1.Visible = False
        '
        'rTime
        '
        Me.rTime.Interval = 300000
        '
        'DummyTimer
        '
        Me.DummyTimer.Interval = 1
        '
        'frmMachines
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1189, 814)
        Me.Controls.Add(Me.SplitContainerControl2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmMachines"
        Me.Text = "frmMachines"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.bDisablePrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.rgOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupCombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.machineDropDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenGroupList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenMachineList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
