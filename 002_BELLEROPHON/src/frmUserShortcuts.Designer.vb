<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserShortcuts
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserShortcuts))
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ClientPanel = New DevExpress.XtraEditors.PanelControl
        Me.GridUsers = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ilbc1 = New DevExpress.XtraEditors.ImageListBoxControl
        Me.icMain24x24 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.lvErrs = New System.Windows.Forms.ListView
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.GridUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ilbc1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icMain24x24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'ClientPanel
        '
        Me.ClientPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ClientPanel.Controls.Add(Me.GridUsers)
        Me.ClientPanel.Controls.Add(Me.ilbc1)
        Me.ClientPanel.Controls.Add(Me.lvErrs)
        Me.ClientPanel.Controls.Add(Me.LabelControl1)
        Me.ClientPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientPanel.Location = New System.Drawing.Point(0, 0)
        Me.ClientPanel.Name = "ClientPanel"
        Me.ClientPanel.Size = New System.Drawing.Size(910, 667)
        Me.ClientPanel.TabIndex = 2
        '
        'GridUsers
        '
        Me.GridUsers.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        '
        '
        Me.GridUsers.EmbeddedNavigator.Name = ""
        Me.GridUsers.Location = New System.Drawing.Point(0, 328)
        Me.GridUsers.MainView = Me.GridView1
        Me.GridUsers.Name = "GridUsers"
        Me.GridUsers.Size = New System.Drawing.Size(910, 339)
        Me.GridUsers.TabIndex = 339
        Me.GridUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridUsers
        Me.GridView1.Name = "GridView1"
        '
        'ilbc1
        '
        Me.ilbc1.ImageList = Me.icMain24x24
        Me.ilbc1.Location = New System.Drawing.Point(728, 24)
        Me.ilbc1.Name = "ilbc1"
        Me.ilbc1.Size = New System.Drawing.Size(166, 203)
        Me.ilbc1.TabIndex = 1
        '
        'icMain24x24
        '
        Me.icMain24x24.ImageSize = New System.Drawing.Size(24, 24)
        Me.icMain24x24.ImageStream = CType(resources.GetObject("icMain24x24.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'lvErrs
        '
        Me.lvErrs.BackColor = System.Drawing.Color.White
        Me.lvErrs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvErrs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14})
        Me.lvErrs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvErrs.ForeColor = System.Drawing.Color.Black
        Me.lvErrs.FullRowSelect = True
        Me.lvErrs.GridLines = True
        Me.lvErrs.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvErrs.HideSelection = False
        Me.lvErrs.Location = New System.Drawing.Point(32, 104)
        Me.lvErrs.MultiSelect = False
        Me.lvErrs.Name = "lvErrs"
        Me.lvErrs.Size = New System.Drawing.Size(209, 110)
        Me.lvErrs.TabIndex = 338
        Me.lvErrs.TabStop = False
        Me.lvErrs.UseCompatibleStateImageBehavior = False
        Me.lvErrs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Code"
        Me.ColumnHeader14.Width = 180
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(910, 18)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "My Shortcuts"
        '
        'frmUserShortcuts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(910, 667)
        Me.Controls.Add(Me.ClientPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmUserShortcuts"
        Me.ShowInTaskbar = False
        Me.Text = "My Shortcuts"
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.GridUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ilbc1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icMain24x24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ClientPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ilbc1 As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents icMain24x24 As DevExpress.Utils.ImageCollection
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lvErrs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GridUsers As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
End Class
