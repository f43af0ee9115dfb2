Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        Me.TabPage5.Text = "Copy Tools"
        Me.lblRepMat.Location = New System.Drawing.Point(152, 242)
        Me.lblRepMat.Name = "lblRepMat"
        Me.lblRepMat.Size = New System.Drawing.Size(18, 13)
        Me.lblRepMat.TabIndex = 95
        Me.lblRepMat.Text = "      "
        Me.lblRepProd.Location = New System.Drawing.Point(152, 220)
        Me.lblRepProd.Name = "lblRepProd"
        Me.lblRepProd.Size = New System.Drawing.Size(18, 13)
        Me.lblRepProd.TabIndex = 94
        Me.lblRepProd.Text = "      "
        Me.chkboxRepMat.Location = New System.Drawing.Point(1, 239)
        Me.chkboxRepMat.Name = "chkboxRepMat"
        Me.chkboxRepMat.Properties.Caption = "Replace Material Type"
        Me.chkboxRepMat.Size = New System.Drawing.Size(153, 19)
        Me.chkboxRepMat.TabIndex = 93
        Me.chkboxRepProd.Location = New System.Drawing.Point(1, 217)
        Me.chkboxRepProd.Name = "chkboxRepProd"
        Me.chkboxRepProd.Properties.Caption = "Replace Product Type"
        Me.chkboxRepProd.Size = New System.Drawing.Size(153, 19)
        Me.chkboxRepProd.TabIndex = 92
        Me.btnCopyResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyResults.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCopyResults.ImageList = Me.ImageList1
        Me.btnCopyResults.Location = New System.Drawing.Point(254, 193)
        Me.btnCopyResults.Name = "btnCopyResults"
        Me.btnCopyResults.Size = New System.Drawing.Size(101, 23)
        Me.btnCopyResults.TabIndex = 91
        Me.btnCopyResults.Text = "Copy Results"
        Me.btnCopyResults.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyResults.UseMnemonic = False
        Me.gcBulkCopy.Location = New System.Drawing.Point(3, 93)
        Me.gcBulkCopy.MainView = Me.gvBulkCopy
        Me.gcBulkCopy.Name = "gcBulkCopy"
        Me.gcBulkCopy.Size = New System.Drawing.Size(245, 122)
        Me.gcBulkCopy.TabIndex = 90
        Me.gcBulkCopy.TabStop = False
        Me.gcBulkCopy.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvBulkCopy})
        Me.gvBulkCopy.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvBulkCopy.GridControl = Me.gcBulkCopy
        Me.gvBulkCopy.Name = "gvBulkCopy"
        Me.gvBulkCopy.OptionsBehavior.Editable = False
        Me.gvBulkCopy.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvBulkCopy.OptionsView.ColumnAutoWidth = False
        Me.gvBulkCopy.OptionsView.ShowGroupPanel = False
        Me.gvBulkCopy.OptionsView.ShowIndicator = False
        Me.btnStartBulkCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartBulkCopy.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartBulkCopy.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStartBulkCopy.ImageList = Me.ImageList1
        Me.btnStartBulkCopy.Location = New System.Drawing.Point(254, 164)
        Me.btnStartBulkCopy.Name = "btnStartBulkCopy"
        Me.btnStartBulkCopy.Size = New System.Drawing.Size(101, 23)
        Me.btnStartBulkCopy.TabIndex = 89
        Me.btnStartBulkCopy.Text = "Start Bulk Copy"
        Me.btnStartBulkCopy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartBulkCopy.UseMnemonic = False
        Me.btnChooseFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChooseFile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChooseFile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChooseFile.ImageList = Me.ImageList1
        Me.btnChooseFile.Location = New System.Drawing.Point(254, 135)
        Me.btnChooseFile.Name = "btnChooseFile"
        Me.btnChooseFile.Size = New System.Drawing.Size(101, 23)
        Me.btnChooseFile.TabIndex = 88
        Me.btnChooseFile.Text = "Choose File..."
        Me.btnChooseFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChooseFile.UseMnemonic = False
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.rbPer)
        Me.Panel5.Controls.Add(Me.rbPound)
        Me.Panel5.Location = New System.Drawing.Point(213, 66)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(72, 21)
        Me.Panel5.TabIndex = 84
        Me.rbPer.AutoSize = True
        Me.rbPer.Checked = True
        Me.rbPer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPer.ForeColor = System.Drawing.Color.Black
        Me.rbPer.Location = New System.Drawing.Point(3, 3)
        Me.rbPer.Name = "rbPer"
        Me.rbPer.Size = New System.Drawing.Size(37, 17)
        Me.rbPer.TabIndex = 78
        Me.rbPer.TabStop = True
        Me.rbPer.Text = "%"
        Me.rbPer.UseVisualStyleBackColor = True
        Me.rbPound.AutoSize = True
        Me.rbPound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPound.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPound.ForeColor = System.Drawing.Color.Black
        Me.rbPound.Location = New System.Drawing.Point(41, 3)
        Me.rbPound.Name = "rbPound"
        Me.rbPound.Size = New System.Drawing.Size(31, 17)
        Me.rbPound.TabIndex = 78
        Me.rbPound.Text = "£"
        Me.rbPound.UseVisualStyleBackColor = True
        Me.pbCopy.Location = New System.Drawing.Point(254, 93)
        Me.pbCopy.Name = "pbCopy"
        Me.pbCopy.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.pbCopy.Properties.ReadOnly = True
        Me.pbCopy.Properties.ShowTitle = True
        Me.pbCopy.Size = New System.Drawing.Size(101, 16)
        Me.pbCopy.TabIndex = 86
        Me.btCopyCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopyCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCopyCode.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopyCode.ImageIndex = 0
        Me.btCopyCode.ImageList = Me.ImageList1
        Me.btCopyCode.Location = New System.Drawing.Point(3, 9)
        Me.btCopyCode.Name = "btCopyCode"
        Me.btCopyCode.Size = New System.Drawing.Size(224, 32)
        Me.btCopyCode.TabIndex = 46
        Me.btCopyCode.Text = "Copy Current Product to New Code" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "& Description (optional)"
        Me.btCopyCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCopyCode.UseMnemonic = False
        Me.cbRound1.AutoSize = True
        Me.cbRound1.BackColor = System.Drawing.Color.Transparent
        Me.cbRound1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRound1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRound1.Location = New System.Drawing.Point(155, 69)
        Me.cbRound1.Name = "cbRound1"
        Me.cbRound1.Size = New System.Drawing.Size(59, 17)
        Me.cbRound1.TabIndex = 85
        Me.cbRound1.Text = "Round"
        Me.cbRound1.UseVisualStyleBackColor = False
        Me.tbCopytoCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopytoCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopytoCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbCopytoCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopytoCode.Location = New System.Drawing.Point(235, 21)
        Me.tbCopytoCode.MaxLength = 25
        Me.tbCopytoCode.Name = "tbCopytoCode"
        Me.tbCopytoCode.Size = New System.Drawing.Size(120, 20)
        Me.tbCopytoCode.TabIndex = 47
        Me.tbCopytoDesc.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopytoDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopytoDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbCopytoDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopytoDesc.Location = New System.Drawing.Point(3, 45)
        Me.tbCopytoDesc.MaxLength = 75
        Me.tbCopytoDesc.Name = "tbCopytoDesc"
        Me.tbCopytoDesc.Size = New System.Drawing.Size(352, 20)
        Me.tbCopytoDesc.TabIndex = 48
        Me.nCopyUpDwn.BackColor = System.Drawing.Color.Honeydew
        Me.nCopyUpDwn.DecimalPlaces = 2
        Me.nCopyUpDwn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nCopyUpDwn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.nCopyUpDwn.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.nCopyUpDwn.Location = New System.Drawing.Point(291, 69)
        Me.nCopyUpDwn.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nCopyUpDwn.Name = "nCopyUpDwn"
        Me.nCopyUpDwn.Size = New System.Drawing.Size(64, 21)
        Me.nCopyUpDwn.TabIndex = 83
        Me.nCopyUpDwn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cbLift.AutoSize = True
        Me.cbLift.BackColor = System.Drawing.Color.Transparent
        Me.cbLift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbLift.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLift.Location = New System.Drawing.Point(3, 69)
        Me.cbLift.Name = "cbLift"
        Me.cbLift.Size = New System.Drawing.Size(72, 17)
        Me.cbLift.TabIndex = 81
        Me.cbLift.Text = "Lift Price"
        Me.cbLift.UseVisualStyleBackColor = False
        Me.cbDrop.AutoSize = True
        Me.cbDrop.BackColor = System.Drawing.Color.Transparent
        Me.cbDrop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDrop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDrop.Location = New System.Drawing.Point(75, 69)
        Me.cbDrop.Name = "cbDrop"
        Me.cbDrop.Size = New System.Drawing.Size(81, 17)
        Me.cbDrop.TabIndex = 82
        Me.cbDrop.Text = "Drop Price"
        Me.cbDrop.UseVisualStyleBackColor = False
        Me.tTColours.BackColor = System.Drawing.Color.Transparent
        Me.tTColours.Controls.Add(Me.xtcColours)
        Me.tTColours.Location = New System.Drawing.Point(4, 22)
        Me.tTColours.Name = "tTColours"
        Me.tTColours.Size = New System.Drawing.Size(364, 290)
        Me.tTColours.TabIndex = 3
        Me.tTColours.Text = "p3"
        Me.xtcColours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcColours.Location = New System.Drawing.Point(0, 0)
        Me.xtcColours.Name = "xtcColours"
        Me.xtcColours.SelectedTabPage = Me.xtpCol1
        Me.xtcColours.Size = New System.Drawing.Size(364, 290)
        Me.xtcColours.TabIndex = 84
        Me.xtcColours.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpCol1, Me.xtpCol2})
        Me.xtpCol1.Controls.Add(Me.PanelControl5)
        Me.xtpCol1.Name = "xtpCol1"
        Me.xtpCol1.Size = New System.Drawing.Size(355, 259)
        Me.xtpCol1.Text = "Standard Tools"
        Me.PanelControl5.Controls.Add(Me.tbCopy3)
        Me.PanelControl5.Controls.Add(Me.Label124)
        Me.PanelControl5.Controls.Add(Me.ProgressBar1)
        Me.PanelControl5.Controls.Add(Me.Label23)
        Me.PanelControl5.Controls.Add(Me.btCopy3)
        Me.PanelControl5.Controls.Add(Me.btDefLoc)
        Me.PanelControl5.Controls.Add(Me.Button9)
        Me.PanelControl5.Controls.Add(Me.Button28)
        Me.PanelControl5.Controls.Add(Me.Button32)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(355, 259)
        Me.PanelControl5.TabIndex = 83
        Me.tbCopy3.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopy3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopy3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopy3.Location = New System.Drawing.Point(91, 171)
        Me.tbCopy3.MaxLength = 25
        Me.tbCopy3.Name = "tbCopy3"
        Me.tbCopy3.Size = New System.Drawing.Size(116, 20)
        Me.tbCopy3.TabIndex = 81
        Me.Label124.BackColor = System.Drawing.Color.Transparent
        Me.Label124.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.Navy
        Me.Label124.Location = New System.Drawing.Point(3, 172)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(107, 16)
        Me.Label124.TabIndex = 80
        Me.Label124.Text = "Product To Copy"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ProgressBar1.Location = New System.Drawing.Point(5, 152)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(346, 10)
        Me.ProgressBar1.TabIndex = 71
        Me.ProgressBar1.Visible = False
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 133)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(240, 16)
        Me.Label23.TabIndex = 66
        Me.Label23.Text = "Current Operation Progress"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Visible = False
        Me.btCopy3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopy3.Font = New System.Drawing.Font("Tahoma", 7.25!, System.Drawing.FontStyle.Bold)
        Me.btCopy3.Image = CType(resources.GetObject("btCopy3.Image"), System.Drawing.Image)
        Me.btCopy3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopy3.Location = New System.Drawing.Point(215, 171)
        Me.btCopy3.Name = "btCopy3"
        Me.btCopy3.Size = New System.Drawing.Size(134, 20)
        Me.btCopy3.TabIndex = 82
        Me.btCopy3.Text = "Copy from Product"
        Me.btCopy3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDefLoc.BackColor = System.Drawing.Color.Transparent
        Me.btDefLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDefLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDefLoc.Image = CType(resources.GetObject("btDefLoc.Image"), System.Drawing.Image)
        Me.btDefLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDefLoc.Location = New System.Drawing.Point(5, 11)
        Me.btDefLoc.Name = "btDefLoc"
        Me.btDefLoc.Size = New System.Drawing.Size(346, 24)
        Me.btDefLoc.TabIndex = 70
        Me.btDefLoc.Text = "Set all colours to default location"
        Me.btDefLoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btDefLoc.UseVisualStyleBackColor = False
        Me.btDefLoc.Visible = False
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(5, 43)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(346, 24)
        Me.Button9.TabIndex = 67
        Me.Button9.Text = "Add new location"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        Me.Button28.BackColor = System.Drawing.Color.Transparent
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Image = CType(resources.GetObject("Button28.Image"), System.Drawing.Image)
        Me.Button28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button28.Location = New System.Drawing.Point(5, 75)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(346, 23)
        Me.Button28.TabIndex = 68
        Me.Button28.Text = "Remove current location"
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button28.UseVisualStyleBackColor = False
        Me.Button28.Visible = False
        Me.Button32.BackColor = System.Drawing.Color.Transparent
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Image = CType(resources.GetObject("Button32.Image"), System.Drawing.Image)
        Me.Button32.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button32.Location = New System.Drawing.Point(5, 107)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(346, 23)
        Me.Button32.TabIndex = 69
        Me.Button32.Text = "Set all colours and items  to location 1"
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button32.UseVisualStyleBackColor = False
        Me.Button32.Visible = False
        Me.xtpCol2.Controls.Add(Me.btnCopyColours)
        Me.xtpCol2.Controls.Add(Me.pbcColours)
        Me.xtpCol2.Controls.Add(Me.btnRemoveColours)
        Me.xtpCol2.Controls.Add(Me.xtcCols)
        Me.xtpCol2.Controls.Add(Me.gcColours)
        Me.xtpCol2.Name = "xtpCol2"
        Me.xtpCol2.Size = New System.Drawing.Size(355, 259)
        Me.xtpCol2.Text = "Colour Copy Tools"
        Me.btnCopyColours.BackColor = System.Drawing.Color.White
        Me.btnCopyColours.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyColours.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyColours.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyColours.Location = New System.Drawing.Point(0, 235)
        Me.btnCopyColours.Name = "btnCopyColours"
        Me.btnCopyColours.Size = New System.Drawing.Size(93, 24)
        Me.btnCopyColours.TabIndex = 103
        Me.btnCopyColours.Text = "Copy"
        Me.btnCopyColours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCopyColours.UseVisualStyleBackColor = False
        Me.pbcColours.Location = New System.Drawing.Point(197, 242)
        Me.pbcColours.Name = "pbcColours"
        Me.pbcColours.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.pbcColours.Properties.ReadOnly = True
        Me.pbcColours.Size = New System.Drawing.Size(158, 14)
        Me.pbcColours.TabIndex = 102
        Me.btnRemoveColours.BackColor = System.Drawing.Color.White
        Me.btnRemoveColours.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveColours.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveColours.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveColours.Location = New System.Drawing.Point(99, 235)
        Me.btnRemoveColours.Name = "btnRemoveColours"
        Me.btnRemoveColours.Size = New System.Drawing.Size(92, 24)
        Me.btnRemoveColours.TabIndex = 104
        Me.btnRemoveColours.Text = "Remove"
        Me.btnRemoveColours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveColours.UseVisualStyleBackColor = False
        Me.xtcCols.Controls.Add(Me.xtpColFilter1)
        Me.xtcCols.Controls.Add(Me.xtpColFilter2)
        Me.xtcCols.Location = New System.Drawing.Point(1, 95)
        Me.xtcCols.Name = "xtcCols"
        Me.xtcCols.SelectedIndex = 0
        Me.xtcCols.Size = New System.Drawing.Size(351, 139)
        Me.xtcCols.TabIndex = 102
        Me.xtpColFilter1.Controls.Add(Me.clboxColSubTypes)
        Me.xtpColFilter1.Controls.Add(Me.btnColCopyTest)
        Me.xtpColFilter1.Controls.Add(Me.rgColCopyOpt)
        Me.xtpColFilter1.Controls.Add(Me.LabelControl3)
        Me.xtpColFilter1.Controls.Add(Me.rgColCopyOpt1)
        Me.xtpColFilter1.Controls.Add(Me.pColMatTypes)
        Me.xtpColFilter1.Controls.Add(Me.TextEdit2)
        Me.xtpColFilter1.Controls.Add(Me.pColProdTypes)
        Me.xtpColFilter1.Location = New System.Drawing.Point(4, 23)
        Me.xtpColFilter1.Name = "xtpColFilter1"
        Me.xtpColFilter1.Padding = New System.Windows.Forms.Padding(3)
        Me.xtpColFilter1.Size = New System.Drawing.Size(343, 112)
        Me.xtpColFilter1.TabIndex = 0
        Me.xtpColFilter1.Text = "By Filter Options"
        Me.xtpColFilter1.UseVisualStyleBackColor = True
        Me.clboxColSubTypes.CheckOnClick = True
        Me.clboxColSubTypes.Location = New System.Drawing.Point(0, 24)
        Me.clboxColSubTypes.Name = "clboxColSubTypes"
        Me.clboxColSubTypes.Size = New System.Drawing.Size(185, 45)
        Me.clboxColSubTypes.TabIndex = 101
        Me.btnColCopyTest.BackColor = System.Drawing.Color.White
        Me.btnColCopyTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColCopyTest.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColCopyTest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColCopyTest.Location = New System.Drawing.Point(184, 89)
        Me.btnColCopyTest.Name = "btnColCopyTest"
        Me.btnColCopyTest.Size = New System.Drawing.Size(158, 22)
        Me.btnColCopyTest.TabIndex = 97
        Me.btnColCopyTest.Text = "Test Filter"
        Me.btnColCopyTest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnColCopyTest.UseVisualStyleBackColor = False
        Me.rgColCopyOpt.Location = New System.Drawing.Point(0, 0)
        Me.rgColCopyOpt.Name = "rgColCopyOpt"
        Me.rgColCopyOpt.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Product Types"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Material Types")})
        Me.rgColCopyOpt.Size = New System.Drawing.Size(185, 25)
        Me.rgColCopyOpt.TabIndex = 93
        Me.LabelControl3.Location = New System.Drawing.Point(188, 71)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl3.TabIndex = 99
        Me.LabelControl3.Text = "Product Codes Like"
        Me.rgColCopyOpt1.Location = New System.Drawing.Point(0, 67)
        Me.rgColCopyOpt1.Name = "rgColCopyOpt1"
        Me.rgColCopyOpt1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "MadeIn"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "BoughtIn"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Both")})
        Me.rgColCopyOpt1.Size = New System.Drawing.Size(185, 44)
        Me.rgColCopyOpt1.TabIndex = 100
        Me.pColMatTypes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pColMatTypes.Controls.Add(Me.clboxColMatTypes)
        Me.pColMatTypes.Location = New System.Drawing.Point(184, 0)
        Me.pColMatTypes.Name = "pColMatTypes"
        Me.pColMatTypes.Size = New System.Drawing.Size(158, 69)
        Me.pColMatTypes.TabIndex = 96
        Me.pColMatTypes.Visible = False
        Me.clboxColMatTypes.CheckOnClick = True
        Me.clboxColMatTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clboxColMatTypes.Location = New System.Drawing.Point(0, 0)
        Me.clboxColMatTypes.Name = "clboxColMatTypes"
        Me.clboxColMatTypes.Size = New System.Drawing.Size(158, 69)
        Me.clboxColMatTypes.TabIndex = 1
        Me.TextEdit2.Location = New System.Drawing.Point(280, 68)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(62, 20)
        Me.TextEdit2.TabIndex = 98
        Me.pColProdTypes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pColProdTypes.Controls.Add(Me.clboxColProdTypes)
        Me.pColProdTypes.Location = New System.Drawing.Point(184, 0)
        Me.pColProdTypes.Name = "pColProdTypes"
        Me.pColProdTypes.Size = New System.Drawing.Size(158, 69)
        Me.pColProdTypes.TabIndex = 95
        Me.clboxColProdTypes.CheckOnClick = True
        Me.clboxColProdTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clboxColProdTypes.Location = New System.Drawing.Point(0, 0)
        Me.clboxColProdTypes.Name = "clboxColProdTypes"
        Me.clboxColProdTypes.Size = New System.Drawing.Size(158, 69)
        Me.clboxColProdTypes.TabIndex = 0
        Me.xtpColFilter2.Controls.Add(Me.btnCopyColResults)
        Me.xtpColFilter2.Controls.Add(Me.gcColourFile)
        Me.xtpColFilter2.Controls.Add(Me.btnOpenColFile)
        Me.xtpColFilter2.Location = New System.Drawing.Point(4, 23)
        Me.xtpColFilter2.Name = "xtpColFilter2"
        Me.xtpColFilter2.Padding = New System.Windows.Forms.Padding(3)
        Me.xtpColFilter2.Size = New System.Drawing.Size(343, 112)
        Me.xtpColFilter2.TabIndex = 1
        Me.xtpColFilter2.Text = "By File"
        Me.xtpColFilter2.UseVisualStyleBackColor = True
        Me.btnCopyColResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyColResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyColResults.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCopyColResults.ImageList = Me.ImageList1
        Me.btnCopyColResults.Location = New System.Drawing.Point(241, 54)
        Me.btnCopyColResults.Name = "btnCopyColResults"
        Me.btnCopyColResults.Size = New System.Drawing.Size(101, 23)
        Me.btnCopyColResults.TabIndex = 93
        Me.btnCopyColResults.Text = "Copy Results"
        Me.btnCopyColResults.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyColResults.UseMnemonic = False
        Me.gcColourFile.Dock = System.Windows.Forms.DockStyle.Left
        Me.gcColourFile.Location = New System.Drawing.Point(3, 3)
        Me.gcColourFile.MainView = Me.gvColourFile
        Me.gcColourFile.Name = "gcColourFile"
        Me.gcColourFile.Size = New System.Drawing.Size(236, 106)
        Me.gcColourFile.TabIndex = 92
        Me.gcColourFile.TabStop = False
        Me.gcColourFile.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvColourFile})
        Me.gvColourFile.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvColourFile.GridControl = Me.gcColourFile
        Me.gvColourFile.Name = "gvColourFile"
        Me.gvColourFile.OptionsBehavior.Editable = False
        Me.gvColourFile.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvColourFile.OptionsView.ColumnAutoWidth = False
        Me.gvColourFile.OptionsView.ShowGroupPanel = False
        Me.gvColourFile.OptionsView.ShowIndicator = False
        Me.btnOpenColFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenColFile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenColFile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpenColFile.ImageList = Me.ImageList1
        Me.btnOpenColFile.Location = New System.Drawing.Point(241, 24)
        Me.btnOpenColFile.Name = "btnOpenColFile"
        Me.btnOpenColFile.Size = New System.Drawing.Size(101, 24)
        Me.btnOpenColFile.TabIndex = 91
        Me.btnOpenColFile.Text = "Choose File..."
        Me.btnOpenColFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenColFile.UseMnemonic = False
        Me.gcColours.Dock = System.Windows.Forms.DockStyle.Top
        Me.gcColours.Location = New System.Drawing.Point(0, 0)
        Me.gcColours.MainView = Me.gvColours
        Me.gcColours.Name = "gcColours"
        Me.gcColours.Size = New System.Drawing.Size(355, 94)
        Me.gcColours.TabIndex = 92
        Me.gcColours.TabStop = False
        Me.gcColours.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvColours})
        Me.gvColours.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvColours.GridControl = Me.gcColours
        Me.gvColours.Name = "gvColours"
        Me.gvColours.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvColours.OptionsView.ColumnAutoWidth = False
        Me.gvColours.OptionsView.ShowGroupPanel = False
        Me.gvColours.OptionsView.ShowIndicator = False
        Me.tTRanges.Controls.Add(Me.tcRanges)
        Me.tTRanges.Location = New System.Drawing.Point(4, 22)
        Me.tTRanges.Name = "tTRanges"
        Me.tTRanges.Size = New System.Drawing.Size(364, 290)
        Me.tTRanges.TabIndex = 6
        Me.tTRanges.Text = "p5"
        Me.tcRanges.Controls.Add(Me.TabPage6)
        Me.tcRanges.Controls.Add(Me.TabPage7)
        Me.tcRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcRanges.Location = New System.Drawing.Point(0, 0)
        Me.tcRanges.Name = "tcRanges"
        Me.tcRanges.SelectedIndex = 0
        Me.tcRanges.Size = New System.Drawing.Size(364, 290)
        Me.tcRanges.TabIndex = 0
        Me.TabPage6.Controls.Add(Me.PanelControl3)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(356, 263)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Pricing Tools"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.PanelControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl3.Appearance.Options.UseBackColor = True
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.cboxRangeType1)
        Me.PanelControl3.Controls.Add(Me.cbRound)
        Me.PanelControl3.Controls.Add(Me.Label68)
        Me.PanelControl3.Controls.Add(Me.lvRangeSel)
        Me.PanelControl3.Controls.Add(Me.Panel4)
        Me.PanelControl3.Controls.Add(Me.rbDrop)
        Me.PanelControl3.Controls.Add(Me.btRemoveRange)
        Me.PanelControl3.Controls.Add(Me.NumericUpDown1)
        Me.PanelControl3.Controls.Add(Me.rbLift)
        Me.PanelControl3.Controls.Add(Me.ProgressBar2)
        Me.PanelControl3.Controls.Add(Me.Label22)
        Me.PanelControl3.Controls.Add(Me.btAllProdType)
        Me.PanelControl3.Controls.Add(Me.btLiftList)
        Me.PanelControl3.Controls.Add(Me.btLiftCost)
        Me.PanelControl3.Controls.Add(Me.btClearRangeSel)
        Me.PanelControl3.Controls.Add(Me.btSelectRanges)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(350, 257)
        Me.PanelControl3.TabIndex = 81
        Me.cboxRangeType1.BackColor = System.Drawing.Color.Honeydew
        Me.cboxRangeType1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxRangeType1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxRangeType1.FormattingEnabled = True
        Me.cboxRangeType1.Location = New System.Drawing.Point(6, 82)
        Me.cboxRangeType1.Name = "cboxRangeType1"
        Me.cboxRangeType1.Size = New System.Drawing.Size(145, 22)
        Me.cboxRangeType1.TabIndex = 81
        Me.cbRound.BackColor = System.Drawing.Color.Transparent
        Me.cbRound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRound.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRound.Location = New System.Drawing.Point(2, 38)
        Me.cbRound.Name = "cbRound"
        Me.cbRound.Size = New System.Drawing.Size(144, 20)
        Me.cbRound.TabIndex = 80
        Me.cbRound.Text = "Round up"
        Me.cbRound.UseVisualStyleBackColor = False
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Navy
        Me.Label68.Location = New System.Drawing.Point(-1, 6)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(152, 16)
        Me.Label68.TabIndex = 75
        Me.Label68.Text = "Lift or Drop Price by"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lvRangeSel.BackColor = System.Drawing.Color.MistyRose
        Me.lvRangeSel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRangeSel.CheckBoxes = True
        Me.lvRangeSel.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader4})
        Me.lvRangeSel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRangeSel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRangeSel.FullRowSelect = True
        Me.lvRangeSel.GridLines = True
        Me.lvRangeSel.Location = New System.Drawing.Point(154, 30)
        Me.lvRangeSel.MultiSelect = False
        Me.lvRangeSel.Name = "lvRangeSel"
        Me.lvRangeSel.Size = New System.Drawing.Size(193, 120)
        Me.lvRangeSel.TabIndex = 55
        Me.lvRangeSel.UseCompatibleStateImageBehavior = False
        Me.lvRangeSel.View = System.Windows.Forms.View.Details
        Me.ColumnHeader1.Text = "Range"
        Me.ColumnHeader1.Width = 189
        Me.ColumnHeader4.Text = "ID"
        Me.ColumnHeader4.Width = 72
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.rbPerc)
        Me.Panel4.Controls.Add(Me.rbPric)
        Me.Panel4.Location = New System.Drawing.Point(230, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(80, 21)
        Me.Panel4.TabIndex = 79
        Me.rbPerc.AutoSize = True
        Me.rbPerc.Checked = True
        Me.rbPerc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPerc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPerc.ForeColor = System.Drawing.Color.Navy
        Me.rbPerc.Location = New System.Drawing.Point(3, 3)
        Me.rbPerc.Name = "rbPerc"
        Me.rbPerc.Size = New System.Drawing.Size(37, 17)
        Me.rbPerc.TabIndex = 78
        Me.rbPerc.TabStop = True
        Me.rbPerc.Text = "%"
        Me.rbPerc.UseVisualStyleBackColor = True
        Me.rbPric.AutoSize = True
        Me.rbPric.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPric.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPric.ForeColor = System.Drawing.Color.Navy
        Me.rbPric.Location = New System.Drawing.Point(41, 3)
        Me.rbPric.Name = "rbPric"
        Me.rbPric.Size = New System.Drawing.Size(31, 17)
        Me.rbPric.TabIndex = 78
        Me.rbPric.Text = "£"
        Me.rbPric.UseVisualStyleBackColor = True
        Me.rbDrop.BackColor = System.Drawing.Color.Transparent
        Me.rbDrop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDrop.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDrop.Location = New System.Drawing.Point(70, 22)
        Me.rbDrop.Name = "rbDrop"
        Me.rbDrop.Size = New System.Drawing.Size(84, 17)
        Me.rbDrop.TabIndex = 74
        Me.rbDrop.Text = "Drop Price"
        Me.rbDrop.UseVisualStyleBackColor = False
        Me.btRemoveRange.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveRange.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveRange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveRange.Location = New System.Drawing.Point(6, 136)
        Me.btRemoveRange.Name = "btRemoveRange"
        Me.btRemoveRange.Size = New System.Drawing.Size(144, 24)
        Me.btRemoveRange.TabIndex = 77
        Me.btRemoveRange.Text = "Remove Selected"
        Me.btRemoveRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveRange.UseVisualStyleBackColor = False
        Me.NumericUpDown1.BackColor = System.Drawing.Color.Honeydew
        Me.NumericUpDown1.DecimalPlaces = 2
        Me.NumericUpDown1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.NumericUpDown1.Location = New System.Drawing.Point(155, 6)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(72, 21)
        Me.NumericUpDown1.TabIndex = 60
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.rbLift.BackColor = System.Drawing.Color.Transparent
        Me.rbLift.Checked = True
        Me.rbLift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbLift.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLift.Location = New System.Drawing.Point(2, 22)
        Me.rbLift.Name = "rbLift"
        Me.rbLift.Size = New System.Drawing.Size(104, 16)
        Me.rbLift.TabIndex = 74
        Me.rbLift.TabStop = True
        Me.rbLift.Text = "Lift Price"
        Me.rbLift.UseVisualStyleBackColor = False
        Me.ProgressBar2.Location = New System.Drawing.Point(70, 199)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(277, 8)
        Me.ProgressBar2.TabIndex = 73
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 194)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 16)
        Me.Label22.TabIndex = 72
        Me.Label22.Text = "Progress"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAllProdType.BackColor = System.Drawing.Color.Transparent
        Me.btAllProdType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAllProdType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAllProdType.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAllProdType.Location = New System.Drawing.Point(6, 164)
        Me.btAllProdType.Name = "btAllProdType"
        Me.btAllProdType.Size = New System.Drawing.Size(144, 24)
        Me.btAllProdType.TabIndex = 45
        Me.btAllProdType.Text = "Change All Prod Type"
        Me.btAllProdType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAllProdType.UseVisualStyleBackColor = False
        Me.btLiftList.BackColor = System.Drawing.Color.Transparent
        Me.btLiftList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLiftList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLiftList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLiftList.Location = New System.Drawing.Point(6, 108)
        Me.btLiftList.Name = "btLiftList"
        Me.btLiftList.Size = New System.Drawing.Size(144, 24)
        Me.btLiftList.TabIndex = 45
        Me.btLiftList.Text = "Change List By %"
        Me.btLiftList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLiftList.UseVisualStyleBackColor = False
        Me.btLiftCost.BackColor = System.Drawing.Color.Transparent
        Me.btLiftCost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLiftCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLiftCost.Image = CType(resources.GetObject("btLiftCost.Image"), System.Drawing.Image)
        Me.btLiftCost.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLiftCost.Location = New System.Drawing.Point(299, 151)
        Me.btLiftCost.Name = "btLiftCost"
        Me.btLiftCost.Size = New System.Drawing.Size(48, 24)
        Me.btLiftCost.TabIndex = 45
        Me.btLiftCost.Text = "% Cost Price"
        Me.btLiftCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLiftCost.UseVisualStyleBackColor = False
        Me.btLiftCost.Visible = False
    End Sub

End Class
