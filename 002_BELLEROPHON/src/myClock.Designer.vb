Partial Public Class MyClock
    Inherits System.Windows.Forms.UserControl

    'Usercontrol overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents clock As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.clock = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.clock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'clock
        '
        Me.clock.BackColor = System.Drawing.Color.Transparent
        Me.clock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clock.Location = New System.Drawing.Point(0, 0)
        Me.clock.Name = "clock"
        Me.clock.Size = New System.Drawing.Size(150, 150)
        Me.clock.TabIndex = 0
        Me.clock.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'MyClock
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.clock)
        Me.Name = "MyClock"
        CType(Me.clock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
