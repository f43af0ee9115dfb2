<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockStructure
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
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.zoomBar = New DevExpress.XtraEditors.TrackBarControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.workSize = New DevExpress.XtraEditors.ZoomTrackBarControl
        Me.btnRecentre = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.xplodeBar = New DevExpress.XtraEditors.TrackBarControl
        Me.btnWTypes = New DevExpress.XtraEditors.SimpleButton
        Me.txtWeight = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.btnReset = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.rgSoldInTypes = New DevExpress.XtraEditors.RadioGroup
        Me.btnRemImage = New DevExpress.XtraEditors.SimpleButton
        Me.lblNoImage = New System.Windows.Forms.Label
        Me.btnAddPic = New DevExpress.XtraEditors.SimpleButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtZ = New DevExpress.XtraEditors.TextEdit
        Me.txtY = New DevExpress.XtraEditors.TextEdit
        Me.txtX = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cbHanding = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cbMatType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.AgCanvas3D1 = New agCanvas3D
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCMain.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.zoomBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zoomBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.workSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.workSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xplodeBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xplodeBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgSoldInTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbHanding.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbMatType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.spCMain.Panel1.Controls.Add(Me.SplitContainerControl1)
        Me.spCMain.Panel1.Text = "Panel1"
        Me.spCMain.Panel2.Text = "Panel2"
        Me.spCMain.Size = New System.Drawing.Size(590, 601)
        Me.spCMain.SplitterPosition = 329
        Me.spCMain.TabIndex = 1
        Me.spCMain.Text = "SplitContainerControl1"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnWTypes)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtWeight)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl10)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnReset)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.TextEdit1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl7)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.rgSoldInTypes)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnRemImage)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblNoImage)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnAddPic)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtZ)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtY)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtX)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl6)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl5)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl4)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl2)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.cbHanding)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.cbMatType)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(590, 329)
        Me.SplitContainerControl1.SplitterPosition = 224
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.zoomBar)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.LabelControl8)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.LabelControl9)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.PictureEdit1)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(224, 329)
        Me.SplitContainerControl2.SplitterPosition = 38
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'zoomBar
        '
        Me.zoomBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zoomBar.EditValue = 1
        Me.zoomBar.Location = New System.Drawing.Point(0, 13)
        Me.zoomBar.Name = "zoomBar"
        Me.zoomBar.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.zoomBar.Properties.Maximum = 20
        Me.zoomBar.Properties.Minimum = 1
        Me.zoomBar.Properties.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.zoomBar.Size = New System.Drawing.Size(45, 303)
        Me.zoomBar.TabIndex = 3
        Me.zoomBar.Value = 1
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelControl8.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.LabelControl8.Location = New System.Drawing.Point(0, 316)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl8.TabIndex = 144
        Me.LabelControl8.Text = "In"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl9.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl9.LineLocation = DevExpress.XtraEditors.LineLocation.Center
        Me.LabelControl9.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl9.TabIndex = 145
        Me.LabelControl9.Text = "Out"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.AgCanvas3D1)
        Me.PanelControl2.Controls.Add(Me.TextEdit3)
        Me.PanelControl2.Controls.Add(Me.workSize)
        Me.PanelControl2.Controls.Add(Me.btnRecentre)
        Me.PanelControl2.Controls.Add(Me.TextEdit2)
        Me.PanelControl2.Controls.Add(Me.xplodeBar)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(180, 329)
        Me.PanelControl2.TabIndex = 145
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.Resources.WoodGrainAcross
        Me.PictureEdit1.Location = New System.Drawing.Point(37, 42)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Size = New System.Drawing.Size(100, 96)
        Me.PictureEdit1.TabIndex = 0
        Me.PictureEdit1.Visible = False
        '
        'TextEdit3
        '
        Me.TextEdit3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit3.EditValue = "Line Thickness"
        Me.TextEdit3.Location = New System.Drawing.Point(0, 207)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.TextEdit3.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit3.Properties.ReadOnly = True
        Me.TextEdit3.Size = New System.Drawing.Size(180, 18)
        Me.TextEdit3.TabIndex = 146
        '
        'workSize
        '
        Me.workSize.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.workSize.EditValue = 2
        Me.workSize.Location = New System.Drawing.Point(0, 225)
        Me.workSize.Name = "workSize"
        Me.workSize.Properties.LargeChange = 1
        Me.workSize.Properties.Minimum = 2
        Me.workSize.Properties.ScrollThumbStyle = DevExpress.XtraEditors.Repository.ScrollThumbStyle.ArrowDownRight
        Me.workSize.Size = New System.Drawing.Size(180, 18)
        Me.workSize.TabIndex = 145
        Me.workSize.Value = 2
        '
        'btnRecentre
        '
        Me.btnRecentre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRecentre.Location = New System.Drawing.Point(0, 243)
        Me.btnRecentre.Name = "btnRecentre"
        Me.btnRecentre.Size = New System.Drawing.Size(180, 23)
        Me.btnRecentre.TabIndex = 144
        Me.btnRecentre.Text = "Recenter"
        '
        'TextEdit2
        '
        Me.TextEdit2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit2.EditValue = "Explode Components"
        Me.TextEdit2.Location = New System.Drawing.Point(0, 266)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.TextEdit2.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit2.Properties.ReadOnly = True
        Me.TextEdit2.Size = New System.Drawing.Size(180, 18)
        Me.TextEdit2.TabIndex = 2
        '
        'xplodeBar
        '
        Me.xplodeBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.xplodeBar.EditValue = 1
        Me.xplodeBar.Location = New System.Drawing.Point(0, 284)
        Me.xplodeBar.Name = "xplodeBar"
        Me.xplodeBar.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.xplodeBar.Properties.Maximum = 5
        Me.xplodeBar.Properties.Minimum = 1
        Me.xplodeBar.Size = New System.Drawing.Size(180, 45)
        Me.xplodeBar.TabIndex = 1
        Me.xplodeBar.Value = 1
        '
        'btnWTypes
        '
        Me.btnWTypes.Location = New System.Drawing.Point(292, 225)
        Me.btnWTypes.Name = "btnWTypes"
        Me.btnWTypes.Size = New System.Drawing.Size(98, 23)
        Me.btnWTypes.TabIndex = 4
        Me.btnWTypes.Text = "Setup Work Types"
        Me.btnWTypes.Visible = False
        '
        'txtWeight
        '
        Me.txtWeight.Location = New System.Drawing.Point(9, 135)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtWeight.Properties.MaxLength = 10
        Me.txtWeight.Size = New System.Drawing.Size(100, 20)
        Me.txtWeight.TabIndex = 147
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(9, 116)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl10.TabIndex = 146
        Me.LabelControl10.Text = "Weight (grams)"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(9, 280)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(116, 23)
        Me.btnReset.TabIndex = 144
        Me.btnReset.Text = "Reload Screen"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(282, 225)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit1.TabIndex = 143
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(9, 255)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl7.TabIndex = 142
        Me.LabelControl7.Text = "Sold In"
        '
        'rgSoldInTypes
        '
        Me.rgSoldInTypes.Location = New System.Drawing.Point(54, 248)
        Me.rgSoldInTypes.Name = "rgSoldInTypes"
        Me.rgSoldInTypes.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgSoldInTypes.Properties.Appearance.Options.UseBackColor = True
        Me.rgSoldInTypes.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgSoldInTypes.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Each", "Each"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Lengths", "Lengths"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Area", "Area")})
        Me.rgSoldInTypes.Size = New System.Drawing.Size(232, 25)
        Me.rgSoldInTypes.TabIndex = 141
        '
        'btnRemImage
        '
        Me.btnRemImage.Location = New System.Drawing.Point(150, 192)
        Me.btnRemImage.Name = "btnRemImage"
        Me.btnRemImage.Size = New System.Drawing.Size(232, 23)
        Me.btnRemImage.TabIndex = 140
        Me.btnRemImage.Text = "Clear Picture From Stock Item"
        '
        'lblNoImage
        '
        Me.lblNoImage.BackColor = System.Drawing.Color.White
        Me.lblNoImage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoImage.ForeColor = System.Drawing.Color.DimGray
        Me.lblNoImage.Location = New System.Drawing.Point(198, 59)
        Me.lblNoImage.Name = "lblNoImage"
        Me.lblNoImage.Size = New System.Drawing.Size(136, 32)
        Me.lblNoImage.TabIndex = 139
        Me.lblNoImage.Text = "No Image Available"
        Me.lblNoImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoImage.Visible = False
        '
        'btnAddPic
        '
        Me.btnAddPic.Location = New System.Drawing.Point(150, 166)
        Me.btnAddPic.Name = "btnAddPic"
        Me.btnAddPic.Size = New System.Drawing.Size(232, 23)
        Me.btnAddPic.TabIndex = 13
        Me.btnAddPic.Text = "Add/Amend Picture"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(150, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(232, 149)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'txtZ
        '
        Me.txtZ.Location = New System.Drawing.Point(25, 90)
        Me.txtZ.Name = "txtZ"
        Me.txtZ.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtZ.Size = New System.Drawing.Size(100, 20)
        Me.txtZ.TabIndex = 11
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(25, 56)
        Me.txtY.Name = "txtY"
        Me.txtY.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtY.Size = New System.Drawing.Size(100, 20)
        Me.txtY.TabIndex = 10
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(25, 26)
        Me.txtX.Name = "txtX"
        Me.txtX.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtX.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtX.Size = New System.Drawing.Size(100, 20)
        Me.txtX.TabIndex = 9
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(9, 93)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl6.TabIndex = 8
        Me.LabelControl6.Text = "Z:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(9, 59)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Y:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(9, 29)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "X:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(9, 10)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(100, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "Dimensions (mm)"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(9, 161)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Handing"
        '
        'cbHanding
        '
        Me.cbHanding.AllowDrop = True
        Me.cbHanding.Location = New System.Drawing.Point(9, 180)
        Me.cbHanding.Name = "cbHanding"
        Me.cbHanding.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbHanding.Size = New System.Drawing.Size(116, 20)
        Me.cbHanding.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(9, 206)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Material Type"
        '
        'cbMatType
        '
        Me.cbMatType.AllowDrop = True
        Me.cbMatType.Location = New System.Drawing.Point(9, 222)
        Me.cbMatType.Name = "cbMatType"
        Me.cbMatType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbMatType.Size = New System.Drawing.Size(116, 20)
        Me.cbMatType.TabIndex = 0
        '
        'AgCanvas3D1
        '
        Me.AgCanvas3D1.BarsVisible = False
        Me.AgCanvas3D1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AgCanvas3D1.DebugMode = False
        Me.AgCanvas3D1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AgCanvas3D1.DrawNumbers = False
        Me.AgCanvas3D1.Location = New System.Drawing.Point(0, 0)
        Me.AgCanvas3D1.Name = "AgCanvas3D1"
        Me.AgCanvas3D1.RenderIn3D = True
        Me.AgCanvas3D1.ShowEmptySlots = True
        Me.AgCanvas3D1.Size = New System.Drawing.Size(180, 207)
        Me.AgCanvas3D1.TabIndex = 0
        Me.AgCanvas3D1.Textured = True
        '
        'frmStockStructure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 601)
        Me.ControlBox = False
        Me.Controls.Add(Me.spCMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockStructure"
        Me.Text = "frmStockStructure"
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCMain.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.zoomBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zoomBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.workSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.workSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xplodeBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xplodeBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgSoldInTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbHanding.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbMatType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents AgCanvas3D1 As agCanvas3D
    Friend WithEvents spCMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbHanding As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbMatType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnWTypes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtZ As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAddPic As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblNoImage As System.Windows.Forms.Label
    Friend WithEvents btnRemImage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgSoldInTypes As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents xplodeBar As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents zoomBar As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRecentre As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWeight As DevExpress.XtraEditors.TextEdit
    Friend WithEvents workSize As DevExpress.XtraEditors.ZoomTrackBarControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
End Class
