<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHROver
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
        Me.scrollOver = New DevExpress.XtraEditors.XtraScrollableControl
        Me.panelMain = New DevExpress.XtraEditors.PanelControl
        Me.navMain = New DevExpress.XtraNavBar.NavBarControl
        Me.navgroupMain = New DevExpress.XtraNavBar.NavBarGroup
        Me.navMainContainer = New DevExpress.XtraNavBar.NavBarGroupControlContainer
        Me.scrollOver.SuspendLayout()
        CType(Me.panelMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'scrollOver
        '
        Me.scrollOver.CausesValidation = False
        Me.scrollOver.Controls.Add(Me.panelMain)
        Me.scrollOver.Controls.Add(Me.navMain)
        Me.scrollOver.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrollOver.Location = New System.Drawing.Point(0, 0)
        Me.scrollOver.Name = "scrollOver"
        Me.scrollOver.Size = New System.Drawing.Size(784, 464)
        Me.scrollOver.TabIndex = 0
        '
        'panelMain
        '
        Me.panelMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.panelMain.Location = New System.Drawing.Point(0, 137)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(784, 305)
        Me.panelMain.TabIndex = 1
        '
        'navMain
        '
        Me.navMain.ActiveGroup = Me.navgroupMain
        Me.navMain.Controls.Add(Me.navMainContainer)
        Me.navMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.navMain.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.navgroupMain})
        Me.navMain.Location = New System.Drawing.Point(0, 0)
        Me.navMain.Name = "navMain"
        Me.navMain.OptionsNavPane.ExpandedWidth = 784
        Me.navMain.Size = New System.Drawing.Size(784, 137)
        Me.navMain.TabIndex = 0
        Me.navMain.Text = "NavBarControl1"
        Me.navMain.View = New DevExpress.XtraNavBar.ViewInfo.SkinExplorerBarViewInfoRegistrator
        '
        'navgroupMain
        '
        Me.navgroupMain.Caption = "All"
        Me.navgroupMain.ControlContainer = Me.navMainContainer
        Me.navgroupMain.Expanded = True
        Me.navgroupMain.GroupClientHeight = 110
        Me.navgroupMain.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.navgroupMain.Name = "navgroupMain"
        '
        'navMainContainer
        '
        Me.navMainContainer.Name = "navMainContainer"
        Me.navMainContainer.Size = New System.Drawing.Size(779, 105)
        Me.navMainContainer.TabIndex = 0
        '
        'frmHROver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(784, 464)
        Me.Controls.Add(Me.scrollOver)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHROver"
        Me.Text = "frmHROver"
        Me.scrollOver.ResumeLayout(False)
        CType(Me.panelMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents scrollOver As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents navMain As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents navgroupMain As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents navMainContainer As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents panelMain As DevExpress.XtraEditors.PanelControl
End Class
