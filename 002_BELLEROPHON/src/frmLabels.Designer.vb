<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLabels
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
    Friend WithEvents tbDescription As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbItemCode As System.Windows.Forms.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Barcode1 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents btLabel As System.Windows.Forms.Button
    Friend WithEvents lFont As System.Windows.Forms.Label
    Friend WithEvents lFont2 As System.Windows.Forms.Label
    Friend WithEvents lCodeColour As System.Windows.Forms.Label
    Friend WithEvents lProductCode As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lQTY As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLabels))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tbItemCode = New System.Windows.Forms.TextBox
        Me.lQTY = New System.Windows.Forms.Label
        Me.lCodeColour = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbDescription = New System.Windows.Forms.Label
        Me.lProductCode = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.lFont2 = New System.Windows.Forms.Label
        Me.lFont = New System.Windows.Forms.Label
        Me.btLabel = New System.Windows.Forms.Button
        Me.Barcode1 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(718, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Multi Labels"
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
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tbItemCode)
        Me.pMain.Controls.Add(Me.lQTY)
        Me.pMain.Controls.Add(Me.lCodeColour)
        Me.pMain.Controls.Add(Me.Label4)
        Me.pMain.Controls.Add(Me.tbDescription)
        Me.pMain.Controls.Add(Me.lProductCode)
        Me.pMain.Controls.Add(Me.Label41)
        Me.pMain.Controls.Add(Me.Label3)
        Me.pMain.Controls.Add(Me.Label5)
        Me.pMain.Controls.Add(Me.Label44)
        Me.pMain.Controls.Add(Me.lFont2)
        Me.pMain.Controls.Add(Me.lFont)
        Me.pMain.Controls.Add(Me.btLabel)
        Me.pMain.Controls.Add(Me.Barcode1)
        Me.pMain.Controls.Add(Me.PictureBox2)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 540)
        Me.pMain.TabIndex = 30
        '
        'tbItemCode
        '
        Me.tbItemCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbItemCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbItemCode.Location = New System.Drawing.Point(11, 38)
        Me.tbItemCode.Name = "tbItemCode"
        Me.tbItemCode.Size = New System.Drawing.Size(243, 20)
        Me.tbItemCode.TabIndex = 85
        '
        'lQTY
        '
        Me.lQTY.BackColor = System.Drawing.Color.MistyRose
        Me.lQTY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lQTY.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lQTY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lQTY.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lQTY.Location = New System.Drawing.Point(58, 235)
        Me.lQTY.Name = "lQTY"
        Me.lQTY.Size = New System.Drawing.Size(196, 20)
        Me.lQTY.TabIndex = 83
        Me.lQTY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lCodeColour
        '
        Me.lCodeColour.BackColor = System.Drawing.Color.MistyRose
        Me.lCodeColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCodeColour.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCodeColour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCodeColour.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lCodeColour.Location = New System.Drawing.Point(58, 206)
        Me.lCodeColour.Name = "lCodeColour"
        Me.lCodeColour.Size = New System.Drawing.Size(196, 20)
        Me.lCodeColour.TabIndex = 83
        Me.lCodeColour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 235)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 24)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "QTY"
        '
        'tbDescription
        '
        Me.tbDescription.BackColor = System.Drawing.Color.MistyRose
        Me.tbDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDescription.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbDescription.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.tbDescription.Location = New System.Drawing.Point(58, 175)
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.Size = New System.Drawing.Size(196, 20)
        Me.tbDescription.TabIndex = 84
        Me.tbDescription.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lProductCode
        '
        Me.lProductCode.BackColor = System.Drawing.Color.MistyRose
        Me.lProductCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lProductCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProductCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lProductCode.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lProductCode.Location = New System.Drawing.Point(58, 143)
        Me.lProductCode.Name = "lProductCode"
        Me.lProductCode.Size = New System.Drawing.Size(196, 20)
        Me.lProductCode.TabIndex = 84
        Me.lProductCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(8, 206)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(59, 24)
        Me.Label41.TabIndex = 82
        Me.Label41.Text = "Colour"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 16)
        Me.Label3.TabIndex = 81
        Me.Label3.Text = "Item to Print"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 16)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "Desc."
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(8, 143)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(59, 16)
        Me.Label44.TabIndex = 81
        Me.Label44.Text = "Code"
        '
        'lFont2
        '
        Me.lFont2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont2.Location = New System.Drawing.Point(325, 25)
        Me.lFont2.Name = "lFont2"
        Me.lFont2.Size = New System.Drawing.Size(100, 23)
        Me.lFont2.TabIndex = 80
        Me.lFont2.Visible = False
        '
        'lFont
        '
        Me.lFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont.Location = New System.Drawing.Point(197, 38)
        Me.lFont.Name = "lFont"
        Me.lFont.Size = New System.Drawing.Size(100, 23)
        Me.lFont.TabIndex = 79
        Me.lFont.Visible = False
        '
        'btLabel
        '
        Me.btLabel.BackColor = System.Drawing.Color.Transparent
        Me.btLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLabel.Image = CType(resources.GetObject("btLabel.Image"), System.Drawing.Image)
        Me.btLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLabel.Location = New System.Drawing.Point(11, 271)
        Me.btLabel.Name = "btLabel"
        Me.btLabel.Size = New System.Drawing.Size(243, 23)
        Me.btLabel.TabIndex = 78
        Me.btLabel.Text = "Print Label for Item"
        Me.btLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLabel.UseVisualStyleBackColor = False
        Me.btLabel.Visible = False
        '
        'Barcode1
        '
        Me.Barcode1.ApplyTilde = True
        Me.Barcode1.BackColor = System.Drawing.Color.White
        Me.Barcode1.BarHeightCM = "1.000"
        Me.Barcode1.CaptionAbove = ""
        Me.Barcode1.CaptionBelow = ""
        Me.Barcode1.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionBottomSpace = "0.10"
        Me.Barcode1.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode1.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode1.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode1.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode1.CaptionTopSpace = "0.10"
        Me.Barcode1.CheckCharacter = True
        Me.Barcode1.CheckCharacterInText = False
        Me.Barcode1.CODABARStartChar = "A"
        Me.Barcode1.CODABARStopChar = "B"
        Me.Barcode1.Code128Set = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets)
        Me.Barcode1.DataToEncode = "1234567890"
        Me.Barcode1.DoPaint = True
        Me.Barcode1.FitControlToBarcode = True
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.200"
        Me.Barcode1.Location = New System.Drawing.Point(84, 71)
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowToWideRatio = "2.0"
        Me.Barcode1.PostnetHeightShort = "0.1270"
        Me.Barcode1.PostnetHeightTall = "0.3226"
        Me.Barcode1.PostnetSpacing = "0.066"
        Me.Barcode1.Resolution = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions)
        Me.Barcode1.ResolutionCustomDPI = "200.00"
        Me.Barcode1.ResolutionPrinterToUse = ""
        Me.Barcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode1.RotationAngle = CType(0, IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles)
        Me.Barcode1.ShowText = False
        Me.Barcode1.ShowTextLocation = CType(1, IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions)
        Me.Barcode1.Size = New System.Drawing.Size(105, 51)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = CType(2, IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies)
        Me.Barcode1.TabIndex = 77
        Me.Barcode1.TextFontColor = System.Drawing.Color.Black
        Me.Barcode1.TextMarginCM = "0.100"
        Me.Barcode1.TopMarginCM = "0.200"
        Me.Barcode1.UPCESystem = "1"
        Me.Barcode1.XDimensionCM = "0.0260"
        Me.Barcode1.XDimensionMILS = "10.2362"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(11, 64)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(243, 67)
        Me.PictureBox2.TabIndex = 76
        Me.PictureBox2.TabStop = False
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        '
        'frmLabels
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmLabels"
        Me.Text = "frmLables"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
