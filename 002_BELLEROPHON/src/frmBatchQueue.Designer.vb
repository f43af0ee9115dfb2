<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchQueue
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents MainLbl As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupCombo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents HiddenGroupDefault As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents HiddenGroupIDlist As DevExpress.XtraEditors.ListBoxControl
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pTop = New System.Windows.Forms.Panel
        Me.GroupCombo = New DevExpress.XtraEditors.ComboBoxEdit
        Me.MainLbl = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.HiddenGroupDefault = New DevExpress.XtraEditors.ListBoxControl
        Me.HiddenGroupIDlist = New DevExpress.XtraEditors.ListBoxControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pTop.SuspendLayout()
        CType(Me.GroupCombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pMain.SuspendLayout()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.GroupCombo)
        Me.pTop.Controls.Add(Me.MainLbl)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(1000, 20)
        Me.pTop.TabIndex = 3
        '
        'GroupCombo
        '
        Me.GroupCombo.Location = New System.Drawing.Point(832, 0)
        Me.GroupCombo.Name = "GroupCombo"
        Me.GroupCombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GroupCombo.Size = New System.Drawing.Size(167, 20)
        Me.GroupCombo.TabIndex = 4
        '
        'MainLbl
        '
        Me.MainLbl.BackColor = System.Drawing.Color.White
        Me.MainLbl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLbl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MainLbl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainLbl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MainLbl.Location = New System.Drawing.Point(0, 0)
        Me.MainLbl.Name = "MainLbl"
        Me.MainLbl.Size = New System.Drawing.Size(998, 18)
        Me.MainLbl.TabIndex = 3
        Me.MainLbl.Text = "Batch Lists "
        Me.MainLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(1000, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.AutoScroll = True
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.HiddenGroupDefault)
        Me.pMain.Controls.Add(Me.HiddenGroupIDlist)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(1000, 722)
        Me.pMain.TabIndex = 30
        '
        'HiddenGroupDefault
        '
        Me.HiddenGroupDefault.Location = New System.Drawing.Point(832, 45)
        Me.HiddenGroupDefault.Name = "HiddenGroupDefault"
        Me.HiddenGroupDefault.Size = New System.Drawing.Size(69, 34)
        Me.HiddenGroupDefault.TabIndex = 1
        Me.HiddenGroupDefault.Visible = False
        '
        'HiddenGroupIDlist
        '
        Me.HiddenGroupIDlist.Location = New System.Drawing.Point(832, 5)
        Me.HiddenGroupIDlist.Name = "HiddenGroupIDlist"
        Me.HiddenGroupIDlist.Size = New System.Drawing.Size(69, 34)
        Me.HiddenGroupIDlist.TabIndex = 0
        Me.HiddenGroupIDlist.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 300000
        '
        'frmBatchQueue
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1000, 750)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBatchQueue"
        Me.pTop.ResumeLayout(False)
        CType(Me.GroupCombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pMain.ResumeLayout(False)
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
