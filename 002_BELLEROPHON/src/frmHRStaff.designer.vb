<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHRStaff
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHRStaff))
        Me.tabStaff = New DevExpress.XtraTab.XtraTabControl
        Me.tabpageSelectStaff = New DevExpress.XtraTab.XtraTabPage
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tabStaffMain = New DevExpress.XtraTab.XtraTabControl
        Me.tabpageStaffDetail = New DevExpress.XtraTab.XtraTabPage
        CType(Me.tabStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStaff.SuspendLayout()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabStaffMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStaffMain.SuspendLayout()
        Me.tabpageStaffDetail.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabStaff
        '
        Me.tabStaff.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabStaff.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabStaff.Location = New System.Drawing.Point(0, 0)
        Me.tabStaff.LookAndFeel.SkinName = "Money Twins"
        Me.tabStaff.Margin = New System.Windows.Forms.Padding(0)
        Me.tabStaff.Name = "tabStaff"
        Me.tabStaff.SelectedTabPage = Me.tabpageSelectStaff
        Me.tabStaff.Size = New System.Drawing.Size(891, 491)
        Me.tabStaff.TabIndex = 1
        Me.tabStaff.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageSelectStaff})
        '
        'tabpageSelectStaff
        '
        Me.tabpageSelectStaff.Appearance.PageClient.BackColor = System.Drawing.Color.LightGray
        Me.tabpageSelectStaff.Appearance.PageClient.Options.UseBackColor = True
        Me.tabpageSelectStaff.Margin = New System.Windows.Forms.Padding(0)
        Me.tabpageSelectStaff.Name = "tabpageSelectStaff"
        Me.tabpageSelectStaff.Size = New System.Drawing.Size(882, 460)
        Me.tabpageSelectStaff.Text = "Select Staff Member"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'tabStaffMain
        '
        Me.tabStaffMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabStaffMain.Location = New System.Drawing.Point(0, 0)
        Me.tabStaffMain.Name = "tabStaffMain"
        Me.tabStaffMain.SelectedTabPage = Me.tabpageStaffDetail
        Me.tabStaffMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.tabStaffMain.Size = New System.Drawing.Size(900, 500)
        Me.tabStaffMain.TabIndex = 2
        Me.tabStaffMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageStaffDetail})
        '
        'tabpageStaffDetail
        '
        Me.tabpageStaffDetail.Controls.Add(Me.tabStaff)
        Me.tabpageStaffDetail.Name = "tabpageStaffDetail"
        Me.tabpageStaffDetail.Size = New System.Drawing.Size(891, 491)
        Me.tabpageStaffDetail.Text = "Staff Details"
        '
        'frmHRStaff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.tabStaffMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRStaff"
        Me.Text = "frmHRStaff"
        CType(Me.tabStaff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStaff.ResumeLayout(False)
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabStaffMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStaffMain.ResumeLayout(False)
        Me.tabpageStaffDetail.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabStaff As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabpageSelectStaff As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabStaffMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabpageStaffDetail As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents ImageCollection2 As DevExpress.Utils.ImageCollection

End Class
