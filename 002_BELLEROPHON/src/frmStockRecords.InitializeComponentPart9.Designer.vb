Partial Class frmStockRecords
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        Me.btClearRangeSel.BackColor = System.Drawing.Color.Transparent
        Me.btClearRangeSel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btClearRangeSel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClearRangeSel.Image = CType(resources.GetObject("btClearRangeSel.Image"), System.Drawing.Image)
        Me.btClearRangeSel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btClearRangeSel.Location = New System.Drawing.Point(259, 151)
        Me.btClearRangeSel.Name = "btClearRangeSel"
        Me.btClearRangeSel.Size = New System.Drawing.Size(88, 24)
        Me.btClearRangeSel.TabIndex = 42
        Me.btClearRangeSel.Text = "Clear List"
        Me.btClearRangeSel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btClearRangeSel.UseVisualStyleBackColor = False
        '
        'btSelectRanges
        '
        Me.btSelectRanges.BackColor = System.Drawing.Color.Transparent
        Me.btSelectRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSelectRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSelectRanges.Image = CType(resources.GetObject("btSelectRanges.Image"), System.Drawing.Image)
        Me.btSelectRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSelectRanges.Location = New System.Drawing.Point(6, 58)
        Me.btSelectRanges.Name = "btSelectRanges"
        Me.btSelectRanges.Size = New System.Drawing.Size(144, 24)
        Me.btSelectRanges.TabIndex = 45
        Me.btSelectRanges.Text = "Select Ranges"
        Me.btSelectRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSelectRanges.UseVisualStyleBackColor = False
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.White
        Me.TabPage7.Controls.Add(Me.tcRangesOpts)
        Me.TabPage7.Controls.Add(Me.pbcRanges)
        Me.TabPage7.Controls.Add(Me.btnRemoveRanges)
        Me.TabPage7.Controls.Add(Me.btnCopyRanges)
        Me.TabPage7.Controls.Add(Me.gcRanges)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(356, 264)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Range Copy Tools"
        '
        'tcRangesOpts
        '
        Me.tcRangesOpts.Controls.Add(Me.tpRangeByFilter)
        Me.tcRangesOpts.Controls.Add(Me.tpRangeByFile)
        Me.tcRangesOpts.Location = New System.Drawing.Point(3, 98)
        Me.tcRangesOpts.Name = "tcRangesOpts"
        Me.tcRangesOpts.SelectedIndex = 0
        Me.tcRangesOpts.Size = New System.Drawing.Size(350, 138)
        Me.tcRangesOpts.TabIndex = 101
        '
        'tpRangeByFilter
        '
        Me.tpRangeByFilter.Controls.Add(Me.clboxSubTypes)
        Me.tpRangeByFilter.Controls.Add(Me.btnRangeCopyTest)
        Me.tpRangeByFilter.Controls.Add(Me.rgRangeCopyOpt)
        Me.tpRangeByFilter.Controls.Add(Me.LabelControl2)
        Me.tpRangeByFilter.Controls.Add(Me.rgRangeCopyOpt1)
        Me.tpRangeByFilter.Controls.Add(Me.pRangeMatTypes)
        Me.tpRangeByFilter.Controls.Add(Me.TextEdit1)
        Me.tpRangeByFilter.Controls.Add(Me.pRangeProdTypes)
        Me.tpRangeByFilter.Location = New System.Drawing.Point(4, 23)
        Me.tpRangeByFilter.Name = "tpRangeByFilter"
        Me.tpRangeByFilter.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRangeByFilter.Size = New System.Drawing.Size(342, 111)
        Me.tpRangeByFilter.TabIndex = 0
        Me.tpRangeByFilter.Text = "By Filter Options"
        Me.tpRangeByFilter.UseVisualStyleBackColor = True
        '
        'clboxSubTypes
        '
        Me.clboxSubTypes.CheckOnClick = True
        Me.clboxSubTypes.Location = New System.Drawing.Point(0, 24)
        Me.clboxSubTypes.Name = "clboxSubTypes"
        Me.clboxSubTypes.Size = New System.Drawing.Size(185, 45)
        Me.clboxSubTypes.TabIndex = 101
        '
        'btnRangeCopyTest
        '
        Me.btnRangeCopyTest.BackColor = System.Drawing.Color.White
        Me.btnRangeCopyTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRangeCopyTest.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRangeCopyTest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRangeCopyTest.Location = New System.Drawing.Point(184, 89)
        Me.btnRangeCopyTest.Name = "btnRangeCopyTest"
        Me.btnRangeCopyTest.Size = New System.Drawing.Size(158, 22)
        Me.btnRangeCopyTest.TabIndex = 97
        Me.btnRangeCopyTest.Text = "Test Filter"
        Me.btnRangeCopyTest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRangeCopyTest.UseVisualStyleBackColor = False
        '
        'rgRangeCopyOpt
        '
        Me.rgRangeCopyOpt.Location = New System.Drawing.Point(0, 0)
        Me.rgRangeCopyOpt.Name = "rgRangeCopyOpt"
        Me.rgRangeCopyOpt.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Product Types"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Material Types")})
        Me.rgRangeCopyOpt.Size = New System.Drawing.Size(185, 25)
        Me.rgRangeCopyOpt.TabIndex = 93
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(188, 71)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl2.TabIndex = 99
        Me.LabelControl2.Text = "Product Codes Like"
        '
        'rgRangeCopyOpt1
        '
        Me.rgRangeCopyOpt1.Location = New System.Drawing.Point(0, 67)
        Me.rgRangeCopyOpt1.Name = "rgRangeCopyOpt1"
        Me.rgRangeCopyOpt1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "MadeIn"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "BoughtIn"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Both")})
        Me.rgRangeCopyOpt1.Size = New System.Drawing.Size(185, 44)
        Me.rgRangeCopyOpt1.TabIndex = 100
        '
        'pRangeMatTypes
        '
        Me.pRangeMatTypes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pRangeMatTypes.Controls.Add(Me.clboxMatTypes)
        Me.pRangeMatTypes.Location = New System.Drawing.Point(184, 0)
        Me.pRangeMatTypes.Name = "pRangeMatTypes"
        Me.pRangeMatTypes.Size = New System.Drawing.Size(158, 69)
        Me.pRangeMatTypes.TabIndex = 96
        Me.pRangeMatTypes.Visible = False
        '
        'clboxMatTypes
        '
        Me.clboxMatTypes.CheckOnClick = True
        Me.clboxMatTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clboxMatTypes.Location = New System.Drawing.Point(0, 0)
        Me.clboxMatTypes.Name = "clboxMatTypes"
        Me.clboxMatTypes.Size = New System.Drawing.Size(158, 69)
        Me.clboxMatTypes.TabIndex = 1
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(280, 68)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(62, 20)
        Me.TextEdit1.TabIndex = 98
        '
        'pRangeProdTypes
        '
        Me.pRangeProdTypes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pRangeProdTypes.Controls.Add(Me.clboxProdTypes)
        Me.pRangeProdTypes.Location = New System.Drawing.Point(184, 0)
        Me.pRangeProdTypes.Name = "pRangeProdTypes"
        Me.pRangeProdTypes.Size = New System.Drawing.Size(158, 69)
        Me.pRangeProdTypes.TabIndex = 95
        '
        'clboxProdTypes
        '
        Me.clboxProdTypes.CheckOnClick = True
        Me.clboxProdTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clboxProdTypes.Location = New System.Drawing.Point(0, 0)
        Me.clboxProdTypes.Name = "clboxProdTypes"
        Me.clboxProdTypes.Size = New System.Drawing.Size(158, 69)
        Me.clboxProdTypes.TabIndex = 0
        '
        'tpRangeByFile
        '
        Me.tpRangeByFile.Controls.Add(Me.btnCopyRes)
        Me.tpRangeByFile.Controls.Add(Me.gcRangeFile)
        Me.tpRangeByFile.Controls.Add(Me.btnOpenFile)
        Me.tpRangeByFile.Location = New System.Drawing.Point(4, 22)
        Me.tpRangeByFile.Name = "tpRangeByFile"
        Me.tpRangeByFile.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRangeByFile.Size = New System.Drawing.Size(342, 112)
        Me.tpRangeByFile.TabIndex = 1
        Me.tpRangeByFile.Text = "By File"
        Me.tpRangeByFile.UseVisualStyleBackColor = True
        '
        'btnCopyRes
        '
        Me.btnCopyRes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyRes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyRes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCopyRes.ImageList = Me.ImageList1
        Me.btnCopyRes.Location = New System.Drawing.Point(241, 54)
        Me.btnCopyRes.Name = "btnCopyRes"
        Me.btnCopyRes.Size = New System.Drawing.Size(101, 23)
        Me.btnCopyRes.TabIndex = 93
        Me.btnCopyRes.Text = "Copy Results"
        Me.btnCopyRes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyRes.UseMnemonic = False
        '
        'gcRangeFile
        '
        Me.gcRangeFile.Dock = System.Windows.Forms.DockStyle.Left
        Me.gcRangeFile.Location = New System.Drawing.Point(3, 3)
        Me.gcRangeFile.MainView = Me.gvRangeFile
        Me.gcRangeFile.Name = "gcRangeFile"
        Me.gcRangeFile.Size = New System.Drawing.Size(236, 106)
        Me.gcRangeFile.TabIndex = 92
        Me.gcRangeFile.TabStop = False
        Me.gcRangeFile.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRangeFile})
        '
        'gvRangeFile
        '
        Me.gvRangeFile.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvRangeFile.GridControl = Me.gcRangeFile
        Me.gvRangeFile.Name = "gvRangeFile"
        Me.gvRangeFile.OptionsBehavior.Editable = False
        Me.gvRangeFile.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvRangeFile.OptionsView.ColumnAutoWidth = False
        Me.gvRangeFile.OptionsView.ShowGroupPanel = False
        Me.gvRangeFile.OptionsView.ShowIndicator = False
        '
        'btnOpenFile
        '
        Me.btnOpenFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenFile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenFile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpenFile.ImageList = Me.ImageList1
        Me.btnOpenFile.Location = New System.Drawing.Point(241, 24)
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Size = New System.Drawing.Size(101, 24)
        Me.btnOpenFile.TabIndex = 91
        Me.btnOpenFile.Text = "Choose File..."
        Me.btnOpenFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenFile.UseMnemonic = False
        '
        'pbcRanges
        '
        Me.pbcRanges.Location = New System.Drawing.Point(195, 242)
        Me.pbcRanges.Name = "pbcRanges"
        Me.pbcRanges.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.pbcRanges.Properties.ReadOnly = True
        Me.pbcRanges.Size = New System.Drawing.Size(158, 14)
        Me.pbcRanges.TabIndex = 87
        '
        'btnRemoveRanges
        '
        Me.btnRemoveRanges.BackColor = System.Drawing.Color.White
        Me.btnRemoveRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveRanges.Location = New System.Drawing.Point(100, 235)
        Me.btnRemoveRanges.Name = "btnRemoveRanges"
        Me.btnRemoveRanges.Size = New System.Drawing.Size(92, 24)
        Me.btnRemoveRanges.TabIndex = 94
        Me.btnRemoveRanges.Text = "Remove"
        Me.btnRemoveRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveRanges.UseVisualStyleBackColor = False
        '
        'btnCopyRanges
        '
        Me.btnCopyRanges.BackColor = System.Drawing.Color.White
        Me.btnCopyRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyRanges.Location = New System.Drawing.Point(1, 235)
        Me.btnCopyRanges.Name = "btnCopyRanges"
        Me.btnCopyRanges.Size = New System.Drawing.Size(93, 24)
        Me.btnCopyRanges.TabIndex = 92
        Me.btnCopyRanges.Text = "Copy"
        Me.btnCopyRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCopyRanges.UseVisualStyleBackColor = False
        '
        'gcRanges
        '
        Me.gcRanges.Dock = System.Windows.Forms.DockStyle.Top
        Me.gcRanges.Location = New System.Drawing.Point(3, 3)
        Me.gcRanges.MainView = Me.gvRanges
        Me.gcRanges.Name = "gcRanges"
        Me.gcRanges.Size = New System.Drawing.Size(350, 94)
        Me.gcRanges.TabIndex = 91
        Me.gcRanges.TabStop = False
        Me.gcRanges.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRanges})
        '
        'gvRanges
        '
        Me.gvRanges.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvRanges.GridControl = Me.gcRanges
        Me.gvRanges.Name = "gvRanges"
        Me.gvRanges.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvRanges.OptionsView.ColumnAutoWidth = False
        Me.gvRanges.OptionsView.ShowGroupPanel = False
        Me.gvRanges.OptionsView.ShowIndicator = False
        '
        'tTStruct
        '
        Me.tTStruct.Controls.Add(Me.tbCopy)
        Me.tTStruct.Controls.Add(Me.Label74)
        Me.tTStruct.Controls.Add(Me.btCopy)
        Me.tTStruct.Location = New System.Drawing.Point(4, 22)
        Me.tTStruct.Name = "tTStruct"
        Me.tTStruct.Size = New System.Drawing.Size(364, 290)
        Me.tTStruct.TabIndex = 1
        Me.tTStruct.Text = "p7"
        '
        'tbCopy
        '
        Me.tbCopy.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopy.Location = New System.Drawing.Point(96, 8)
        Me.tbCopy.MaxLength = 25
        Me.tbCopy.Name = "tbCopy"
        Me.tbCopy.Size = New System.Drawing.Size(122, 20)
        Me.tbCopy.TabIndex = 78
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Navy
        Me.Label74.Location = New System.Drawing.Point(6, 9)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(107, 14)
        Me.Label74.TabIndex = 6
        Me.Label74.Text = "Product To Copy"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btCopy
        '
        Me.btCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopy.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.btCopy.Image = CType(resources.GetObject("btCopy.Image"), System.Drawing.Image)
        Me.btCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopy.Location = New System.Drawing.Point(224, 8)
        Me.btCopy.Name = "btCopy"
        Me.btCopy.Size = New System.Drawing.Size(137, 20)
        Me.btCopy.TabIndex = 79
        Me.btCopy.Text = "Copy from Product"
        Me.btCopy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tTBOM
        '
        Me.tTBOM.BackColor = System.Drawing.Color.Transparent
        Me.tTBOM.Controls.Add(Me.xtcBOM)
        Me.tTBOM.Location = New System.Drawing.Point(4, 22)
        Me.tTBOM.Name = "tTBOM"
        Me.tTBOM.Size = New System.Drawing.Size(364, 290)
        Me.tTBOM.TabIndex = 4
        Me.tTBOM.Text = "p4"
        '
        'xtcBOM
        '
        Me.xtcBOM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcBOM.Location = New System.Drawing.Point(0, 0)
        Me.xtcBOM.Name = "xtcBOM"
        Me.xtcBOM.SelectedTabPage = Me.xtpBOM1
        Me.xtcBOM.Size = New System.Drawing.Size(364, 290)
        Me.xtcBOM.TabIndex = 148
        Me.xtcBOM.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpBOM1, Me.xtpBOM2})
        '
        'xtpBOM1
        '
        Me.xtpBOM1.Controls.Add(Me.lvBOMSearch)
        Me.xtpBOM1.Controls.Add(Me.PanelControl4)
        Me.xtpBOM1.Name = "xtpBOM1"
        Me.xtpBOM1.Size = New System.Drawing.Size(355, 259)
        Me.xtpBOM1.Text = "Standard Tools"
        '
        'lvBOMSearch
        '
        Me.lvBOMSearch.BackColor = System.Drawing.Color.MistyRose
        Me.lvBOMSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvBOMSearch.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23})
        Me.lvBOMSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvBOMSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvBOMSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvBOMSearch.FullRowSelect = True
        Me.lvBOMSearch.GridLines = True
        Me.lvBOMSearch.Location = New System.Drawing.Point(0, 84)
        Me.lvBOMSearch.MultiSelect = False
        Me.lvBOMSearch.Name = "lvBOMSearch"
        Me.lvBOMSearch.Size = New System.Drawing.Size(355, 175)
        Me.lvBOMSearch.TabIndex = 75
        Me.lvBOMSearch.UseCompatibleStateImageBehavior = False
        Me.lvBOMSearch.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Code"
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Description"
        Me.ColumnHeader29.Width = 120
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "X"
        Me.ColumnHeader30.Width = 40
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Y"
        Me.ColumnHeader31.Width = 40
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Z"
        Me.ColumnHeader32.Width = 40
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "G1"
        Me.ColumnHeader33.Width = 65
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "G2"
        Me.ColumnHeader21.Width = 65
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "G3"
        Me.ColumnHeader22.Width = 65
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "G4"
        Me.ColumnHeader23.Width = 65
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.tbBOMCodeSearch)
        Me.PanelControl4.Controls.Add(Me.btFindComp)
        Me.PanelControl4.Controls.Add(Me.lBOMMatType)
        Me.PanelControl4.Controls.Add(Me.tbBOMY)
        Me.PanelControl4.Controls.Add(Me.bBOMCodeSearch)
        Me.PanelControl4.Controls.Add(Me.Label109)
        Me.PanelControl4.Controls.Add(Me.Label106)
        Me.PanelControl4.Controls.Add(Me.Label108)
        Me.PanelControl4.Controls.Add(Me.lblBOMSearchResults)
        Me.PanelControl4.Controls.Add(Me.Label107)
        Me.PanelControl4.Controls.Add(Me.bClearBOMMatType)
        Me.PanelControl4.Controls.Add(Me.tbBOMX)
        Me.PanelControl4.Controls.Add(Me.lBOMMatTypeID)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(355, 84)
        Me.PanelControl4.TabIndex = 76
        '
        'tbBOMCodeSearch
        '
        Me.tbBOMCodeSearch.BackColor = System.Drawing.Color.Honeydew
        Me.tbBOMCodeSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBOMCodeSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbBOMCodeSearch.Location = New System.Drawing.Point(104, 31)
        Me.tbBOMCodeSearch.MaxLength = 25
        Me.tbBOMCodeSearch.Name = "tbBOMCodeSearch"
        Me.tbBOMCodeSearch.Size = New System.Drawing.Size(128, 20)
        Me.tbBOMCodeSearch.TabIndex = 76
        '
        'btFindComp
        '
        Me.btFindComp.BackColor = System.Drawing.Color.Transparent
        Me.btFindComp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFindComp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFindComp.Image = CType(resources.GetObject("btFindComp.Image"), System.Drawing.Image)
        Me.btFindComp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btFindComp.Location = New System.Drawing.Point(1, 3)
        Me.btFindComp.Name = "btFindComp"
        Me.btFindComp.Size = New System.Drawing.Size(352, 23)
        Me.btFindComp.TabIndex = 11
        Me.btFindComp.Text = "Find items which contain the current component"
        Me.btFindComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFindComp.UseVisualStyleBackColor = False
        '
        'lBOMMatType
        '
        Me.lBOMMatType.BackColor = System.Drawing.Color.Honeydew
        Me.lBOMMatType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lBOMMatType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBOMMatType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lBOMMatType.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lBOMMatType.ImageList = Me.ImageList1
        Me.lBOMMatType.Location = New System.Drawing.Point(120, 55)
        Me.lBOMMatType.Name = "lBOMMatType"
        Me.lBOMMatType.Size = New System.Drawing.Size(177, 20)
        Me.lBOMMatType.TabIndex = 143
        '
        'tbBOMY
        '
        Me.tbBOMY.BackColor = System.Drawing.Color.Honeydew
        Me.tbBOMY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBOMY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbBOMY.Location = New System.Drawing.Point(312, 31)
        Me.tbBOMY.MaxLength = 5
        Me.tbBOMY.Name = "tbBOMY"
        Me.tbBOMY.Size = New System.Drawing.Size(40, 20)
        Me.tbBOMY.TabIndex = 146
        '
        'bBOMCodeSearch
        '
        Me.bBOMCodeSearch.Enabled = False
        Me.bBOMCodeSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bBOMCodeSearch.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.bBOMCodeSearch.Image = CType(resources.GetObject("bBOMCodeSearch.Image"), System.Drawing.Image)
        Me.bBOMCodeSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bBOMCodeSearch.Location = New System.Drawing.Point(0, 31)
        Me.bBOMCodeSearch.Name = "bBOMCodeSearch"
        Me.bBOMCodeSearch.Size = New System.Drawing.Size(72, 24)
        Me.bBOMCodeSearch.TabIndex = 77
        Me.bBOMCodeSearch.Text = "Search"
        Me.bBOMCodeSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.Navy
        Me.Label109.Location = New System.Drawing.Point(296, 31)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(16, 16)
        Me.Label109.TabIndex = 147
        Me.Label109.Text = "Y"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.Transparent
        Me.Label106.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.Navy
        Me.Label106.Location = New System.Drawing.Point(72, 31)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(40, 16)
        Me.Label106.TabIndex = 140
        Me.Label106.Text = "Code"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.Navy
        Me.Label108.Location = New System.Drawing.Point(72, 55)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(56, 16)
        Me.Label108.TabIndex = 142
        Me.Label108.Text = "Mat Type"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBOMSearchResults
        '
        Me.lblBOMSearchResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBOMSearchResults.ForeColor = System.Drawing.Color.Maroon
        Me.lblBOMSearchResults.Location = New System.Drawing.Point(0, 59)
        Me.lblBOMSearchResults.Name = "lblBOMSearchResults"
        Me.lblBOMSearchResults.Size = New System.Drawing.Size(88, 16)
        Me.lblBOMSearchResults.TabIndex = 13
        Me.lblBOMSearchResults.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Transparent
        Me.Label107.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.Navy
        Me.Label107.Location = New System.Drawing.Point(232, 31)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(16, 16)
        Me.Label107.TabIndex = 141
        Me.Label107.Text = "X"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bClearBOMMatType
        '
        Me.bClearBOMMatType.BackColor = System.Drawing.Color.Transparent
        Me.bClearBOMMatType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bClearBOMMatType.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearBOMMatType.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bClearBOMMatType.Location = New System.Drawing.Point(312, 55)
        Me.bClearBOMMatType.Name = "bClearBOMMatType"
        Me.bClearBOMMatType.Size = New System.Drawing.Size(40, 20)
        Me.bClearBOMMatType.TabIndex = 145
        Me.bClearBOMMatType.Text = "Clear"
        Me.bClearBOMMatType.UseVisualStyleBackColor = False
        '
        'tbBOMX
        '
        Me.tbBOMX.BackColor = System.Drawing.Color.Honeydew
        Me.tbBOMX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBOMX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbBOMX.Location = New System.Drawing.Point(248, 31)
        Me.tbBOMX.MaxLength = 5
        Me.tbBOMX.Name = "tbBOMX"
        Me.tbBOMX.Size = New System.Drawing.Size(40, 20)
        Me.tbBOMX.TabIndex = 78
        '
        'lBOMMatTypeID
        '
        Me.lBOMMatTypeID.BackColor = System.Drawing.Color.Transparent
        Me.lBOMMatTypeID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBOMMatTypeID.ForeColor = System.Drawing.Color.Navy
        Me.lBOMMatTypeID.Location = New System.Drawing.Point(272, 55)
        Me.lBOMMatTypeID.Name = "lBOMMatTypeID"
        Me.lBOMMatTypeID.Size = New System.Drawing.Size(72, 16)
        Me.lBOMMatTypeID.TabIndex = 144
        Me.lBOMMatTypeID.Text = "0"
        Me.lBOMMatTypeID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lBOMMatTypeID.Visible = False
        '
        'xtpBOM2
        '
        Me.xtpBOM2.Controls.Add(Me.SplitContainerControl1)
        Me.xtpBOM2.Controls.Add(Me.btnStartBomRep)
        Me.xtpBOM2.Controls.Add(Me.pbcBomRep)
        Me.xtpBOM2.Name = "xtpBOM2"
        Me.xtpBOM2.Size = New System.Drawing.Size(355, 259)
        Me.xtpBOM2.Text = "BOM Replacement Tool"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnChooseProdFile)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnCopyBomProds)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcBOMProdFile)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnChooseBOMFile)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnCopyBomItems)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gcBOMBomFile)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(355, 223)
        Me.SplitContainerControl1.SplitterPosition = 116
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'btnChooseProdFile
        '
        Me.btnChooseProdFile.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnChooseProdFile.Location = New System.Drawing.Point(236, 72)
        Me.btnChooseProdFile.Name = "btnChooseProdFile"
        Me.btnChooseProdFile.Size = New System.Drawing.Size(119, 22)
        Me.btnChooseProdFile.TabIndex = 94
        Me.btnChooseProdFile.Text = "Choose Product File..."
        '
        'btnCopyBomProds
        '
        Me.btnCopyBomProds.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCopyBomProds.Location = New System.Drawing.Point(236, 94)
        Me.btnCopyBomProds.Name = "btnCopyBomProds"
        Me.btnCopyBomProds.Size = New System.Drawing.Size(119, 22)
        Me.btnCopyBomProds.TabIndex = 95
        Me.btnCopyBomProds.Text = "Copy Results"
        '
        'gcBOMProdFile
        '
        Me.gcBOMProdFile.Dock = System.Windows.Forms.DockStyle.Left
        Me.gcBOMProdFile.Location = New System.Drawing.Point(0, 0)
        Me.gcBOMProdFile.MainView = Me.gvBOMProdFile
        Me.gcBOMProdFile.Name = "gcBOMProdFile"
        Me.gcBOMProdFile.Size = New System.Drawing.Size(236, 116)
        Me.gcBOMProdFile.TabIndex = 93
        Me.gcBOMProdFile.TabStop = False
        Me.gcBOMProdFile.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvBOMProdFile})
        '
        'gvBOMProdFile
        '
        Me.gvBOMProdFile.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvBOMProdFile.GridControl = Me.gcBOMProdFile
        Me.gvBOMProdFile.Name = "gvBOMProdFile"
        Me.gvBOMProdFile.OptionsBehavior.Editable = False
        Me.gvBOMProdFile.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvBOMProdFile.OptionsView.ColumnAutoWidth = False
        Me.gvBOMProdFile.OptionsView.ShowGroupPanel = False
        Me.gvBOMProdFile.OptionsView.ShowIndicator = False
        '
        'btnChooseBOMFile
        '
        Me.btnChooseBOMFile.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnChooseBOMFile.Location = New System.Drawing.Point(236, 57)
        Me.btnChooseBOMFile.Name = "btnChooseBOMFile"
        Me.btnChooseBOMFile.Size = New System.Drawing.Size(119, 22)
        Me.btnChooseBOMFile.TabIndex = 94
        Me.btnChooseBOMFile.Text = "Choose BOM File..."
        '
        'btnCopyBomItems
        '
        Me.btnCopyBomItems.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCopyBomItems.Location = New System.Drawing.Point(236, 79)
        Me.btnCopyBomItems.Name = "btnCopyBomItems"
        Me.btnCopyBomItems.Size = New System.Drawing.Size(119, 22)
        Me.btnCopyBomItems.TabIndex = 95
        Me.btnCopyBomItems.Text = "Copy Results"
        '
        'gcBOMBomFile
        '
        Me.gcBOMBomFile.Dock = System.Windows.Forms.DockStyle.Left
        Me.gcBOMBomFile.Location = New System.Drawing.Point(0, 0)
        Me.gcBOMBomFile.MainView = Me.gvBOMBomFile
        Me.gcBOMBomFile.Name = "gcBOMBomFile"
        Me.gcBOMBomFile.Size = New System.Drawing.Size(236, 101)
        Me.gcBOMBomFile.TabIndex = 93
        Me.gcBOMBomFile.TabStop = False
        Me.gcBOMBomFile.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvBOMBomFile})
        '
        'gvBOMBomFile
        '
        Me.gvBOMBomFile.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvBOMBomFile.GridControl = Me.gcBOMBomFile
        Me.gvBOMBomFile.Name = "gvBOMBomFile"
        Me.gvBOMBomFile.OptionsBehavior.Editable = False
        Me.gvBOMBomFile.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvBOMBomFile.OptionsView.ColumnAutoWidth = False
        Me.gvBOMBomFile.OptionsView.ShowGroupPanel = False
        Me.gvBOMBomFile.OptionsView.ShowIndicator = False
        '
        'btnStartBomRep
        '
        Me.btnStartBomRep.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnStartBomRep.Location = New System.Drawing.Point(0, 223)
        Me.btnStartBomRep.Name = "btnStartBomRep"
        Me.btnStartBomRep.Size = New System.Drawing.Size(355, 22)
        Me.btnStartBomRep.TabIndex = 1
        Me.btnStartBomRep.Text = "Start Replacement"
        '
        'pbcBomRep
        '
        Me.pbcBomRep.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbcBomRep.Location = New System.Drawing.Point(0, 245)
        Me.pbcBomRep.Name = "pbcBomRep"
        Me.pbcBomRep.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.pbcBomRep.Properties.ReadOnly = True
        Me.pbcBomRep.Size = New System.Drawing.Size(355, 14)
        Me.pbcBomRep.TabIndex = 88
        '
        'tTROUTING
        '
        Me.tTROUTING.Location = New System.Drawing.Point(4, 22)
        Me.tTROUTING.Name = "tTROUTING"
        Me.tTROUTING.Size = New System.Drawing.Size(364, 290)
        Me.tTROUTING.TabIndex = 5
        Me.tTROUTING.Text = "p6"
        '
        'tTSuppliers
        '
        Me.tTSuppliers.Controls.Add(Me.tbCop2)
        Me.tTSuppliers.Controls.Add(Me.Label123)
        Me.tTSuppliers.Controls.Add(Me.btcop2)
        Me.tTSuppliers.Location = New System.Drawing.Point(4, 22)
        Me.tTSuppliers.Name = "tTSuppliers"
        Me.tTSuppliers.Size = New System.Drawing.Size(364, 290)
        Me.tTSuppliers.TabIndex = 7
        Me.tTSuppliers.Text = "p8"
        '
        'tbCop2
        '
        Me.tbCop2.BackColor = System.Drawing.Color.Honeydew
        Me.tbCop2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCop2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCop2.Location = New System.Drawing.Point(93, 7)
        Me.tbCop2.MaxLength = 25
        Me.tbCop2.Name = "tbCop2"
        Me.tbCop2.Size = New System.Drawing.Size(128, 20)
        Me.tbCop2.TabIndex = 81
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.Transparent
        Me.Label123.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.Navy
        Me.Label123.Location = New System.Drawing.Point(5, 9)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(107, 14)
        Me.Label123.TabIndex = 80
        Me.Label123.Text = "Product To Copy"
        '
        'btcop2
        '
        Me.btcop2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btcop2.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.btcop2.Image = CType(resources.GetObject("btcop2.Image"), System.Drawing.Image)
        Me.btcop2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btcop2.Location = New System.Drawing.Point(227, 6)
        Me.btcop2.Name = "btcop2"
        Me.btcop2.Size = New System.Drawing.Size(137, 20)
        Me.btcop2.TabIndex = 82
        Me.btcop2.Text = "Copy from Product"
        Me.btcop2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tTCosting
        '
        Me.tTCosting.Location = New System.Drawing.Point(4, 22)
        Me.tTCosting.Name = "tTCosting"
        Me.tTCosting.Size = New System.Drawing.Size(364, 290)
        Me.tTCosting.TabIndex = 2
        Me.tTCosting.Text = "p2"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbMode)
        Me.Panel2.Controls.Add(Me.bPrev)
        Me.Panel2.Controls.Add(Me.bNext)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.lRecCount)
        Me.Panel2.Controls.Add(Me.btEdit)
        Me.Panel2.Controls.Add(Me.btView)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 534)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(918, 40)
        Me.Panel2.TabIndex = 35
        '
        'lbMode
        '
        Me.lbMode.BackColor = System.Drawing.Color.Honeydew
        Me.lbMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbMode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMode.Location = New System.Drawing.Point(504, 6)
        Me.lbMode.Name = "lbMode"
        Me.lbMode.Size = New System.Drawing.Size(256, 26)
        Me.lbMode.TabIndex = 8
        Me.lbMode.Text = "View Mode"
        Me.lbMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bPrev
        '
        Me.bPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPrev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPrev.Image = CType(resources.GetObject("bPrev.Image"), System.Drawing.Image)
        Me.bPrev.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bPrev.Location = New System.Drawing.Point(8, 6)
        Me.bPrev.Name = "bPrev"
        Me.bPrev.Size = New System.Drawing.Size(80, 26)
        Me.bPrev.TabIndex = 2
        Me.bPrev.Text = "Prevoius"
        Me.bPrev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bNext
        '
        Me.bNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNext.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bNext.Image = CType(resources.GetObject("bNext.Image"), System.Drawing.Image)
        Me.bNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bNext.Location = New System.Drawing.Point(96, 6)
        Me.bNext.Name = "bNext"
        Me.bNext.Size = New System.Drawing.Size(80, 26)
        Me.bNext.TabIndex = 3
        Me.bNext.Text = "Next"
        Me.bNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(848, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 24)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Records"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lRecCount
        '
        Me.lRecCount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRecCount.ForeColor = System.Drawing.Color.Maroon
        Me.lRecCount.Location = New System.Drawing.Point(768, 8)
        Me.lRecCount.Name = "lRecCount"
        Me.lRecCount.Size = New System.Drawing.Size(80, 24)
        Me.lRecCount.TabIndex = 7
        Me.lRecCount.Text = "0"
        Me.lRecCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btEdit
        '
        Me.btEdit.BackColor = System.Drawing.Color.Transparent
        Me.btEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btEdit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEdit.Image = CType(resources.GetObject("btEdit.Image"), System.Drawing.Image)
        Me.btEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btEdit.Location = New System.Drawing.Point(184, 6)
        Me.btEdit.Name = "btEdit"
    End Sub

End Class
