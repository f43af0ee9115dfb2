<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShortcutPage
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShortcutPage))
        Me.deleteSelectedBtn = New DevExpress.XtraEditors.SimpleButton
        Me.deleteAllBtn = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ListBoxControl1 = New DevExpress.XtraEditors.ListBoxControl
        Me.RecordsetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.previewShortcutBtn = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.ImageListBoxControl1 = New DevExpress.XtraEditors.ImageListBoxControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.editshortcut = New DevExpress.XtraEditors.SimpleButton
        Me.newShortcutBtn = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.previewLbl = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.shortcutNameTxtBox = New DevExpress.XtraEditors.TextEdit
        Me.saveShortcutBtn = New DevExpress.XtraEditors.SimpleButton
        Me.backBtn = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.ListBoxControl2 = New DevExpress.XtraEditors.ListBoxControl
        Me.ListBoxControl3 = New DevExpress.XtraEditors.ListBoxControl
        Me.ListBoxControl4 = New DevExpress.XtraEditors.ListBoxControl
        Me.deleteSelected = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.backbtndeletepanel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.ListBoxControl5 = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.ListBoxControl6 = New DevExpress.XtraEditors.ListBoxControl
        Me.editbtn = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.ImageListBoxControl2 = New DevExpress.XtraEditors.ImageListBoxControl
        Me.ListBoxControl7 = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.shownbtn = New DevExpress.XtraEditors.SimpleButton
        Me.hiddenbtn = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.lblShortCutInfo = New DevExpress.XtraEditors.LabelControl
        Me.btnMoveDown = New DevExpress.XtraEditors.SimpleButton
        Me.btnMoveUp = New DevExpress.XtraEditors.SimpleButton
        Me.ceFore = New DevExpress.XtraEditors.ColorEdit
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecordsetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ImageListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.shortcutNameTxtBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.ListBoxControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.ListBoxControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageListBoxControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.ceFore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        Me.SuspendLayout()
        '
        'deleteSelectedBtn
        '
        Me.deleteSelectedBtn.Image = CType(resources.GetObject("deleteSelectedBtn.Image"), System.Drawing.Image)
        Me.deleteSelectedBtn.Location = New System.Drawing.Point(50, 162)
        Me.deleteSelectedBtn.Name = "deleteSelectedBtn"
        Me.deleteSelectedBtn.Size = New System.Drawing.Size(146, 52)
        Me.deleteSelectedBtn.TabIndex = 1
        Me.deleteSelectedBtn.Text = "Delete a shortcut"
        Me.deleteSelectedBtn.ToolTip = "Click to delete a single shortcut"
        '
        'deleteAllBtn
        '
        Me.deleteAllBtn.Image = CType(resources.GetObject("deleteAllBtn.Image"), System.Drawing.Image)
        Me.deleteAllBtn.Location = New System.Drawing.Point(50, 234)
        Me.deleteAllBtn.Name = "deleteAllBtn"
        Me.deleteAllBtn.Size = New System.Drawing.Size(146, 51)
        Me.deleteAllBtn.TabIndex = 2
        Me.deleteAllBtn.Text = "Delete all shortcuts"
        Me.deleteAllBtn.ToolTip = "Click to delete all saved shortcuts from your desktop for your account "
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'ListBoxControl1
        '
        Me.ListBoxControl1.Items.AddRange(New Object() {"Factory Orders", "Customer Screen", "Graphs and Charts "})
        Me.ListBoxControl1.Location = New System.Drawing.Point(10, 20)
        Me.ListBoxControl1.Name = "ListBoxControl1"
        Me.ListBoxControl1.Size = New System.Drawing.Size(147, 194)
        Me.ListBoxControl1.TabIndex = 5
        '
        'RecordsetBindingSource
        '
        Me.RecordsetBindingSource.DataSource = GetType(ADODB.Recordset)
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(10, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(107, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Current Open Screens"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(163, 3)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl3.TabIndex = 8
        Me.LabelControl3.Text = "Icon List"
        '
        'previewShortcutBtn
        '
        Me.previewShortcutBtn.Image = CType(resources.GetObject("previewShortcutBtn.Image"), System.Drawing.Image)
        Me.previewShortcutBtn.Location = New System.Drawing.Point(52, 239)
        Me.previewShortcutBtn.Name = "previewShortcutBtn"
        Me.previewShortcutBtn.Size = New System.Drawing.Size(150, 42)
        Me.previewShortcutBtn.TabIndex = 9
        Me.previewShortcutBtn.Text = "Preview Shortcut"
        Me.previewShortcutBtn.ToolTip = "Click to preview a shortcut with the desired screen name and icon"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.SimpleButton1)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.ImageListBoxControl1)
        Me.PanelControl1.Controls.Add(Me.previewShortcutBtn)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.ListBoxControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(11, 58)
        Me.PanelControl1.MinimumSize = New System.Drawing.Size(250, 300)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(250, 310)
        Me.PanelControl1.TabIndex = 10
        Me.PanelControl1.Visible = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(52, 286)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(150, 21)
        Me.SimpleButton1.TabIndex = 12
        Me.SimpleButton1.Text = "Back"
        Me.SimpleButton1.ToolTip = "Click to return to the main menu"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(52, 220)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "LabelControl1"
        '
        'ImageListBoxControl1
        '
        Me.ImageListBoxControl1.ImageList = Me.ImageCollection1
        Me.ImageListBoxControl1.Location = New System.Drawing.Point(163, 21)
        Me.ImageListBoxControl1.Name = "ImageListBoxControl1"
        Me.ImageListBoxControl1.Size = New System.Drawing.Size(58, 193)
        Me.ImageListBoxControl1.TabIndex = 10
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.editshortcut)
        Me.PanelControl3.Controls.Add(Me.newShortcutBtn)
        Me.PanelControl3.Controls.Add(Me.deleteSelectedBtn)
        Me.PanelControl3.Controls.Add(Me.deleteAllBtn)
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Location = New System.Drawing.Point(14, 61)
        Me.PanelControl3.MinimumSize = New System.Drawing.Size(250, 300)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(250, 310)
        Me.PanelControl3.TabIndex = 22
        '
        'editshortcut
        '
        Me.editshortcut.Image = CType(resources.GetObject("editshortcut.Image"), System.Drawing.Image)
        Me.editshortcut.Location = New System.Drawing.Point(50, 93)
        Me.editshortcut.Name = "editshortcut"
        Me.editshortcut.Size = New System.Drawing.Size(146, 52)
        Me.editshortcut.TabIndex = 17
        Me.editshortcut.Text = "Edit a shortcut"
        Me.editshortcut.ToolTip = "Click to edit a shortcut"
        '
        'newShortcutBtn
        '
        Me.newShortcutBtn.Image = CType(resources.GetObject("newShortcutBtn.Image"), System.Drawing.Image)
        Me.newShortcutBtn.Location = New System.Drawing.Point(50, 20)
        Me.newShortcutBtn.Name = "newShortcutBtn"
        Me.newShortcutBtn.Size = New System.Drawing.Size(146, 52)
        Me.newShortcutBtn.TabIndex = 11
        Me.newShortcutBtn.Text = "New shortcut"
        Me.newShortcutBtn.ToolTip = "Click to create a new shortcut that will appear on your desktop"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(50, 287)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl6.TabIndex = 16
        Me.LabelControl6.Text = "---"
        Me.LabelControl6.Visible = False
        '
        'PanelControl2
        '
        Me.PanelControl2.AutoSize = True
        Me.PanelControl2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LabelControl15)
        Me.PanelControl2.Controls.Add(Me.previewLbl)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.shortcutNameTxtBox)
        Me.PanelControl2.Controls.Add(Me.saveShortcutBtn)
        Me.PanelControl2.Controls.Add(Me.backBtn)
        Me.PanelControl2.Controls.Add(Me.SimpleButton2)
        Me.PanelControl2.Location = New System.Drawing.Point(17, 47)
        Me.PanelControl2.MinimumSize = New System.Drawing.Size(250, 310)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(250, 310)
        Me.PanelControl2.TabIndex = 11
        Me.PanelControl2.Visible = False
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(65, 128)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(8, 13)
        Me.LabelControl15.TabIndex = 9
        Me.LabelControl15.Text = "--"
        '
        'previewLbl
        '
        Me.previewLbl.Appearance.BackColor = System.Drawing.Color.White
        Me.previewLbl.Appearance.Options.UseBackColor = True
        Me.previewLbl.Appearance.Options.UseTextOptions = True
        Me.previewLbl.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.previewLbl.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.previewLbl.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.previewLbl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.previewLbl.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.TopCenter
        Me.previewLbl.Location = New System.Drawing.Point(89, 43)
        Me.previewLbl.MinimumSize = New System.Drawing.Size(60, 60)
        Me.previewLbl.Name = "previewLbl"
        Me.previewLbl.Size = New System.Drawing.Size(70, 60)
        Me.previewLbl.TabIndex = 6
        Me.previewLbl.Text = "LabelControl5"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(89, 24)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "Preview"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(65, 154)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Shortcut Name"
        '
        'shortcutNameTxtBox
        '
        Me.shortcutNameTxtBox.Location = New System.Drawing.Point(65, 173)
        Me.shortcutNameTxtBox.Name = "shortcutNameTxtBox"
        Me.shortcutNameTxtBox.Properties.MaxLength = 50
        Me.shortcutNameTxtBox.Size = New System.Drawing.Size(129, 20)
        Me.shortcutNameTxtBox.TabIndex = 1
        Me.shortcutNameTxtBox.ToolTip = "Type here to edit the shortcut name (note, this does not affect which form is ope" & _
            "ned)"
        '
        'saveShortcutBtn
        '
        Me.saveShortcutBtn.Image = CType(resources.GetObject("saveShortcutBtn.Image"), System.Drawing.Image)
        Me.saveShortcutBtn.Location = New System.Drawing.Point(65, 208)
        Me.saveShortcutBtn.Name = "saveShortcutBtn"
        Me.saveShortcutBtn.Size = New System.Drawing.Size(129, 42)
        Me.saveShortcutBtn.TabIndex = 2
        Me.saveShortcutBtn.Text = "Save Shortcut"
        Me.saveShortcutBtn.ToolTip = "Click to save the above shortcut to your desktop"
        '
        'backBtn
        '
        Me.backBtn.Image = CType(resources.GetObject("backBtn.Image"), System.Drawing.Image)
        Me.backBtn.Location = New System.Drawing.Point(65, 256)
        Me.backBtn.Name = "backBtn"
        Me.backBtn.Size = New System.Drawing.Size(59, 21)
        Me.backBtn.TabIndex = 3
        Me.backBtn.Text = "Back"
        Me.backBtn.ToolTip = "Click to go back and edit the properties of the shortcut"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(126, 256)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(68, 21)
        Me.SimpleButton2.TabIndex = 8
        Me.SimpleButton2.Text = "Cancel"
        Me.SimpleButton2.ToolTip = "Click to discard the new shortcut "
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 32)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(5)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(868, 600)
        Me.FlowLayoutPanel1.TabIndex = 21
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl7.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(201, 29)
        Me.LabelControl7.TabIndex = 23
        Me.LabelControl7.Text = "Desktop Preview"
        '
        'ListBoxControl2
        '
        Me.ListBoxControl2.Location = New System.Drawing.Point(16, 551)
        Me.ListBoxControl2.Name = "ListBoxControl2"
        Me.ListBoxControl2.Size = New System.Drawing.Size(21, 136)
        Me.ListBoxControl2.TabIndex = 24
        Me.ListBoxControl2.Visible = False
        '
        'ListBoxControl3
        '
        Me.ListBoxControl3.Location = New System.Drawing.Point(43, 551)
        Me.ListBoxControl3.Name = "ListBoxControl3"
        Me.ListBoxControl3.Size = New System.Drawing.Size(21, 136)
        Me.ListBoxControl3.TabIndex = 25
        Me.ListBoxControl3.Visible = False
        '
        'ListBoxControl4
        '
        Me.ListBoxControl4.Location = New System.Drawing.Point(56, 54)
        Me.ListBoxControl4.Name = "ListBoxControl4"
        Me.ListBoxControl4.Size = New System.Drawing.Size(140, 156)
        Me.ListBoxControl4.TabIndex = 0
        '
        'deleteSelected
        '
        Me.deleteSelected.Image = CType(resources.GetObject("deleteSelected.Image"), System.Drawing.Image)
        Me.deleteSelected.Location = New System.Drawing.Point(53, 234)
        Me.deleteSelected.Name = "deleteSelected"
        Me.deleteSelected.Size = New System.Drawing.Size(140, 41)
        Me.deleteSelected.TabIndex = 2
        Me.deleteSelected.Text = "Delete selected"
        Me.deleteSelected.ToolTip = "Click to delete the selected shortcut"
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.LabelControl9)
        Me.PanelControl4.Controls.Add(Me.backbtndeletepanel)
        Me.PanelControl4.Controls.Add(Me.LabelControl8)
        Me.PanelControl4.Controls.Add(Me.deleteSelected)
        Me.PanelControl4.Controls.Add(Me.ListBoxControl4)
        Me.PanelControl4.Location = New System.Drawing.Point(15, 44)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(243, 310)
        Me.PanelControl4.TabIndex = 27
        Me.PanelControl4.Visible = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(53, 213)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl9.TabIndex = 6
        Me.LabelControl9.Text = "LabelControl9"
        '
        'backbtndeletepanel
        '
        Me.backbtndeletepanel.Image = CType(resources.GetObject("backbtndeletepanel.Image"), System.Drawing.Image)
        Me.backbtndeletepanel.Location = New System.Drawing.Point(53, 281)
        Me.backbtndeletepanel.Name = "backbtndeletepanel"
        Me.backbtndeletepanel.Size = New System.Drawing.Size(140, 21)
        Me.backbtndeletepanel.TabIndex = 5
        Me.backbtndeletepanel.Text = "Back"
        Me.backbtndeletepanel.ToolTip = "Click to return to the main menu"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(53, 32)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(122, 13)
        Me.LabelControl8.TabIndex = 4
        Me.LabelControl8.Text = "Select shortcut to delete:"
        '
        'ListBoxControl5
        '
        Me.ListBoxControl5.Location = New System.Drawing.Point(70, 551)
        Me.ListBoxControl5.Name = "ListBoxControl5"
        Me.ListBoxControl5.Size = New System.Drawing.Size(55, 136)
        Me.ListBoxControl5.TabIndex = 26
        Me.ListBoxControl5.Visible = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(138, 557)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(128, 13)
        Me.LabelControl10.TabIndex = 27
        Me.LabelControl10.Text = "dummy lists (never shown)"
        Me.LabelControl10.Visible = False
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl12.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(202, 29)
        Me.LabelControl12.TabIndex = 29
        Me.LabelControl12.Text = "Shortcut Options"
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.LabelControl11)
        Me.PanelControl5.Controls.Add(Me.ListBoxControl6)
        Me.PanelControl5.Controls.Add(Me.editbtn)
        Me.PanelControl5.Controls.Add(Me.SimpleButton3)
        Me.PanelControl5.Location = New System.Drawing.Point(11, 51)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(243, 310)
        Me.PanelControl5.TabIndex = 30
        Me.PanelControl5.Visible = False
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(53, 32)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl11.TabIndex = 1
        Me.LabelControl11.Text = "Select shortcut to edit:"
        '
        'ListBoxControl6
        '
        Me.ListBoxControl6.Location = New System.Drawing.Point(53, 51)
        Me.ListBoxControl6.Name = "ListBoxControl6"
        Me.ListBoxControl6.Size = New System.Drawing.Size(140, 163)
        Me.ListBoxControl6.TabIndex = 0
        '
        'editbtn
        '
        Me.editbtn.Image = CType(resources.GetObject("editbtn.Image"), System.Drawing.Image)
        Me.editbtn.Location = New System.Drawing.Point(53, 220)
        Me.editbtn.Name = "editbtn"
        Me.editbtn.Size = New System.Drawing.Size(140, 40)
        Me.editbtn.TabIndex = 2
        Me.editbtn.Text = "Edit shortcut"
        Me.editbtn.ToolTip = "Click to edit the chosen shortcut"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(53, 266)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(140, 21)
        Me.SimpleButton3.TabIndex = 6
        Me.SimpleButton3.Text = "Back"
        Me.SimpleButton3.ToolTip = "Click to return to the main menu"
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.LabelControl16)
        Me.PanelControl6.Controls.Add(Me.LabelControl14)
        Me.PanelControl6.Controls.Add(Me.LabelControl13)
        Me.PanelControl6.Controls.Add(Me.SimpleButton4)
        Me.PanelControl6.Controls.Add(Me.SimpleButton5)
        Me.PanelControl6.Controls.Add(Me.SimpleButton6)
        Me.PanelControl6.Controls.Add(Me.TextEdit1)
        Me.PanelControl6.Controls.Add(Me.ImageListBoxControl2)
        Me.PanelControl6.Location = New System.Drawing.Point(8, 58)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(250, 307)
        Me.PanelControl6.TabIndex = 31
        Me.PanelControl6.Visible = False
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LabelControl16.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl16.Location = New System.Drawing.Point(67, 93)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(129, 23)
        Me.LabelControl16.TabIndex = 18
        Me.LabelControl16.Text = "--"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(67, 122)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl14.TabIndex = 17
        Me.LabelControl14.Text = "Change name"
        '
        'LabelControl13
        '
        Me.LabelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl13.Location = New System.Drawing.Point(45, 18)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(142, 13)
        Me.LabelControl13.TabIndex = 16
        Me.LabelControl13.Text = "Change image (click to select)"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Image = CType(resources.GetObject("SimpleButton4.Image"), System.Drawing.Image)
        Me.SimpleButton4.Location = New System.Drawing.Point(67, 173)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(129, 42)
        Me.SimpleButton4.TabIndex = 13
        Me.SimpleButton4.Text = "Save Shortcut"
        Me.SimpleButton4.ToolTip = "Click to save the above shortcut to your desktop"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Image = CType(resources.GetObject("SimpleButton5.Image"), System.Drawing.Image)
        Me.SimpleButton5.Location = New System.Drawing.Point(67, 221)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(59, 21)
        Me.SimpleButton5.TabIndex = 14
        Me.SimpleButton5.Text = "Back"
        Me.SimpleButton5.ToolTip = "Click to go back and choose which shortcut you would like to edit"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Image = CType(resources.GetObject("SimpleButton6.Image"), System.Drawing.Image)
        Me.SimpleButton6.Location = New System.Drawing.Point(128, 221)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(68, 21)
        Me.SimpleButton6.TabIndex = 15
        Me.SimpleButton6.Text = "Cancel"
        Me.SimpleButton6.ToolTip = "Click to discard the changes to the shortcut "
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(67, 141)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.MaxLength = 50
        Me.TextEdit1.Size = New System.Drawing.Size(129, 20)
        Me.TextEdit1.TabIndex = 12
        '
        'ImageListBoxControl2
        '
        Me.ImageListBoxControl2.ImageList = Me.ImageCollection1
        Me.ImageListBoxControl2.Location = New System.Drawing.Point(96, 37)
        Me.ImageListBoxControl2.Name = "ImageListBoxControl2"
        Me.ImageListBoxControl2.Size = New System.Drawing.Size(58, 38)
        Me.ImageListBoxControl2.TabIndex = 11
        '
        'ListBoxControl7
        '
        Me.ListBoxControl7.Location = New System.Drawing.Point(136, 581)
        Me.ListBoxControl7.Name = "ListBoxControl7"
        Me.ListBoxControl7.Size = New System.Drawing.Size(118, 54)
        Me.ListBoxControl7.TabIndex = 32
        Me.ListBoxControl7.Visible = False
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(25, 385)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(210, 16)
        Me.LabelControl17.TabIndex = 33
        Me.LabelControl17.Text = "Desktop shortcuts are currently"
        '
        'shownbtn
        '
        Me.shownbtn.Location = New System.Drawing.Point(160, 408)
        Me.shownbtn.Name = "shownbtn"
        Me.shownbtn.Size = New System.Drawing.Size(73, 24)
        Me.shownbtn.TabIndex = 35
        Me.shownbtn.Text = "Shown"
        '
        'hiddenbtn
        '
        Me.hiddenbtn.Location = New System.Drawing.Point(160, 408)
        Me.hiddenbtn.Name = "hiddenbtn"
        Me.hiddenbtn.Size = New System.Drawing.Size(75, 24)
        Me.hiddenbtn.TabIndex = 36
        Me.hiddenbtn.Text = "Hidden"
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.lblShortCutInfo)
        Me.PanelControl7.Controls.Add(Me.btnMoveDown)
        Me.PanelControl7.Controls.Add(Me.btnMoveUp)
        Me.PanelControl7.Controls.Add(Me.ceFore)
        Me.PanelControl7.Controls.Add(Me.LabelControl18)
        Me.PanelControl7.Controls.Add(Me.hiddenbtn)
        Me.PanelControl7.Controls.Add(Me.shownbtn)
        Me.PanelControl7.Controls.Add(Me.LabelControl17)
        Me.PanelControl7.Controls.Add(Me.ListBoxControl7)
        Me.PanelControl7.Controls.Add(Me.LabelControl12)
        Me.PanelControl7.Controls.Add(Me.LabelControl10)
        Me.PanelControl7.Controls.Add(Me.ListBoxControl5)
        Me.PanelControl7.Controls.Add(Me.ListBoxControl3)
        Me.PanelControl7.Controls.Add(Me.ListBoxControl2)
        Me.PanelControl7.Controls.Add(Me.PanelControl6)
        Me.PanelControl7.Controls.Add(Me.PanelControl1)
        Me.PanelControl7.Controls.Add(Me.PanelControl5)
        Me.PanelControl7.Controls.Add(Me.PanelControl4)
        Me.PanelControl7.Controls.Add(Me.PanelControl3)
        Me.PanelControl7.Controls.Add(Me.PanelControl2)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(279, 635)
        Me.PanelControl7.TabIndex = 37
        '
        'lblShortCutInfo
        '
        Me.lblShortCutInfo.Appearance.Options.UseTextOptions = True
        Me.lblShortCutInfo.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblShortCutInfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblShortCutInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblShortCutInfo.Location = New System.Drawing.Point(8, 482)
        Me.lblShortCutInfo.Name = "lblShortCutInfo"
        Me.lblShortCutInfo.Size = New System.Drawing.Size(106, 69)
        Me.lblShortCutInfo.TabIndex = 47
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Location = New System.Drawing.Point(120, 512)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(115, 24)
        Me.btnMoveDown.TabIndex = 46
        Me.btnMoveDown.Text = "Move Shortcut Down"
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Location = New System.Drawing.Point(120, 482)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(115, 24)
        Me.btnMoveUp.TabIndex = 45
        Me.btnMoveUp.Text = "Move Shortcut Up"
        '
        'ceFore
        '
        Me.ceFore.EditValue = System.Drawing.Color.Black
        Me.ceFore.Location = New System.Drawing.Point(187, 447)
        Me.ceFore.Name = "ceFore"
        Me.ceFore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceFore.Properties.Appearance.Options.UseFont = True
        Me.ceFore.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ceFore.Properties.ShowSystemColors = False
        Me.ceFore.Size = New System.Drawing.Size(48, 29)
        Me.ceFore.TabIndex = 44
        Me.ceFore.TabStop = False
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(25, 452)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(140, 16)
        Me.LabelControl18.TabIndex = 37
        Me.LabelControl18.Text = "Shortcut Label Colour"
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelControl8.Controls.Add(Me.LabelControl7)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl8.Location = New System.Drawing.Point(279, 0)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(874, 635)
        Me.PanelControl8.TabIndex = 38
        '
        'frmShortcutPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1153, 635)
        Me.Controls.Add(Me.PanelControl8)
        Me.Controls.Add(Me.PanelControl7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmShortcutPage"
        Me.ShowInTaskbar = False
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecordsetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.ImageListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.shortcutNameTxtBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.ListBoxControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.ListBoxControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageListBoxControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        CType(Me.ceFore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents deleteSelectedBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents deleteAllBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ListBoxControl1 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents previewShortcutBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents saveShortcutBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents shortcutNameTxtBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents newShortcutBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents backBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents previewLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ImageListBoxControl1 As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RecordsetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl2 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents ListBoxControl3 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents deleteSelected As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ListBoxControl4 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents backbtndeletepanel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ListBoxControl5 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents editshortcut As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents editbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl6 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ImageListBoxControl2 As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl7 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents shownbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents hiddenbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceFore As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents btnMoveDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMoveUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblShortCutInfo As DevExpress.XtraEditors.LabelControl
End Class
