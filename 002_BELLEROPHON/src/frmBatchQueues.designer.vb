<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchQueues
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.MachineLbl = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lRemain = New System.Windows.Forms.Label()
        Me.lCut = New System.Windows.Forms.Label()
        Me.lTot = New System.Windows.Forms.Label()
        Me.lbBatchShed = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MachineLbl
        '
        Me.MachineLbl.BackColor = System.Drawing.Color.White
        Me.MachineLbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MachineLbl.Dock = System.Windows.Forms.DockStyle.Top
        Me.MachineLbl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MachineLbl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MachineLbl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MachineLbl.Location = New System.Drawing.Point(0, 0)
        Me.MachineLbl.Name = "MachineLbl"
        Me.MachineLbl.Size = New System.Drawing.Size(360, 18)
        Me.MachineLbl.TabIndex = 457
        Me.MachineLbl.Text = "Machine name"
        Me.MachineLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lRemain)
        Me.Panel1.Controls.Add(Me.lCut)
        Me.Panel1.Controls.Add(Me.lTot)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(360, 20)
        Me.Panel1.TabIndex = 458
        '
        'lRemain
        '
        Me.lRemain.AutoSize = True
        Me.lRemain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRemain.ForeColor = System.Drawing.Color.Navy
        Me.lRemain.Location = New System.Drawing.Point(217, 2)
        Me.lRemain.Name = "lRemain"
        Me.lRemain.Size = New System.Drawing.Size(50, 13)
        Me.lRemain.TabIndex = 510
        Me.lRemain.Text = "Remain"
        '
        'lCut
        '
        Me.lCut.AutoSize = True
        Me.lCut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCut.ForeColor = System.Drawing.Color.Navy
        Me.lCut.Location = New System.Drawing.Point(112, 2)
        Me.lCut.Name = "lCut"
        Me.lCut.Size = New System.Drawing.Size(26, 13)
        Me.lCut.TabIndex = 510
        Me.lCut.Text = "Cut"
        '
        'lTot
        '
        Me.lTot.AutoSize = True
        Me.lTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTot.ForeColor = System.Drawing.Color.Navy
        Me.lTot.Location = New System.Drawing.Point(3, 2)
        Me.lTot.Name = "lTot"
        Me.lTot.Size = New System.Drawing.Size(37, 13)
        Me.lTot.TabIndex = 510
        Me.lTot.Text = "Parts"
        '
        'lbBatchShed
        '
        Me.lbBatchShed.BackColor = System.Drawing.Color.MistyRose
        Me.lbBatchShed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbBatchShed.CheckBoxes = True
        Me.lbBatchShed.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader3, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader1})
        Me.lbBatchShed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbBatchShed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBatchShed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbBatchShed.FullRowSelect = True
        Me.lbBatchShed.GridLines = True
        Me.lbBatchShed.HideSelection = False
        Me.lbBatchShed.Location = New System.Drawing.Point(0, 38)
        Me.lbBatchShed.MultiSelect = False
        Me.lbBatchShed.Name = "lbBatchShed"
        Me.lbBatchShed.Size = New System.Drawing.Size(360, 422)
        Me.lbBatchShed.TabIndex = 459
        Me.lbBatchShed.TabStop = False
        Me.lbBatchShed.UseCompatibleStateImageBehavior = False
        Me.lbBatchShed.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Batch Number"
        Me.ColumnHeader12.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Colour"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Parts Left"
        Me.ColumnHeader9.Width = 80
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Batch Status"
        Me.ColumnHeader10.Width = 80
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Type"
        Me.ColumnHeader1.Width = 80
        '
        'frmBatchQueues
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 460)
        Me.Controls.Add(Me.lbBatchShed)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MachineLbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmBatchQueues"
        Me.Text = "frmBatchQueues"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MachineLbl As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lRemain As System.Windows.Forms.Label
    Friend WithEvents lCut As System.Windows.Forms.Label
    Friend WithEvents lTot As System.Windows.Forms.Label
    Friend WithEvents lbBatchShed As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
End Class
