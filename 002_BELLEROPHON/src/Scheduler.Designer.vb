<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Scheduler
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pMain As System.Windows.Forms.Panel

    Friend WithEvents lDate As System.Windows.Forms.Label
    Friend WithEvents pTop As System.Windows.Forms.Panel
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pMain = New System.Windows.Forms.Panel
        Me.pTop = New System.Windows.Forms.Panel
        Me.lDate = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pMain
        '
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pMain.Location = New System.Drawing.Point(0, 24)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(648, 472)
        Me.pMain.TabIndex = 1
        '
        'pTop
        '
        Me.pTop.BackColor = System.Drawing.Color.SteelBlue
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.lDate)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(648, 24)
        Me.pTop.TabIndex = 2
        '
        'lDate
        '
        Me.lDate.BackColor = System.Drawing.Color.SteelBlue
        Me.lDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.lDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDate.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lDate.Location = New System.Drawing.Point(0, 0)
        Me.lDate.Name = "lDate"
        Me.lDate.Size = New System.Drawing.Size(646, 24)
        Me.lDate.TabIndex = 0
        Me.lDate.Text = "Date"
        Me.lDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Scheduler
        '
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Name = "Scheduler"
        Me.Size = New System.Drawing.Size(648, 496)
        Me.pTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
