<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSawQueue
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rTime As System.Windows.Forms.Timer
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lRemain As System.Windows.Forms.Label
    Friend WithEvents lvCutList As System.Windows.Forms.ListView
    Friend WithEvents Colour As System.Windows.Forms.ColumnHeader
    Friend WithEvents Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents ORDERNO As System.Windows.Forms.ColumnHeader
    Friend WithEvents QTY As System.Windows.Forms.ColumnHeader
    Friend WithEvents X As System.Windows.Forms.ColumnHeader
    Friend WithEvents Y As System.Windows.Forms.ColumnHeader
    Friend WithEvents Z As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbDate As System.Windows.Forms.Label
    Friend WithEvents btForward As System.Windows.Forms.Button
    Friend WithEvents btBack As System.Windows.Forms.Button
    Friend WithEvents lFont2 As System.Windows.Forms.Label
    Friend WithEvents lFont As System.Windows.Forms.Label
    Friend WithEvents Barcode1 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents lvDone As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lCutToday As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSawQueue))
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.pMain = New System.Windows.Forms.Panel
        Me.Barcode1 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.lFont2 = New System.Windows.Forms.Label
        Me.lFont = New System.Windows.Forms.Label
        Me.lvCutList = New System.Windows.Forms.ListView
        Me.Colour = New System.Windows.Forms.ColumnHeader
        Me.Code = New System.Windows.Forms.ColumnHeader
        Me.ORDERNO = New System.Windows.Forms.ColumnHeader
        Me.QTY = New System.Windows.Forms.ColumnHeader
        Me.X = New System.Windows.Forms.ColumnHeader
        Me.Y = New System.Windows.Forms.ColumnHeader
        Me.Z = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lvDone = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.lCutToday = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbDate = New System.Windows.Forms.Label
        Me.btForward = New System.Windows.Forms.Button
        Me.btBack = New System.Windows.Forms.Button
        Me.lRemain = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.rTime = New System.Windows.Forms.Timer(Me.components)
        Me.pMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "ARW06LT.ICO")
        Me.ilSmall.Images.SetKeyName(1, "ARW06RT.ICO")
        Me.ilSmall.Images.SetKeyName(2, "DISK.ICO")
        Me.ilSmall.Images.SetKeyName(3, "Delete.bmp")
        Me.ilSmall.Images.SetKeyName(4, "Refresh.bmp")
        '
        'pMain
        '
        Me.pMain.AllowDrop = True
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.Barcode1)
        Me.pMain.Controls.Add(Me.lFont2)
        Me.pMain.Controls.Add(Me.lFont)
        Me.pMain.Controls.Add(Me.lvCutList)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(879, 609)
        Me.pMain.TabIndex = 34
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
        Me.Barcode1.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.Auto
        Me.Barcode1.DataToEncode = "1234567890"
        Me.Barcode1.DoPaint = True
        Me.Barcode1.FitControlToBarcode = True
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.200"
        Me.Barcode1.Location = New System.Drawing.Point(454, 449)
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowToWideRatio = "2.0"
        Me.Barcode1.PostnetHeightShort = "0.1270"
        Me.Barcode1.PostnetHeightTall = "0.3226"
        Me.Barcode1.PostnetSpacing = "0.066"
        Me.Barcode1.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.DPI_200
        Me.Barcode1.ResolutionCustomDPI = "200.00"
        Me.Barcode1.ResolutionPrinterToUse = ""
        Me.Barcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode1.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.BeforePrinter_0
        Me.Barcode1.ShowText = False
        Me.Barcode1.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.BelowBarCode
        Me.Barcode1.Size = New System.Drawing.Size(105, 51)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code128
        Me.Barcode1.TabIndex = 448
        Me.Barcode1.TextFontColor = System.Drawing.Color.Black
        Me.Barcode1.TextMarginCM = "0.100"
        Me.Barcode1.TopMarginCM = "0.200"
        Me.Barcode1.UPCESystem = "1"
        Me.Barcode1.Visible = False
        Me.Barcode1.XDimensionCM = "0.0260"
        Me.Barcode1.XDimensionMILS = "10.2362"
        '
        'lFont2
        '
        Me.lFont2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont2.Location = New System.Drawing.Point(396, 300)
        Me.lFont2.Name = "lFont2"
        Me.lFont2.Size = New System.Drawing.Size(100, 23)
        Me.lFont2.TabIndex = 447
        Me.lFont2.Visible = False
        '
        'lFont
        '
        Me.lFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont.Location = New System.Drawing.Point(388, 292)
        Me.lFont.Name = "lFont"
        Me.lFont.Size = New System.Drawing.Size(100, 23)
        Me.lFont.TabIndex = 446
        Me.lFont.Visible = False
        '
        'lvCutList
        '
        Me.lvCutList.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lvCutList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvCutList.CheckBoxes = True
        Me.lvCutList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colour, Me.Code, Me.ORDERNO, Me.QTY, Me.X, Me.Y, Me.Z, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lvCutList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCutList.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCutList.ForeColor = System.Drawing.Color.White
        Me.lvCutList.FullRowSelect = True
        Me.lvCutList.GridLines = True
        Me.lvCutList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvCutList.HideSelection = False
        Me.lvCutList.Location = New System.Drawing.Point(0, 0)
        Me.lvCutList.MultiSelect = False
        Me.lvCutList.Name = "lvCutList"
        Me.lvCutList.Size = New System.Drawing.Size(592, 607)
        Me.lvCutList.TabIndex = 445
        Me.lvCutList.TabStop = False
        Me.lvCutList.UseCompatibleStateImageBehavior = False
        Me.lvCutList.View = System.Windows.Forms.View.Details
        '
        'Colour
        '
        Me.Colour.Text = "Colour"
        Me.Colour.Width = 128
        '
        'Code
        '
        Me.Code.Text = "Code"
        Me.Code.Width = 65
        '
        'ORDERNO
        '
        Me.ORDERNO.Text = "Material"
        Me.ORDERNO.Width = 150
        '
        'QTY
        '
        Me.QTY.Text = "QTY"
        '
        'X
        '
        Me.X.Text = "X"
        '
        'Y
        '
        Me.Y.Text = "Y"
        '
        'Z
        '
        Me.Z.Text = "Z"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Batch"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Seq."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lvDone)
        Me.Panel1.Controls.Add(Me.lCutToday)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.lRemain)
        Me.Panel1.Controls.Add(Me.Splitter1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(592, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(285, 607)
        Me.Panel1.TabIndex = 444
        '
        'lvDone
        '
        Me.lvDone.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lvDone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvDone.CheckBoxes = True
        Me.lvDone.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lvDone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDone.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDone.ForeColor = System.Drawing.Color.White
        Me.lvDone.FullRowSelect = True
        Me.lvDone.GridLines = True
        Me.lvDone.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvDone.HideSelection = False
        Me.lvDone.Location = New System.Drawing.Point(8, 34)
        Me.lvDone.MultiSelect = False
        Me.lvDone.Name = "lvDone"
        Me.lvDone.Size = New System.Drawing.Size(277, 495)
        Me.lvDone.TabIndex = 497
        Me.lvDone.TabStop = False
        Me.lvDone.UseCompatibleStateImageBehavior = False
        Me.lvDone.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Colour"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Code"
        Me.ColumnHeader2.Width = 40
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Material"
        Me.ColumnHeader3.Width = 75
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "QTY"
        Me.ColumnHeader4.Width = 35
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "X"
        Me.ColumnHeader5.Width = 25
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Y"
        Me.ColumnHeader6.Width = 25
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Z"
        Me.ColumnHeader7.Width = 25
        '
        'lCutToday
        '
        Me.lCutToday.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lCutToday.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCutToday.ForeColor = System.Drawing.Color.Navy
        Me.lCutToday.Location = New System.Drawing.Point(8, 529)
        Me.lCutToday.Name = "lCutToday"
        Me.lCutToday.Size = New System.Drawing.Size(277, 39)
        Me.lCutToday.TabIndex = 496
        Me.lCutToday.Text = "Cut today"
        Me.lCutToday.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbDate)
        Me.Panel2.Controls.Add(Me.btForward)
        Me.Panel2.Controls.Add(Me.btBack)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(8, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(277, 34)
        Me.Panel2.TabIndex = 494
        '
        'lbDate
        '
        Me.lbDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbDate.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDate.ForeColor = System.Drawing.Color.Navy
        Me.lbDate.Location = New System.Drawing.Point(70, 0)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Size = New System.Drawing.Size(142, 34)
        Me.lbDate.TabIndex = 492
        Me.lbDate.Text = "today"
        Me.lbDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btForward
        '
        Me.btForward.BackColor = System.Drawing.Color.RoyalBlue
        Me.btForward.Dock = System.Windows.Forms.DockStyle.Right
        Me.btForward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btForward.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btForward.ForeColor = System.Drawing.Color.Transparent
        Me.btForward.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btForward.Location = New System.Drawing.Point(212, 0)
        Me.btForward.Name = "btForward"
        Me.btForward.Size = New System.Drawing.Size(65, 34)
        Me.btForward.TabIndex = 491
        Me.btForward.TabStop = False
        Me.btForward.Text = "Next >>"
        Me.btForward.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btForward.UseVisualStyleBackColor = False
        '
        'btBack
        '
        Me.btBack.BackColor = System.Drawing.Color.RoyalBlue
        Me.btBack.Dock = System.Windows.Forms.DockStyle.Left
        Me.btBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBack.ForeColor = System.Drawing.Color.Transparent
        Me.btBack.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btBack.Location = New System.Drawing.Point(0, 0)
        Me.btBack.Name = "btBack"
        Me.btBack.Size = New System.Drawing.Size(70, 34)
        Me.btBack.TabIndex = 479
        Me.btBack.TabStop = False
        Me.btBack.Text = "<< Prev"
        Me.btBack.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBack.UseVisualStyleBackColor = False
        '
        'lRemain
        '
        Me.lRemain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lRemain.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRemain.ForeColor = System.Drawing.Color.Navy
        Me.lRemain.Location = New System.Drawing.Point(8, 568)
        Me.lRemain.Name = "lRemain"
        Me.lRemain.Size = New System.Drawing.Size(277, 39)
        Me.lRemain.TabIndex = 489
        Me.lRemain.Text = "Remaining on List"
        Me.lRemain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(8, 607)
        Me.Splitter1.TabIndex = 473
        Me.Splitter1.TabStop = False
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(879, 8)
        Me.Splitter4.TabIndex = 33
        Me.Splitter4.TabStop = False
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(879, 20)
        Me.pTop.TabIndex = 32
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
        Me.Label1.Size = New System.Drawing.Size(877, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Schelling Tool"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rTime
        '
        Me.rTime.Enabled = True
        Me.rTime.Interval = 300000
        '
        'frmSawQueue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(879, 637)
        Me.ControlBox = False
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSawQueue"
        Me.Text = "Schelling Tool - part of the Global Management System"
        Me.pMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
