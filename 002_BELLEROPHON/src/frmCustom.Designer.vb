<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustom
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustom))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.btnUseDefSysCol = New System.Windows.Forms.Button
        Me.cboxSysMainCol = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.btnClearDefs = New System.Windows.Forms.Button
        Me.lblPrintChange = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.txtDefDOCPrint = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.rdoPrinterType = New DevExpress.XtraEditors.RadioGroup
        Me.lstPrinters = New System.Windows.Forms.ListBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.txtDefLBLPrint = New DevExpress.XtraEditors.TextEdit
        Me.lblDefPrint = New DevExpress.XtraEditors.LabelControl
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.pPrintOpts = New System.Windows.Forms.Panel
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefDOCPrint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoPrinterType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefLBLPrint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pPrintOpts.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(720, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(718, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "My Customisation"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(720, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.btnUseDefSysCol)
        Me.pMain.Controls.Add(Me.cboxSysMainCol)
        Me.pMain.Controls.Add(Me.Label4)
        Me.pMain.Controls.Add(Me.Button5)
        Me.pMain.Controls.Add(Me.Button2)
        Me.pMain.Controls.Add(Me.Button1)
        Me.pMain.Controls.Add(Me.PictureBox3)
        Me.pMain.Controls.Add(Me.Label3)
        Me.pMain.Controls.Add(Me.Label2)
        Me.pMain.Controls.Add(Me.PictureBox2)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 180)
        Me.pMain.TabIndex = 30
        '
        'btnUseDefSysCol
        '
        Me.btnUseDefSysCol.BackColor = System.Drawing.Color.White
        Me.btnUseDefSysCol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseDefSysCol.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseDefSysCol.Location = New System.Drawing.Point(584, 56)
        Me.btnUseDefSysCol.Name = "btnUseDefSysCol"
        Me.btnUseDefSysCol.Size = New System.Drawing.Size(77, 24)
        Me.btnUseDefSysCol.TabIndex = 22
        Me.btnUseDefSysCol.Text = "Use Default"
        Me.btnUseDefSysCol.UseVisualStyleBackColor = False
        '
        'cboxSysMainCol
        '
        Me.cboxSysMainCol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxSysMainCol.FormattingEnabled = True
        Me.cboxSysMainCol.Items.AddRange(New Object() {"Caramel", "Money Twins", "Lilian", "The Asphalt World", "iMaginary", "Black", "Blue"})
        Me.cboxSysMainCol.Location = New System.Drawing.Point(392, 56)
        Me.cboxSysMainCol.Name = "cboxSysMainCol"
        Me.cboxSysMainCol.Size = New System.Drawing.Size(184, 22)
        Me.cboxSysMainCol.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(392, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 40)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Change Main System and New Screens Colour Scheme"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(392, 95)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(77, 24)
        Me.Button5.TabIndex = 19
        Me.Button5.Text = "test"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(288, 152)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(77, 24)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Use Default"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(288, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 24)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Use Default"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(200, 104)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(80, 72)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 40)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Set New Background" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(click on the picture box)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 40)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Change Colour Scheme" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(click on the coloured box)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(200, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(80, 72)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'btnClearDefs
        '
        Me.btnClearDefs.BackColor = System.Drawing.Color.White
        Me.btnClearDefs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearDefs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearDefs.Location = New System.Drawing.Point(384, 8)
        Me.btnClearDefs.Name = "btnClearDefs"
        Me.btnClearDefs.Size = New System.Drawing.Size(77, 48)
        Me.btnClearDefs.TabIndex = 18
        Me.btnClearDefs.Text = "Clear Defaults"
        Me.btnClearDefs.UseVisualStyleBackColor = False
        '
        'lblPrintChange
        '
        Me.lblPrintChange.AutoSize = True
        Me.lblPrintChange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintChange.Location = New System.Drawing.Point(8, 232)
        Me.lblPrintChange.Name = "lblPrintChange"
        Me.lblPrintChange.Size = New System.Drawing.Size(44, 13)
        Me.lblPrintChange.TabIndex = 17
        Me.lblPrintChange.Text = "Label4"
        Me.lblPrintChange.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(200, 192)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(168, 23)
        Me.Button4.TabIndex = 16
        Me.Button4.Text = "Update Printer"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'txtDefDOCPrint
        '
        Me.txtDefDOCPrint.Location = New System.Drawing.Point(200, 32)
        Me.txtDefDOCPrint.Name = "txtDefDOCPrint"
        Me.txtDefDOCPrint.Size = New System.Drawing.Size(174, 20)
        Me.txtDefDOCPrint.TabIndex = 15
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(8, 32)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(165, 16)
        Me.LabelControl1.TabIndex = 14
        Me.LabelControl1.Text = "Default Document Printer"
        '
        'rdoPrinterType
        '
        Me.rdoPrinterType.Location = New System.Drawing.Point(200, 88)
        Me.rdoPrinterType.Name = "rdoPrinterType"
        Me.rdoPrinterType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("LABEL", "Set Label Printer"), New DevExpress.XtraEditors.Controls.RadioGroupItem("DOCUMENT", "Set Document Printer")})
        Me.rdoPrinterType.Size = New System.Drawing.Size(146, 96)
        Me.rdoPrinterType.TabIndex = 13
        Me.rdoPrinterType.Visible = False
        '
        'lstPrinters
        '
        Me.lstPrinters.FormattingEnabled = True
        Me.lstPrinters.ItemHeight = 14
        Me.lstPrinters.Location = New System.Drawing.Point(8, 88)
        Me.lstPrinters.Name = "lstPrinters"
        Me.lstPrinters.Size = New System.Drawing.Size(174, 88)
        Me.lstPrinters.TabIndex = 12
        Me.lstPrinters.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(200, 56)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(168, 23)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "Change Default Printer(s)"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'txtDefLBLPrint
        '
        Me.txtDefLBLPrint.Location = New System.Drawing.Point(200, 8)
        Me.txtDefLBLPrint.Name = "txtDefLBLPrint"
        Me.txtDefLBLPrint.Size = New System.Drawing.Size(174, 20)
        Me.txtDefLBLPrint.TabIndex = 9
        '
        'lblDefPrint
        '
        Me.lblDefPrint.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefPrint.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDefPrint.Appearance.Options.UseFont = True
        Me.lblDefPrint.Appearance.Options.UseForeColor = True
        Me.lblDefPrint.Location = New System.Drawing.Point(8, 8)
        Me.lblDefPrint.Name = "lblDefPrint"
        Me.lblDefPrint.Size = New System.Drawing.Size(134, 16)
        Me.lblDefPrint.TabIndex = 8
        Me.lblDefPrint.Text = "Default Label Printer"
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "jpeg"
        Me.OpenFileDialog1.Filter = "Picture Files (*.BMP;*.GIF;*.JPG)|*.BMP;*.GIF;*.JPG"
        Me.OpenFileDialog1.Title = "My Background Image"
        '
        'pPrintOpts
        '
        Me.pPrintOpts.Controls.Add(Me.lblPrintChange)
        Me.pPrintOpts.Controls.Add(Me.Button4)
        Me.pPrintOpts.Controls.Add(Me.rdoPrinterType)
        Me.pPrintOpts.Controls.Add(Me.lstPrinters)
        Me.pPrintOpts.Controls.Add(Me.btnClearDefs)
        Me.pPrintOpts.Controls.Add(Me.Button3)
        Me.pPrintOpts.Controls.Add(Me.txtDefDOCPrint)
        Me.pPrintOpts.Controls.Add(Me.lblDefPrint)
        Me.pPrintOpts.Controls.Add(Me.LabelControl1)
        Me.pPrintOpts.Controls.Add(Me.txtDefLBLPrint)
        Me.pPrintOpts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pPrintOpts.Location = New System.Drawing.Point(0, 208)
        Me.pPrintOpts.Name = "pPrintOpts"
        Me.pPrintOpts.Size = New System.Drawing.Size(720, 360)
        Me.pPrintOpts.TabIndex = 31
        '
        'frmCustom
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pPrintOpts)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCustom"
        Me.Text = "frmHelpMe"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefDOCPrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoPrinterType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefLBLPrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pPrintOpts.ResumeLayout(False)
        Me.pPrintOpts.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblDefPrint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefLBLPrint As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lstPrinters As System.Windows.Forms.ListBox
    Friend WithEvents rdoPrinterType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefDOCPrint As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents lblPrintChange As System.Windows.Forms.Label
    Friend WithEvents btnClearDefs As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents btnUseDefSysCol As System.Windows.Forms.Button
    Friend WithEvents cboxSysMainCol As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pPrintOpts As System.Windows.Forms.Panel
End Class
