<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myTabChanger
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pButtons As System.Windows.Forms.Panel
    Friend WithEvents lTitle As System.Windows.Forms.Label
    Friend WithEvents S3WinTop1 As s3WinTop

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.S3WinTop1 = New BELLEROPHON.s3WinTop
        Me.lTitle = New System.Windows.Forms.Label
        Me.pButtons = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.S3WinTop1)
        Me.Panel1.Controls.Add(Me.lTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(400, 20)
        Me.Panel1.TabIndex = 4
        '
        'S3WinTop1
        '
        Me.S3WinTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.S3WinTop1.Location = New System.Drawing.Point(0, 0)
        Me.S3WinTop1.lTitle = "Title"
        Me.S3WinTop1.Name = "S3WinTop1"
        Me.S3WinTop1.Size = New System.Drawing.Size(398, 20)
        Me.S3WinTop1.TabIndex = 0
        '
        'lTitle
        '
        Me.lTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lTitle.Location = New System.Drawing.Point(0, 0)
        Me.lTitle.Name = "lTitle"
        Me.lTitle.Size = New System.Drawing.Size(398, 18)
        Me.lTitle.TabIndex = 0
        Me.lTitle.Text = "Label1"
        Me.lTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pButtons
        '
        Me.pButtons.BackColor = System.Drawing.Color.Transparent
        Me.pButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pButtons.Location = New System.Drawing.Point(0, 20)
        Me.pButtons.Name = "pButtons"
        Me.pButtons.Size = New System.Drawing.Size(400, 100)
        Me.pButtons.TabIndex = 5
        '
        'myTabChanger
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pButtons)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "myTabChanger"
        Me.Size = New System.Drawing.Size(400, 120)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
