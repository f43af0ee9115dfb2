<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCRView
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
    Friend WithEvents crRPT As CrystalDecisions.Windows.Forms.CrystalReportViewer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCRView))
        Me.crRPT = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.SuspendLayout()
        '
        'crRPT
        '
        Me.crRPT.ActiveViewIndex = -1
        Me.crRPT.BackColor = System.Drawing.Color.Honeydew
        Me.crRPT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crRPT.DisplayGroupTree = False
        Me.crRPT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crRPT.Location = New System.Drawing.Point(0, 0)
        Me.crRPT.Name = "crRPT"
        Me.crRPT.ShowGroupTreeButton = False
        Me.crRPT.Size = New System.Drawing.Size(728, 565)
        Me.crRPT.TabIndex = 0
        '
        'frmCRView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(728, 565)
        Me.Controls.Add(Me.crRPT)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCRView"
        Me.Text = "Report Title"
        Me.ResumeLayout(False)

    End Sub

End Class
