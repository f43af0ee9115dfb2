<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class myFinanceMenu
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myFinanceMenu))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcFinanceMain = New System.Windows.Forms.TabControl
        Me.tpFinanceMain = New System.Windows.Forms.TabPage
        Me.ilTCFinanceMain = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnCredit = New System.Windows.Forms.Button
        Me.ilTopBtns = New System.Windows.Forms.ImageList(Me.components)
        Me.btnInvoices = New System.Windows.Forms.Button
        Me.bSecCodes = New System.Windows.Forms.Button
        Me.btnSales = New System.Windows.Forms.Button
        Me.btnPurch = New System.Windows.Forms.Button
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcFinanceMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(968, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(966, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Finance Module"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcFinanceMain)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 620)
        Me.pMain.TabIndex = 30
        '
        'tcFinanceMain
        '
        Me.tcFinanceMain.Controls.Add(Me.tpFinanceMain)
        Me.tcFinanceMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcFinanceMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcFinanceMain.ImageList = Me.ilTCFinanceMain
        Me.tcFinanceMain.Location = New System.Drawing.Point(0, 52)
        Me.tcFinanceMain.Name = "tcFinanceMain"
        Me.tcFinanceMain.SelectedIndex = 0
        Me.tcFinanceMain.Size = New System.Drawing.Size(968, 568)
        Me.tcFinanceMain.TabIndex = 1
        '
        'tpFinanceMain
        '
        Me.tpFinanceMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpFinanceMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpFinanceMain.ImageIndex = 0
        Me.tpFinanceMain.Location = New System.Drawing.Point(4, 23)
        Me.tpFinanceMain.Name = "tpFinanceMain"
        Me.tpFinanceMain.Size = New System.Drawing.Size(960, 541)
        Me.tpFinanceMain.TabIndex = 0
        Me.tpFinanceMain.Text = "Finance Main"
        '
        'ilTCFinanceMain
        '
        Me.ilTCFinanceMain.ImageStream = CType(resources.GetObject("ilTCFinanceMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTCFinanceMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTCFinanceMain.Images.SetKeyName(0, "")
        Me.ilTCFinanceMain.Images.SetKeyName(1, "")
        Me.ilTCFinanceMain.Images.SetKeyName(2, "")
        Me.ilTCFinanceMain.Images.SetKeyName(3, "")
        Me.ilTCFinanceMain.Images.SetKeyName(4, "1-108.ico")
        Me.ilTCFinanceMain.Images.SetKeyName(5, "Reports_32.ico")
        Me.ilTCFinanceMain.Images.SetKeyName(6, "Report 1.ico")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnCredit)
        Me.Panel1.Controls.Add(Me.btnInvoices)
        Me.Panel1.Controls.Add(Me.bSecCodes)
        Me.Panel1.Controls.Add(Me.btnSales)
        Me.Panel1.Controls.Add(Me.btnPurch)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(968, 52)
        Me.Panel1.TabIndex = 0
        '
        'btnCredit
        '
        Me.btnCredit.BackColor = System.Drawing.Color.White
        Me.btnCredit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCredit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCredit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCredit.ImageIndex = 3
        Me.btnCredit.ImageList = Me.ilTopBtns
        Me.btnCredit.Location = New System.Drawing.Point(520, 6)
        Me.btnCredit.Name = "btnCredit"
        Me.btnCredit.Size = New System.Drawing.Size(112, 40)
        Me.btnCredit.TabIndex = 34
        Me.btnCredit.Text = "Credit Notes"
        Me.btnCredit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCredit.UseVisualStyleBackColor = False
        '
        'ilTopBtns
        '
        Me.ilTopBtns.ImageStream = CType(resources.GetObject("ilTopBtns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTopBtns.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTopBtns.Images.SetKeyName(0, "")
        Me.ilTopBtns.Images.SetKeyName(1, "")
        Me.ilTopBtns.Images.SetKeyName(2, "1-108.ico")
        Me.ilTopBtns.Images.SetKeyName(3, "Reports_32.ico")
        Me.ilTopBtns.Images.SetKeyName(4, "Report 1.ico")
        '
        'btnInvoices
        '
        Me.btnInvoices.BackColor = System.Drawing.Color.White
        Me.btnInvoices.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvoices.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvoices.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInvoices.ImageIndex = 4
        Me.btnInvoices.ImageList = Me.ilTopBtns
        Me.btnInvoices.Location = New System.Drawing.Point(416, 6)
        Me.btnInvoices.Name = "btnInvoices"
        Me.btnInvoices.Size = New System.Drawing.Size(96, 40)
        Me.btnInvoices.TabIndex = 33
        Me.btnInvoices.Text = "Invoices"
        Me.btnInvoices.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInvoices.UseVisualStyleBackColor = False
        '
        'bSecCodes
        '
        Me.bSecCodes.BackColor = System.Drawing.Color.White
        Me.bSecCodes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bSecCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bSecCodes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bSecCodes.ImageIndex = 2
        Me.bSecCodes.ImageList = Me.ilTopBtns
        Me.bSecCodes.Location = New System.Drawing.Point(272, 6)
        Me.bSecCodes.Name = "bSecCodes"
        Me.bSecCodes.Size = New System.Drawing.Size(136, 40)
        Me.bSecCodes.TabIndex = 32
        Me.bSecCodes.Text = "Security Codes"
        Me.bSecCodes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bSecCodes.UseVisualStyleBackColor = False
        '
        'btnSales
        '
        Me.btnSales.BackColor = System.Drawing.Color.White
        Me.btnSales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSales.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSales.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSales.ImageIndex = 1
        Me.btnSales.ImageList = Me.ilTopBtns
        Me.btnSales.Location = New System.Drawing.Point(136, 6)
        Me.btnSales.Name = "btnSales"
        Me.btnSales.Size = New System.Drawing.Size(128, 40)
        Me.btnSales.TabIndex = 32
        Me.btnSales.Text = "Sales Orders"
        Me.btnSales.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSales.UseVisualStyleBackColor = False
        '
        'btnPurch
        '
        Me.btnPurch.BackColor = System.Drawing.Color.White
        Me.btnPurch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPurch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPurch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPurch.ImageIndex = 0
        Me.btnPurch.ImageList = Me.ilTopBtns
        Me.btnPurch.Location = New System.Drawing.Point(8, 6)
        Me.btnPurch.Name = "btnPurch"
        Me.btnPurch.Size = New System.Drawing.Size(120, 40)
        Me.btnPurch.TabIndex = 31
        Me.btnPurch.Text = "Purchasing"
        Me.btnPurch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPurch.UseVisualStyleBackColor = False
        '
        'myFinanceMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "myFinanceMenu"
        Me.Text = "myFinanceMenu"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcFinanceMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ilTopBtns As System.Windows.Forms.ImageList
    Friend WithEvents btnPurch As System.Windows.Forms.Button
    Friend WithEvents tcFinanceMain As System.Windows.Forms.TabControl
    Friend WithEvents tpFinanceMain As System.Windows.Forms.TabPage
    Friend WithEvents ilTCFinanceMain As System.Windows.Forms.ImageList
    Friend WithEvents btnSales As System.Windows.Forms.Button
    Friend WithEvents bSecCodes As System.Windows.Forms.Button
    Friend WithEvents btnInvoices As System.Windows.Forms.Button
    Friend WithEvents btnCredit As System.Windows.Forms.Button
End Class
