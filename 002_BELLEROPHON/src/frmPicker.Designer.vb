<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPicker
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents S3WinTop1 As s3WinTop
    Friend WithEvents btOk As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lvPicker As System.Windows.Forms.ListView
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents btClose As System.Windows.Forms.Button
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btOk = New System.Windows.Forms.Button()
        Me.lvPicker = New System.Windows.Forms.ListView()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.btClose = New System.Windows.Forms.Button()
        Me.S3WinTop1 = New BELLEROPHON.s3WinTop()
        Me.SuspendLayout()
        '
        'btOk
        '
        Me.btOk.BackColor = System.Drawing.Color.Honeydew
        Me.btOk.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOk.Location = New System.Drawing.Point(0, 249)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(448, 24)
        Me.btOk.TabIndex = 1
        Me.btOk.Text = "Ok"
        Me.btOk.UseVisualStyleBackColor = False
        '
        'lvPicker
        '
        Me.lvPicker.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvPicker.ContextMenu = Me.ContextMenu1
        Me.lvPicker.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvPicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPicker.FullRowSelect = True
        Me.lvPicker.GridLines = True
        Me.lvPicker.Location = New System.Drawing.Point(0, 20)
        Me.lvPicker.Name = "lvPicker"
        Me.lvPicker.Size = New System.Drawing.Size(448, 229)
        Me.lvPicker.TabIndex = 2
        Me.lvPicker.UseCompatibleStateImageBehavior = False
        Me.lvPicker.View = System.Windows.Forms.View.Details
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem1})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "Select All"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "DeSelect All"
        '
        'btClose
        '
        Me.btClose.BackColor = System.Drawing.SystemColors.Control
        Me.btClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btClose.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClose.ForeColor = System.Drawing.Color.Black
        Me.btClose.Location = New System.Drawing.Point(424, 0)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(24, 20)
        Me.btClose.TabIndex = 3
        Me.btClose.Text = "X"
        Me.btClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btClose.UseVisualStyleBackColor = False
        '
        'S3WinTop1
        '
        Me.S3WinTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.S3WinTop1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S3WinTop1.Location = New System.Drawing.Point(0, 0)
        Me.S3WinTop1.lTitle = "Title"
        Me.S3WinTop1.Name = "S3WinTop1"
        Me.S3WinTop1.Size = New System.Drawing.Size(448, 20)
        Me.S3WinTop1.TabIndex = 0
        '
        'frmPicker
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(448, 273)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.lvPicker)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.S3WinTop1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPicker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

End Class
