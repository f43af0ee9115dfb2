<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockTexture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockTexture))
        Me.grdMatTextures = New DevExpress.XtraGrid.GridControl
        Me.grdViewMatTextures = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.spCMatTextures = New DevExpress.XtraEditors.SplitContainerControl
        Me.picMatTexture = New System.Windows.Forms.PictureBox
        Me.imgLB = New DevExpress.XtraEditors.ImageListBoxControl
        Me.imgCollTextures = New DevExpress.Utils.ImageCollection(Me.components)
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.btnLinkMatToText = New DevExpress.XtraEditors.SimpleButton
        Me.chLBMaterials = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.tbContTexture = New DevExpress.XtraTab.XtraTabControl
        Me.tbPgMatText = New DevExpress.XtraTab.XtraTabPage
        Me.tcTextures = New DevExpress.XtraTab.XtraTabControl
        Me.tbTextures = New DevExpress.XtraTab.XtraTabPage
        Me.spCMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.spCTextAdmin = New DevExpress.XtraEditors.SplitContainerControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.chDEFTexture = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.btnDeleteTexture = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.btnAddTextureImage = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.btnClearTexture = New DevExpress.XtraEditors.SimpleButton
        Me.txtTextName = New DevExpress.XtraEditors.TextEdit
        Me.btnAddTexture = New DevExpress.XtraEditors.SimpleButton
        Me.col2 = New DevExpress.XtraEditors.ColorEdit
        Me.col1 = New DevExpress.XtraEditors.ColorEdit
        Me.picTexture = New System.Windows.Forms.PictureBox
        Me.grdTexture = New DevExpress.XtraGrid.GridControl
        Me.grdViewTextures = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtTitle2 = New DevExpress.XtraEditors.TextEdit
        Me.tbStockLabel = New DevExpress.XtraTab.XtraTabPage
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.grdMatTextures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewMatTextures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCMatTextures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCMatTextures.SuspendLayout()
        CType(Me.picMatTexture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCollTextures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLBMaterials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbContTexture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbContTexture.SuspendLayout()
        Me.tbPgMatText.SuspendLayout()
        CType(Me.tcTextures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcTextures.SuspendLayout()
        Me.tbTextures.SuspendLayout()
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCMain.SuspendLayout()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCTextAdmin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCTextAdmin.SuspendLayout()
        CType(Me.chDEFTexture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTextName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.col2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.col1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTexture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTexture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewTextures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdMatTextures
        '
        Me.grdMatTextures.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.grdMatTextures.EmbeddedNavigator.Name = ""
        Me.grdMatTextures.Location = New System.Drawing.Point(0, 0)
        Me.grdMatTextures.MainView = Me.grdViewMatTextures
        Me.grdMatTextures.Name = "grdMatTextures"
        Me.grdMatTextures.Size = New System.Drawing.Size(255, 294)
        Me.grdMatTextures.TabIndex = 0
        Me.grdMatTextures.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewMatTextures})
        '
        'grdViewMatTextures
        '
        Me.grdViewMatTextures.GridControl = Me.grdMatTextures
        Me.grdViewMatTextures.Name = "grdViewMatTextures"
        Me.grdViewMatTextures.OptionsBehavior.Editable = False
        Me.grdViewMatTextures.OptionsView.ShowFooter = True
        Me.grdViewMatTextures.OptionsView.ShowGroupedColumns = True
        Me.grdViewMatTextures.OptionsView.ShowGroupPanel = False
        '
        'spCMatTextures
        '
        Me.spCMatTextures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCMatTextures.Location = New System.Drawing.Point(0, 20)
        Me.spCMatTextures.Name = "spCMatTextures"
        '
        'spCMatTextures.Panel1
        '
        Me.spCMatTextures.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCMatTextures.Panel1.Controls.Add(Me.picMatTexture)
        Me.spCMatTextures.Panel1.Controls.Add(Me.imgLB)
        Me.spCMatTextures.Panel1.Controls.Add(Me.LabelControl2)
        Me.spCMatTextures.Panel1.Controls.Add(Me.btnLinkMatToText)
        Me.spCMatTextures.Panel1.Controls.Add(Me.chLBMaterials)
        Me.spCMatTextures.Panel1.Controls.Add(Me.LabelControl1)
        Me.spCMatTextures.Panel1.Text = "Panel1"
        '
        'spCMatTextures.Panel2
        '
        Me.spCMatTextures.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCMatTextures.Panel2.Controls.Add(Me.grdMatTextures)
        Me.spCMatTextures.Panel2.Text = "Panel2"
        Me.spCMatTextures.Size = New System.Drawing.Size(762, 294)
        Me.spCMatTextures.SplitterPosition = 501
        Me.spCMatTextures.TabIndex = 1
        Me.spCMatTextures.Text = "SplitContainerControl1"
        '
        'picMatTexture
        '
        Me.picMatTexture.Location = New System.Drawing.Point(121, 168)
        Me.picMatTexture.Name = "picMatTexture"
        Me.picMatTexture.Size = New System.Drawing.Size(211, 95)
        Me.picMatTexture.TabIndex = 10
        Me.picMatTexture.TabStop = False
        '
        'imgLB
        '
        Me.imgLB.ImageList = Me.imgCollTextures
        Me.imgLB.Location = New System.Drawing.Point(121, 89)
        Me.imgLB.Name = "imgLB"
        Me.imgLB.Size = New System.Drawing.Size(211, 73)
        Me.imgLB.TabIndex = 9
        '
        'imgCollTextures
        '
        Me.imgCollTextures.ImageStream = CType(resources.GetObject("imgCollTextures.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 89)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "Available Textures"
        '
        'btnLinkMatToText
        '
        Me.btnLinkMatToText.Location = New System.Drawing.Point(121, 269)
        Me.btnLinkMatToText.Name = "btnLinkMatToText"
        Me.btnLinkMatToText.Size = New System.Drawing.Size(211, 23)
        Me.btnLinkMatToText.TabIndex = 2
        Me.btnLinkMatToText.Text = "Add Texture for Material Type"
        '
        'chLBMaterials
        '
        Me.chLBMaterials.CheckOnClick = True
        Me.chLBMaterials.Location = New System.Drawing.Point(121, 3)
        Me.chLBMaterials.Name = "chLBMaterials"
        Me.chLBMaterials.Size = New System.Drawing.Size(211, 73)
        Me.chLBMaterials.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Material Type"
        '
        'tbContTexture
        '
        Me.tbContTexture.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbContTexture.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbContTexture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbContTexture.Location = New System.Drawing.Point(0, 0)
        Me.tbContTexture.Name = "tbContTexture"
        Me.tbContTexture.SelectedTabPage = Me.tbPgMatText
        Me.tbContTexture.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.tbContTexture.Size = New System.Drawing.Size(780, 707)
        Me.tbContTexture.TabIndex = 2
        Me.tbContTexture.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbPgMatText})
        '
        'tbPgMatText
        '
        Me.tbPgMatText.Controls.Add(Me.tcTextures)
        Me.tbPgMatText.Name = "tbPgMatText"
        Me.tbPgMatText.Size = New System.Drawing.Size(771, 698)
        Me.tbPgMatText.Text = "Material Textures"
        '
        'tcTextures
        '
        Me.tcTextures.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tcTextures.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tcTextures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcTextures.Location = New System.Drawing.Point(0, 0)
        Me.tcTextures.Name = "tcTextures"
        Me.tcTextures.SelectedTabPage = Me.tbTextures
        Me.tcTextures.Size = New System.Drawing.Size(771, 698)
        Me.tcTextures.TabIndex = 5
        Me.tcTextures.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbTextures, Me.tbStockLabel})
        '
        'tbTextures
        '
        Me.tbTextures.Controls.Add(Me.spCMain)
        Me.tbTextures.Name = "tbTextures"
        Me.tbTextures.Size = New System.Drawing.Size(762, 668)
        Me.tbTextures.Text = "Textures"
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
        Me.spCMain.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCMain.Panel1.Controls.Add(Me.spCMatTextures)
        Me.spCMain.Panel1.Controls.Add(Me.TextEdit2)
        Me.spCMain.Panel1.Text = "Panel1"
        '
        'spCMain.Panel2
        '
        Me.spCMain.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCMain.Panel2.Controls.Add(Me.spCTextAdmin)
        Me.spCMain.Panel2.Controls.Add(Me.txtTitle2)
        Me.spCMain.Panel2.Text = "Panel2"
        Me.spCMain.Size = New System.Drawing.Size(762, 668)
        Me.spCMain.SplitterPosition = 314
        Me.spCMain.TabIndex = 4
        Me.spCMain.Text = "SplitContainerControl1"
        '
        'TextEdit2
        '
        Me.TextEdit2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit2.EditValue = "Assign Stock Material Texture Image"
        Me.TextEdit2.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.TextEdit2.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.TextEdit2.Properties.ReadOnly = True
        Me.TextEdit2.Size = New System.Drawing.Size(762, 20)
        Me.TextEdit2.TabIndex = 5
        '
        'spCTextAdmin
        '
        Me.spCTextAdmin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCTextAdmin.Location = New System.Drawing.Point(0, 20)
        Me.spCTextAdmin.Name = "spCTextAdmin"
        '
        'spCTextAdmin.Panel1
        '
        Me.spCTextAdmin.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCTextAdmin.Panel1.Controls.Add(Me.LabelControl9)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.chDEFTexture)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.LabelControl3)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.LabelControl8)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.btnDeleteTexture)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.LabelControl4)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.btnAddTextureImage)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.LabelControl7)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.btnClearTexture)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.txtTextName)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.btnAddTexture)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.col2)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.col1)
        Me.spCTextAdmin.Panel1.Controls.Add(Me.picTexture)
        Me.spCTextAdmin.Panel1.Text = "Panel1"
        '
        'spCTextAdmin.Panel2
        '
        Me.spCTextAdmin.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCTextAdmin.Panel2.Controls.Add(Me.grdTexture)
        Me.spCTextAdmin.Panel2.Text = "Panel2"
        Me.spCTextAdmin.Size = New System.Drawing.Size(762, 328)
        Me.spCTextAdmin.SplitterPosition = 501
        Me.spCTextAdmin.TabIndex = 3
        Me.spCTextAdmin.Text = "SplitContainerControl1"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(101, 313)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(252, 13)
        Me.LabelControl9.TabIndex = 21
        Me.LabelControl9.Text = "Please note that images should be 320 x 240"
        '
        'chDEFTexture
        '
        Me.chDEFTexture.Location = New System.Drawing.Point(348, 15)
        Me.chDEFTexture.Name = "chDEFTexture"
        Me.chDEFTexture.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chDEFTexture.Properties.Appearance.Options.UseFont = True
        Me.chDEFTexture.Properties.Caption = "Default Texture"
        Me.chDEFTexture.Size = New System.Drawing.Size(117, 18)
        Me.chDEFTexture.TabIndex = 20
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(3, 15)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Texture Name"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(350, 158)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl8.TabIndex = 19
        Me.LabelControl8.Text = "Font Colour"
        '
        'btnDeleteTexture
        '
        Me.btnDeleteTexture.Location = New System.Drawing.Point(182, 50)
        Me.btnDeleteTexture.Name = "btnDeleteTexture"
        Me.btnDeleteTexture.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteTexture.TabIndex = 14
        Me.btnDeleteTexture.Text = "Del Texture"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(6, 53)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "Texture Image"
        '
        'btnAddTextureImage
        '
        Me.btnAddTextureImage.Location = New System.Drawing.Point(101, 79)
        Me.btnAddTextureImage.Name = "btnAddTextureImage"
        Me.btnAddTextureImage.Size = New System.Drawing.Size(240, 23)
        Me.btnAddTextureImage.TabIndex = 13
        Me.btnAddTextureImage.Text = "Add Image"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(350, 111)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl7.TabIndex = 18
        Me.LabelControl7.Text = "Shading"
        '
        'btnClearTexture
        '
        Me.btnClearTexture.Location = New System.Drawing.Point(266, 50)
        Me.btnClearTexture.Name = "btnClearTexture"
        Me.btnClearTexture.Size = New System.Drawing.Size(75, 23)
        Me.btnClearTexture.TabIndex = 15
        Me.btnClearTexture.Text = "Clear"
        '
        'txtTextName
        '
        Me.txtTextName.Location = New System.Drawing.Point(101, 12)
        Me.txtTextName.Name = "txtTextName"
        Me.txtTextName.Size = New System.Drawing.Size(240, 20)
        Me.txtTextName.TabIndex = 3
        '
        'btnAddTexture
        '
        Me.btnAddTexture.Location = New System.Drawing.Point(101, 50)
        Me.btnAddTexture.Name = "btnAddTexture"
        Me.btnAddTexture.Size = New System.Drawing.Size(75, 23)
        Me.btnAddTexture.TabIndex = 12
        Me.btnAddTexture.Text = "Add Texture"
        '
        'col2
        '
        Me.col2.EditValue = System.Drawing.Color.Empty
        Me.col2.Location = New System.Drawing.Point(350, 177)
        Me.col2.Name = "col2"
        Me.col2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.col2.Size = New System.Drawing.Size(100, 20)
        Me.col2.TabIndex = 17
        Me.col2.Visible = False
        '
        'col1
        '
        Me.col1.EditValue = System.Drawing.Color.Empty
        Me.col1.Location = New System.Drawing.Point(350, 132)
        Me.col1.Name = "col1"
        Me.col1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.col1.Size = New System.Drawing.Size(100, 20)
        Me.col1.TabIndex = 16
        '
        'picTexture
        '
        Me.picTexture.Location = New System.Drawing.Point(101, 111)
        Me.picTexture.Name = "picTexture"
        Me.picTexture.Size = New System.Drawing.Size(240, 183)
        Me.picTexture.TabIndex = 11
        Me.picTexture.TabStop = False
        '
        'grdTexture
        '
        Me.grdTexture.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.grdTexture.EmbeddedNavigator.Name = ""
        Me.grdTexture.Location = New System.Drawing.Point(0, 0)
        Me.grdTexture.MainView = Me.grdViewTextures
        Me.grdTexture.Name = "grdTexture"
        Me.grdTexture.Size = New System.Drawing.Size(255, 328)
        Me.grdTexture.TabIndex = 1
        Me.grdTexture.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewTextures})
        '
        'grdViewTextures
        '
        Me.grdViewTextures.GridControl = Me.grdTexture
        Me.grdViewTextures.Name = "grdViewTextures"
        Me.grdViewTextures.OptionsView.ShowGroupPanel = False
        '
        'txtTitle2
        '
        Me.txtTitle2.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitle2.EditValue = "Texture Maintenance"
        Me.txtTitle2.Location = New System.Drawing.Point(0, 0)
        Me.txtTitle2.Name = "txtTitle2"
        Me.txtTitle2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTitle2.Properties.Appearance.Options.UseFont = True
        Me.txtTitle2.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.txtTitle2.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTitle2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtTitle2.Properties.ReadOnly = True
        Me.txtTitle2.Size = New System.Drawing.Size(762, 20)
        Me.txtTitle2.TabIndex = 4
        '
        'tbStockLabel
        '
        Me.tbStockLabel.Name = "tbStockLabel"
        Me.tbStockLabel.Size = New System.Drawing.Size(762, 667)
        Me.tbStockLabel.Text = "Stock Label"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(277, 48)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton1.TabIndex = 15
        Me.SimpleButton1.Text = "Clear"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(193, 48)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton2.TabIndex = 14
        Me.SimpleButton2.Text = "Del Texture"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(112, 77)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(240, 23)
        Me.SimpleButton3.TabIndex = 13
        Me.SimpleButton3.Text = "Add Image"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(112, 48)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton4.TabIndex = 12
        Me.SimpleButton4.Text = "Add Texture"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(112, 106)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(240, 180)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(112, 10)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(240, 20)
        Me.TextEdit1.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(9, 48)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "Texture Image"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(6, 10)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Texture Name"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(255, 335)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'frmStockTexture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 707)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbContTexture)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockTexture"
        Me.Text = "frmStockTexture"
        CType(Me.grdMatTextures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewMatTextures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spCMatTextures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCMatTextures.ResumeLayout(False)
        CType(Me.picMatTexture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCollTextures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLBMaterials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbContTexture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbContTexture.ResumeLayout(False)
        Me.tbPgMatText.ResumeLayout(False)
        CType(Me.tcTextures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcTextures.ResumeLayout(False)
        Me.tbTextures.ResumeLayout(False)
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCMain.ResumeLayout(False)
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spCTextAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCTextAdmin.ResumeLayout(False)
        CType(Me.chDEFTexture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTextName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.col2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.col1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTexture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTexture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewTextures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdMatTextures As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewMatTextures As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents spCMatTextures As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLinkMatToText As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chLBMaterials As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents imgLB As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents imgCollTextures As DevExpress.Utils.ImageCollection
    Friend WithEvents tbContTexture As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbPgMatText As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents picMatTexture As System.Windows.Forms.PictureBox
    Friend WithEvents spCTextAdmin As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnClearTexture As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteTexture As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddTextureImage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddTexture As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picTexture As System.Windows.Forms.PictureBox
    Friend WithEvents txtTextName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grdTexture As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewTextures As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents spCMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTitle2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents col2 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents col1 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents chDEFTexture As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tcTextures As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbTextures As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbStockLabel As DevExpress.XtraTab.XtraTabPage
End Class
