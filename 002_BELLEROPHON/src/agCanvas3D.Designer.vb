<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class agCanvas3D
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.sbZoom = New System.Windows.Forms.HScrollBar
        Me.sbMoveY = New System.Windows.Forms.VScrollBar
        Me.sbXROTATE = New System.Windows.Forms.VScrollBar
        Me.sbRotateY = New System.Windows.Forms.HScrollBar
        Me.sbMoveX = New System.Windows.Forms.HScrollBar
        Me.sbZRotate = New System.Windows.Forms.VScrollBar
        Me.pCanvas = New System.Windows.Forms.Panel
        Me.my2Dpanel = New System.Windows.Forms.FlowLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pCanvas.SuspendLayout()
        Me.SuspendLayout()
        '
        'sbZoom
        '
        Me.sbZoom.Dock = System.Windows.Forms.DockStyle.Top
        Me.sbZoom.Location = New System.Drawing.Point(22, 10)
        Me.sbZoom.Maximum = 2000
        Me.sbZoom.Minimum = 100
        Me.sbZoom.Name = "sbZoom"
        Me.sbZoom.Size = New System.Drawing.Size(489, 10)
        Me.sbZoom.TabIndex = 15
        Me.sbZoom.Value = 1512
        '
        'sbMoveY
        '
        Me.sbMoveY.Dock = System.Windows.Forms.DockStyle.Left
        Me.sbMoveY.Location = New System.Drawing.Point(11, 10)
        Me.sbMoveY.Maximum = 1000
        Me.sbMoveY.Minimum = -1000
        Me.sbMoveY.Name = "sbMoveY"
        Me.sbMoveY.Size = New System.Drawing.Size(11, 412)
        Me.sbMoveY.TabIndex = 18
        '
        'sbXROTATE
        '
        Me.sbXROTATE.Dock = System.Windows.Forms.DockStyle.Right
        Me.sbXROTATE.Location = New System.Drawing.Point(511, 10)
        Me.sbXROTATE.Maximum = 180
        Me.sbXROTATE.Minimum = -180
        Me.sbXROTATE.Name = "sbXROTATE"
        Me.sbXROTATE.Size = New System.Drawing.Size(10, 412)
        Me.sbXROTATE.TabIndex = 13
        '
        'sbRotateY
        '
        Me.sbRotateY.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.sbRotateY.Location = New System.Drawing.Point(11, 422)
        Me.sbRotateY.Maximum = 180
        Me.sbRotateY.Minimum = -180
        Me.sbRotateY.Name = "sbRotateY"
        Me.sbRotateY.Size = New System.Drawing.Size(510, 10)
        Me.sbRotateY.TabIndex = 14
        '
        'sbMoveX
        '
        Me.sbMoveX.Dock = System.Windows.Forms.DockStyle.Top
        Me.sbMoveX.Location = New System.Drawing.Point(11, 0)
        Me.sbMoveX.Maximum = 1000
        Me.sbMoveX.Minimum = -1000
        Me.sbMoveX.Name = "sbMoveX"
        Me.sbMoveX.Size = New System.Drawing.Size(510, 10)
        Me.sbMoveX.TabIndex = 16
        '
        'sbZRotate
        '
        Me.sbZRotate.Dock = System.Windows.Forms.DockStyle.Left
        Me.sbZRotate.Location = New System.Drawing.Point(0, 0)
        Me.sbZRotate.Maximum = 180
        Me.sbZRotate.Minimum = -180
        Me.sbZRotate.Name = "sbZRotate"
        Me.sbZRotate.Size = New System.Drawing.Size(11, 432)
        Me.sbZRotate.TabIndex = 17
        '
        'pCanvas
        '
        Me.pCanvas.Controls.Add(Me.my2Dpanel)
        Me.pCanvas.Controls.Add(Me.Label1)
        Me.pCanvas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCanvas.Location = New System.Drawing.Point(22, 20)
        Me.pCanvas.Name = "pCanvas"
        Me.pCanvas.Size = New System.Drawing.Size(489, 402)
        Me.pCanvas.TabIndex = 19
        '
        'my2Dpanel
        '
        Me.my2Dpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.my2Dpanel.Location = New System.Drawing.Point(0, 0)
        Me.my2Dpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.my2Dpanel.Name = "my2Dpanel"
        Me.my2Dpanel.Size = New System.Drawing.Size(489, 402)
        Me.my2Dpanel.TabIndex = 1
        Me.my2Dpanel.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(217, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'agCanvas3D
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pCanvas)
        Me.Controls.Add(Me.sbZoom)
        Me.Controls.Add(Me.sbMoveY)
        Me.Controls.Add(Me.sbXROTATE)
        Me.Controls.Add(Me.sbRotateY)
        Me.Controls.Add(Me.sbMoveX)
        Me.Controls.Add(Me.sbZRotate)
        Me.Name = "agCanvas3D"
        Me.Size = New System.Drawing.Size(521, 432)
        Me.pCanvas.ResumeLayout(False)
        Me.pCanvas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbZoom As System.Windows.Forms.HScrollBar
    Friend WithEvents sbMoveY As System.Windows.Forms.VScrollBar
    Friend WithEvents sbXROTATE As System.Windows.Forms.VScrollBar
    Friend WithEvents sbRotateY As System.Windows.Forms.HScrollBar
    Friend WithEvents sbMoveX As System.Windows.Forms.HScrollBar
    Friend WithEvents sbZRotate As System.Windows.Forms.VScrollBar
    Friend WithEvents pCanvas As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents my2Dpanel As System.Windows.Forms.FlowLayoutPanel

End Class
