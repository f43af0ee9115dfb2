<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHRTimeAndAttendance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHRTimeAndAttendance))
        Me.gridAttend = New DevExpress.XtraGrid.GridControl()
        Me.gridviewAttend = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.repoPic = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.repoTime = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tabAttend = New DevExpress.XtraTab.XtraTabControl()
        Me.tabpageCurrent = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.tabpageMovements = New DevExpress.XtraTab.XtraTabPage()
        Me.gridMovement = New DevExpress.XtraGrid.GridControl()
        Me.gridviewMovement = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.bttnClear = New DevExpress.XtraEditors.SimpleButton()
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bttnFilter = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.comboStatus = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.comboDepts = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.timeeditTo = New DevExpress.XtraEditors.TimeEdit()
        Me.dateeditTo = New DevExpress.XtraEditors.DateEdit()
        Me.timeeditFrom = New DevExpress.XtraEditors.TimeEdit()
        Me.dateeditFrom = New DevExpress.XtraEditors.DateEdit()
        Me.comboStaff = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.timerSign = New System.Windows.Forms.Timer(Me.components)
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl()
        CType(Me.gridAttend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewAttend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAttend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAttend.SuspendLayout()
        Me.tabpageCurrent.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpageMovements.SuspendLayout()
        CType(Me.gridMovement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewMovement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDepts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeeditTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateeditTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateeditTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeeditFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateeditFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateeditFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboStaff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridAttend
        '
        Me.gridAttend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridAttend.EmbeddedNavigator.Name = ""
        Me.gridAttend.Enabled = False
        Me.gridAttend.Location = New System.Drawing.Point(0, 0)
        Me.gridAttend.MainView = Me.gridviewAttend
        Me.gridAttend.Name = "gridAttend"
        Me.gridAttend.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repoPic, Me.repoTime})
        Me.gridAttend.Size = New System.Drawing.Size(841, 404)
        Me.gridAttend.TabIndex = 0
        Me.gridAttend.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewAttend})
        '
        'gridviewAttend
        '
        Me.gridviewAttend.FocusedCardTopFieldIndex = 0
        Me.gridviewAttend.GridControl = Me.gridAttend
        Me.gridviewAttend.Name = "gridviewAttend"
        Me.gridviewAttend.OptionsBehavior.Editable = False
        Me.gridviewAttend.OptionsBehavior.FieldAutoHeight = True
        Me.gridviewAttend.OptionsView.ShowFieldCaptions = False
        Me.gridviewAttend.OptionsView.ShowLines = False
        Me.gridviewAttend.OptionsView.ShowQuickCustomizeButton = False
        Me.gridviewAttend.VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Auto
        '
        'repoPic
        '
        Me.repoPic.Name = "repoPic"
        '
        'repoTime
        '
        Me.repoTime.AutoHeight = False
        Me.repoTime.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repoTime.Name = "repoTime"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(150, 138)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'tabAttend
        '
        Me.tabAttend.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabAttend.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabAttend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAttend.Location = New System.Drawing.Point(0, 0)
        Me.tabAttend.Name = "tabAttend"
        Me.tabAttend.SelectedTabPage = Me.tabpageCurrent
        Me.tabAttend.Size = New System.Drawing.Size(850, 500)
        Me.tabAttend.TabIndex = 1
        Me.tabAttend.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageCurrent, Me.tabpageMovements})
        '
        'tabpageCurrent
        '
        Me.tabpageCurrent.Controls.Add(Me.gridAttend)
        Me.tabpageCurrent.Controls.Add(Me.PanelControl2)
        Me.tabpageCurrent.Name = "tabpageCurrent"
        Me.tabpageCurrent.Size = New System.Drawing.Size(841, 469)
        Me.tabpageCurrent.Text = "Current Staff"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LabelControl16)
        Me.PanelControl2.Controls.Add(Me.PanelControl10)
        Me.PanelControl2.Controls.Add(Me.LabelControl15)
        Me.PanelControl2.Controls.Add(Me.LabelControl14)
        Me.PanelControl2.Controls.Add(Me.LabelControl13)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.LabelControl11)
        Me.PanelControl2.Controls.Add(Me.LabelControl10)
        Me.PanelControl2.Controls.Add(Me.LabelControl9)
        Me.PanelControl2.Controls.Add(Me.PanelControl8)
        Me.PanelControl2.Controls.Add(Me.PanelControl9)
        Me.PanelControl2.Controls.Add(Me.PanelControl5)
        Me.PanelControl2.Controls.Add(Me.PanelControl7)
        Me.PanelControl2.Controls.Add(Me.PanelControl6)
        Me.PanelControl2.Controls.Add(Me.PanelControl4)
        Me.PanelControl2.Controls.Add(Me.PanelControl3)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 404)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(841, 65)
        Me.PanelControl2.TabIndex = 1
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(305, 45)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl15.TabIndex = 15
        Me.LabelControl15.Text = "Holiday"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(523, 45)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl14.TabIndex = 14
        Me.LabelControl14.Text = "Maternity/Paternity"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(87, 45)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl13.TabIndex = 13
        Me.LabelControl13.Text = "Training"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(87, 11)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl12.TabIndex = 12
        Me.LabelControl12.Text = "Signed In"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(523, 11)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(21, 13)
        Me.LabelControl11.TabIndex = 11
        Me.LabelControl11.Text = "Late"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(741, 11)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl10.TabIndex = 10
        Me.LabelControl10.Text = "Illness"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(305, 11)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(108, 13)
        Me.LabelControl9.TabIndex = 9
        Me.LabelControl9.Text = "Unauthorised Absence"
        '
        'PanelControl8
        '
        Me.PanelControl8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelControl8.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl8.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl8.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.PanelControl8.Appearance.Options.UseBackColor = True
        Me.PanelControl8.Appearance.Options.UseBorderColor = True
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.PanelControl8.Location = New System.Drawing.Point(445, 40)
        Me.PanelControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl8.LookAndFeel.UseWindowsXPTheme = True
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(72, 19)
        Me.PanelControl8.TabIndex = 8
        '
        'PanelControl9
        '
        Me.PanelControl9.Appearance.BackColor = System.Drawing.Color.Blue
        Me.PanelControl9.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl9.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl9.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.PanelControl9.Appearance.Options.UseBackColor = True
        Me.PanelControl9.Appearance.Options.UseBorderColor = True
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.PanelControl9.Location = New System.Drawing.Point(227, 40)
        Me.PanelControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl9.LookAndFeel.UseWindowsXPTheme = True
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(72, 19)
        Me.PanelControl9.TabIndex = 7
        '
        'PanelControl5
        '
        Me.PanelControl5.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelControl5.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl5.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl5.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.PanelControl5.Appearance.Options.UseBackColor = True
        Me.PanelControl5.Appearance.Options.UseBorderColor = True
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.PanelControl5.Location = New System.Drawing.Point(9, 40)
        Me.PanelControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl5.LookAndFeel.UseWindowsXPTheme = True
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(72, 19)
        Me.PanelControl5.TabIndex = 6
        '
        'PanelControl7
        '
        Me.PanelControl7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelControl7.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl7.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl7.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.PanelControl7.Appearance.Options.UseBackColor = True
        Me.PanelControl7.Appearance.Options.UseBorderColor = True
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.PanelControl7.Location = New System.Drawing.Point(9, 6)
        Me.PanelControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl7.LookAndFeel.UseWindowsXPTheme = True
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(72, 19)
        Me.PanelControl7.TabIndex = 3
        '
        'PanelControl6
        '
        Me.PanelControl6.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.PanelControl6.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl6.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl6.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.PanelControl6.Appearance.Options.UseBackColor = True
        Me.PanelControl6.Appearance.Options.UseBorderColor = True
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.PanelControl6.Location = New System.Drawing.Point(663, 6)
        Me.PanelControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl6.LookAndFeel.UseWindowsXPTheme = True
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(72, 19)
        Me.PanelControl6.TabIndex = 5
        '
        'PanelControl4
        '
        Me.PanelControl4.Appearance.BackColor = System.Drawing.Color.Gray
        Me.PanelControl4.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl4.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl4.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.PanelControl4.Appearance.Options.UseBackColor = True
        Me.PanelControl4.Appearance.Options.UseBorderColor = True
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.PanelControl4.Location = New System.Drawing.Point(445, 6)
        Me.PanelControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl4.LookAndFeel.UseWindowsXPTheme = True
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(72, 19)
        Me.PanelControl4.TabIndex = 4
        '
        'PanelControl3
        '
        Me.PanelControl3.Appearance.BackColor = System.Drawing.Color.Red
        Me.PanelControl3.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl3.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl3.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.PanelControl3.Appearance.Options.UseBackColor = True
        Me.PanelControl3.Appearance.Options.UseBorderColor = True
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.PanelControl3.Location = New System.Drawing.Point(227, 6)
        Me.PanelControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl3.LookAndFeel.UseWindowsXPTheme = True
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(72, 19)
        Me.PanelControl3.TabIndex = 2
        '
        'tabpageMovements
        '
        Me.tabpageMovements.Controls.Add(Me.gridMovement)
        Me.tabpageMovements.Controls.Add(Me.PanelControl1)
        Me.tabpageMovements.Name = "tabpageMovements"
        Me.tabpageMovements.Size = New System.Drawing.Size(841, 469)
        Me.tabpageMovements.Text = "Staff Movements"
        '
        'gridMovement
        '
        Me.gridMovement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMovement.EmbeddedNavigator.Name = ""
        Me.gridMovement.Location = New System.Drawing.Point(0, 0)
        Me.gridMovement.MainView = Me.gridviewMovement
        Me.gridMovement.Name = "gridMovement"
        Me.gridMovement.Size = New System.Drawing.Size(618, 469)
        Me.gridMovement.TabIndex = 1
        Me.gridMovement.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewMovement})
        '
        'gridviewMovement
        '
        Me.gridviewMovement.GridControl = Me.gridMovement
        Me.gridviewMovement.Name = "gridviewMovement"
        Me.gridviewMovement.OptionsBehavior.Editable = False
        Me.gridviewMovement.OptionsView.ShowGroupPanel = False
        Me.gridviewMovement.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.bttnClear)
        Me.PanelControl1.Controls.Add(Me.bttnFilter)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.comboStatus)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.comboDepts)
        Me.PanelControl1.Controls.Add(Me.timeeditTo)
        Me.PanelControl1.Controls.Add(Me.dateeditTo)
        Me.PanelControl1.Controls.Add(Me.timeeditFrom)
        Me.PanelControl1.Controls.Add(Me.dateeditFrom)
        Me.PanelControl1.Controls.Add(Me.comboStaff)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl1.Location = New System.Drawing.Point(618, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(223, 469)
        Me.PanelControl1.TabIndex = 0
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(67, 3)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl8.TabIndex = 36
        Me.LabelControl8.Text = "Filter Options"
        '
        'bttnClear
        '
        Me.bttnClear.ImageIndex = 1
        Me.bttnClear.ImageList = Me.ImageCollection2
        Me.bttnClear.Location = New System.Drawing.Point(112, 426)
        Me.bttnClear.Name = "bttnClear"
        Me.bttnClear.Size = New System.Drawing.Size(100, 37)
        Me.bttnClear.TabIndex = 35
        Me.bttnClear.Text = "Clear Filters"
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bttnFilter
        '
        Me.bttnFilter.ImageIndex = 0
        Me.bttnFilter.ImageList = Me.ImageCollection2
        Me.bttnFilter.Location = New System.Drawing.Point(6, 426)
        Me.bttnFilter.Name = "bttnFilter"
        Me.bttnFilter.Size = New System.Drawing.Size(100, 37)
        Me.bttnFilter.TabIndex = 34
        Me.bttnFilter.Text = "Filter"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(6, 304)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(41, 14)
        Me.LabelControl7.TabIndex = 33
        Me.LabelControl7.Text = "Status"
        '
        'comboStatus
        '
        Me.comboStatus.Location = New System.Drawing.Point(6, 324)
        Me.comboStatus.Name = "comboStatus"
        Me.comboStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboStatus.Properties.Items.AddRange(New Object() {"IN", "OUT"})
        Me.comboStatus.Size = New System.Drawing.Size(100, 20)
        Me.comboStatus.TabIndex = 32
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(6, 180)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(62, 14)
        Me.LabelControl6.TabIndex = 31
        Me.LabelControl6.Text = "Time From"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(109, 180)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(63, 14)
        Me.LabelControl5.TabIndex = 30
        Me.LabelControl5.Text = "Date From"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(6, 242)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(47, 14)
        Me.LabelControl4.TabIndex = 29
        Me.LabelControl4.Text = "Time To"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(6, 56)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(84, 14)
        Me.LabelControl2.TabIndex = 28
        Me.LabelControl2.Text = "Staff Member"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(6, 118)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(74, 14)
        Me.LabelControl1.TabIndex = 27
        Me.LabelControl1.Text = "Department"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(109, 242)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(48, 14)
        Me.LabelControl3.TabIndex = 26
        Me.LabelControl3.Text = "Date To"
        '
        'comboDepts
        '
        Me.comboDepts.Location = New System.Drawing.Point(6, 138)
        Me.comboDepts.Name = "comboDepts"
        Me.comboDepts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboDepts.Size = New System.Drawing.Size(203, 20)
        Me.comboDepts.TabIndex = 5
        '
        'timeeditTo
        '
        Me.timeeditTo.EditValue = New Date(2007, 12, 4, 0, 0, 0, 0)
        Me.timeeditTo.Location = New System.Drawing.Point(6, 262)
        Me.timeeditTo.Name = "timeeditTo"
        Me.timeeditTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeeditTo.Size = New System.Drawing.Size(100, 20)
        Me.timeeditTo.TabIndex = 4
        '
        'dateeditTo
        '
        Me.dateeditTo.EditValue = Nothing
        Me.dateeditTo.Location = New System.Drawing.Point(109, 262)
        Me.dateeditTo.Name = "dateeditTo"
        Me.dateeditTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateeditTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateeditTo.Size = New System.Drawing.Size(100, 20)
        Me.dateeditTo.TabIndex = 3
        '
        'timeeditFrom
        '
        Me.timeeditFrom.EditValue = New Date(2007, 12, 4, 0, 0, 0, 0)
        Me.timeeditFrom.Location = New System.Drawing.Point(6, 200)
        Me.timeeditFrom.Name = "timeeditFrom"
        Me.timeeditFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeeditFrom.Size = New System.Drawing.Size(100, 20)
        Me.timeeditFrom.TabIndex = 2
        '
        'dateeditFrom
        '
        Me.dateeditFrom.EditValue = Nothing
        Me.dateeditFrom.Location = New System.Drawing.Point(109, 200)
        Me.dateeditFrom.Name = "dateeditFrom"
        Me.dateeditFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateeditFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateeditFrom.Size = New System.Drawing.Size(100, 20)
        Me.dateeditFrom.TabIndex = 1
        '
        'comboStaff
        '
        Me.comboStaff.Location = New System.Drawing.Point(6, 76)
        Me.comboStaff.Name = "comboStaff"
        Me.comboStaff.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboStaff.Size = New System.Drawing.Size(203, 20)
        Me.comboStaff.TabIndex = 0
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(743, 45)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl16.TabIndex = 17
        Me.LabelControl16.Text = "Away"
        '
        'PanelControl10
        '
        Me.PanelControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl10.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl10.Appearance.BorderColor = System.Drawing.Color.Black
        Me.PanelControl10.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.PanelControl10.Appearance.Options.UseBackColor = True
        Me.PanelControl10.Appearance.Options.UseBorderColor = True
        Me.PanelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.PanelControl10.Location = New System.Drawing.Point(663, 40)
        Me.PanelControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl10.LookAndFeel.UseWindowsXPTheme = True
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(72, 19)
        Me.PanelControl10.TabIndex = 16
        '
        'frmHRTimeAndAttendance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 500)
        Me.Controls.Add(Me.tabAttend)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRTimeAndAttendance"
        Me.Text = "frmHRTimeAndAttendance"
        CType(Me.gridAttend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewAttend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAttend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAttend.ResumeLayout(False)
        Me.tabpageCurrent.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpageMovements.ResumeLayout(False)
        CType(Me.gridMovement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewMovement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDepts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeeditTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateeditTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateeditTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeeditFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateeditFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateeditFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboStaff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridAttend As DevExpress.XtraGrid.GridControl
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents gridviewAttend As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents tabAttend As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabpageCurrent As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabpageMovements As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gridMovement As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewMovement As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents timeeditFrom As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents dateeditFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents comboStaff As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents comboDepts As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents timeeditTo As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents dateeditTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents bttnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnFilter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ImageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl9 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents repoPic As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents repoTime As DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit
    Friend WithEvents timerSign As System.Windows.Forms.Timer
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl10 As DevExpress.XtraEditors.PanelControl
End Class
