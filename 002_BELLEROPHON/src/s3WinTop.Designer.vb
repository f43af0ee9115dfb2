<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class s3WinTop
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents mPan As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(s3WinTop))
        Me.mPan = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblClose = New System.Windows.Forms.Label
        Me.mPopUp = New System.Windows.Forms.ContextMenu
        Me.Miniminse = New System.Windows.Forms.MenuItem
        Me.Close = New System.Windows.Forms.MenuItem
        Me.mPan.SuspendLayout()
        Me.SuspendLayout()
        '
        'mPan
        '
        Me.mPan.BackColor = System.Drawing.Color.White
        Me.mPan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mPan.Controls.Add(Me.lblTitle)
        Me.mPan.Controls.Add(Me.lblClose)
        Me.mPan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mPan.Location = New System.Drawing.Point(0, 0)
        Me.mPan.Name = "mPan"
        Me.mPan.Size = New System.Drawing.Size(424, 20)
        Me.mPan.TabIndex = 0
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(406, 18)
        Me.lblTitle.TabIndex = 9
        Me.lblTitle.Text = "Title"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClose
        '
        Me.lblClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblClose.Image = CType(resources.GetObject("lblClose.Image"), System.Drawing.Image)
        Me.lblClose.Location = New System.Drawing.Point(406, 0)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(16, 18)
        Me.lblClose.TabIndex = 8
        '
        'mPopUp
        '
        Me.mPopUp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Miniminse, Me.Close})
        '
        'Miniminse
        '
        Me.Miniminse.Index = 0
        Me.Miniminse.Text = "Minimise Me"
        '
        'Close
        '
        Me.Close.Index = 1
        Me.Close.Text = "Close Me"
        '
        's3WinTop
        '
        Me.Controls.Add(Me.mPan)
        Me.Name = "s3WinTop"
        Me.Size = New System.Drawing.Size(424, 20)
        Me.mPan.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Miniminse As System.Windows.Forms.MenuItem
    Friend WithEvents Close As System.Windows.Forms.MenuItem
    Friend WithEvents mPopUp As System.Windows.Forms.ContextMenu
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label

End Class
