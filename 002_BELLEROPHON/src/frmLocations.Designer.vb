<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLocations
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.cboxBaseTypes = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.btnCheckLoc = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.lFont = New System.Windows.Forms.Label
        Me.lFont2 = New System.Windows.Forms.Label
        Me.btnTick = New DevExpress.XtraEditors.SimpleButton
        Me.btnPrintTicked = New DevExpress.XtraEditors.SimpleButton
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveLoc = New DevExpress.XtraEditors.SimpleButton
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddRange = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddLoc = New DevExpress.XtraEditors.SimpleButton
        Me.Barcode1 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.tbTo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.tbBay = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.tbRack = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.tbRow = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.tbBase = New DevExpress.XtraEditors.TextEdit
        Me.gcLocs = New DevExpress.XtraGrid.GridControl
        Me.gvLocs = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblLocCount = New DevExpress.XtraEditors.LabelControl
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.cboxBaseTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcLocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cboxBaseTypes)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl6)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnCheckLoc)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnUpdate)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lFont)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lFont2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnTick)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnPrintTicked)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnPrint)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnRemoveLoc)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnClear)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnAddRange)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnAddLoc)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Barcode1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PictureBox2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbTo)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl4)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbBay)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbRack)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbRow)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.tbBase)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gcLocs)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblLocCount)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnRefresh)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(938, 570)
        Me.SplitContainerControl1.SplitterPosition = 196
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'cboxBaseTypes
        '
        Me.cboxBaseTypes.Location = New System.Drawing.Point(12, 507)
        Me.cboxBaseTypes.Name = "cboxBaseTypes"
        Me.cboxBaseTypes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxBaseTypes.Properties.MaxLength = 15
        Me.cboxBaseTypes.Size = New System.Drawing.Size(174, 20)
        Me.cboxBaseTypes.TabIndex = 14
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl6.Location = New System.Drawing.Point(11, 491)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(176, 14)
        Me.LabelControl6.TabIndex = 103
        Me.LabelControl6.Text = "Tick/Untick Base Type"
        '
        'btnCheckLoc
        '
        Me.btnCheckLoc.Location = New System.Drawing.Point(12, 239)
        Me.btnCheckLoc.Name = "btnCheckLoc"
        Me.btnCheckLoc.Size = New System.Drawing.Size(175, 26)
        Me.btnCheckLoc.TabIndex = 9
        Me.btnCheckLoc.Text = "Check Selected Location Contents"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(11, 175)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(177, 26)
        Me.btnUpdate.TabIndex = 7
        Me.btnUpdate.Text = "Update Selected Location Details"
        '
        'lFont
        '
        Me.lFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont.Location = New System.Drawing.Point(19, 540)
        Me.lFont.Name = "lFont"
        Me.lFont.Size = New System.Drawing.Size(100, 23)
        Me.lFont.TabIndex = 99
        Me.lFont.Text = "lfont"
        Me.lFont.Visible = False
        '
        'lFont2
        '
        Me.lFont2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFont2.Location = New System.Drawing.Point(87, 536)
        Me.lFont2.Name = "lFont2"
        Me.lFont2.Size = New System.Drawing.Size(100, 23)
        Me.lFont2.TabIndex = 98
        Me.lFont2.Text = "lfont2"
        Me.lFont2.Visible = False
        '
        'btnTick
        '
        Me.btnTick.Appearance.Options.UseTextOptions = True
        Me.btnTick.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnTick.Location = New System.Drawing.Point(11, 457)
        Me.btnTick.Name = "btnTick"
        Me.btnTick.Size = New System.Drawing.Size(177, 35)
        Me.btnTick.TabIndex = 13
        Me.btnTick.Text = "Tick/UnTick All Locations"
        '
        'btnPrintTicked
        '
        Me.btnPrintTicked.Location = New System.Drawing.Point(11, 425)
        Me.btnPrintTicked.Name = "btnPrintTicked"
        Me.btnPrintTicked.Size = New System.Drawing.Size(177, 26)
        Me.btnPrintTicked.TabIndex = 12
        Me.btnPrintTicked.Text = "Print Labels for Ticked Locations"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(11, 393)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(176, 26)
        Me.btnPrint.TabIndex = 11
        Me.btnPrint.Text = "Print Label for Selected Location"
        '
        'btnRemoveLoc
        '
        Me.btnRemoveLoc.Location = New System.Drawing.Point(11, 207)
        Me.btnRemoveLoc.Name = "btnRemoveLoc"
        Me.btnRemoveLoc.Size = New System.Drawing.Size(177, 26)
        Me.btnRemoveLoc.TabIndex = 8
        Me.btnRemoveLoc.Text = "Remove Ticked Locations"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(11, 271)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(177, 26)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear Above Location Details"
        '
        'btnAddRange
        '
        Me.btnAddRange.Enabled = False
        Me.btnAddRange.Location = New System.Drawing.Point(11, 143)
        Me.btnAddRange.Name = "btnAddRange"
        Me.btnAddRange.Size = New System.Drawing.Size(177, 26)
        Me.btnAddRange.TabIndex = 6
        Me.btnAddRange.Text = "Add a Range of New Locations"
        '
        'btnAddLoc
        '
        Me.btnAddLoc.Location = New System.Drawing.Point(10, 111)
        Me.btnAddLoc.Name = "btnAddLoc"
        Me.btnAddLoc.Size = New System.Drawing.Size(177, 26)
        Me.btnAddLoc.TabIndex = 5
        Me.btnAddLoc.Text = "Add New Location"
        '
        'Barcode1
        '
        Me.Barcode1.ApplyTilde = True
        Me.Barcode1.BackColor = System.Drawing.Color.White
        Me.Barcode1.BarHeightCM = "2.000"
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
        Me.Barcode1.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.AutoSwitch
        Me.Barcode1.DataToEncode = "1234567890"
        Me.Barcode1.DoPaint = True
        Me.Barcode1.FitControlToBarcode = False
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.200"
        Me.Barcode1.Location = New System.Drawing.Point(51, 305)
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowToWideRatio = "2.0"
        Me.Barcode1.PostnetHeightShort = "0.1270"
        Me.Barcode1.PostnetHeightTall = "0.3226"
        Me.Barcode1.PostnetSpacing = "0.066"
        Me.Barcode1.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.Printer
        Me.Barcode1.ResolutionCustomDPI = "200.00"
        Me.Barcode1.ResolutionPrinterToUse = ""
        Me.Barcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode1.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.Rotate0
        Me.Barcode1.ShowText = True
        Me.Barcode1.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.None
        Me.Barcode1.Size = New System.Drawing.Size(105, 80)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.CODE39Standard
        Me.Barcode1.TabIndex = 89
        Me.Barcode1.TabStop = False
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
        Me.PictureBox2.Location = New System.Drawing.Point(11, 303)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(176, 88)
        Me.PictureBox2.TabIndex = 90
        Me.PictureBox2.TabStop = False
        '
        'tbTo
        '
        Me.tbTo.Location = New System.Drawing.Point(121, 85)
        Me.tbTo.Name = "tbTo"
        Me.tbTo.Properties.MaxLength = 9
        Me.tbTo.Size = New System.Drawing.Size(65, 20)
        Me.tbTo.TabIndex = 4
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(109, 88)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl5.TabIndex = 87
        Me.LabelControl5.Text = "to"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(10, 88)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl4.TabIndex = 86
        Me.LabelControl4.Text = "Bay"
        '
        'tbBay
        '
        Me.tbBay.Location = New System.Drawing.Point(39, 85)
        Me.tbBay.Name = "tbBay"
        Me.tbBay.Properties.MaxLength = 9
        Me.tbBay.Size = New System.Drawing.Size(65, 20)
        Me.tbBay.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(10, 63)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl3.TabIndex = 84
        Me.LabelControl3.Text = "Rack"
        '
        'tbRack
        '
        Me.tbRack.Location = New System.Drawing.Point(39, 60)
        Me.tbRack.Name = "tbRack"
        Me.tbRack.Properties.MaxLength = 5
        Me.tbRack.Size = New System.Drawing.Size(65, 20)
        Me.tbRack.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(10, 37)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(21, 13)
        Me.LabelControl2.TabIndex = 82
        Me.LabelControl2.Text = "Row"
        '
        'tbRow
        '
        Me.tbRow.Location = New System.Drawing.Point(39, 34)
        Me.tbRow.Name = "tbRow"
        Me.tbRow.Properties.MaxLength = 5
        Me.tbRow.Size = New System.Drawing.Size(66, 20)
        Me.tbRow.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(10, 10)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl1.TabIndex = 80
        Me.LabelControl1.Text = "Base"
        '
        'tbBase
        '
        Me.tbBase.Location = New System.Drawing.Point(39, 7)
        Me.tbBase.Name = "tbBase"
        Me.tbBase.Properties.MaxLength = 15
        Me.tbBase.Size = New System.Drawing.Size(149, 20)
        Me.tbBase.TabIndex = 0
        '
        'gcLocs
        '
        Me.gcLocs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcLocs.EmbeddedNavigator.Name = ""
        Me.gcLocs.Location = New System.Drawing.Point(0, 0)
        Me.gcLocs.MainView = Me.gvLocs
        Me.gcLocs.Name = "gcLocs"
        Me.gcLocs.Size = New System.Drawing.Size(736, 531)
        Me.gcLocs.TabIndex = 11
        Me.gcLocs.TabStop = False
        Me.gcLocs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLocs})
        '
        'gvLocs
        '
        Me.gvLocs.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvLocs.GridControl = Me.gcLocs
        Me.gvLocs.Name = "gvLocs"
        Me.gvLocs.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvLocs.OptionsView.ColumnAutoWidth = False
        Me.gvLocs.OptionsView.ShowGroupPanel = False
        Me.gvLocs.OptionsView.ShowIndicator = False
        '
        'lblLocCount
        '
        Me.lblLocCount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLocCount.Location = New System.Drawing.Point(0, 531)
        Me.lblLocCount.Name = "lblLocCount"
        Me.lblLocCount.Size = New System.Drawing.Size(6, 13)
        Me.lblLocCount.TabIndex = 87
        Me.lblLocCount.Text = "0"
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(0, 544)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(736, 26)
        Me.btnRefresh.TabIndex = 92
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        '
        'frmLocations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 570)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLocations"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.cboxBaseTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcLocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gcLocs As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLocs As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbBase As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbRack As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbRow As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbBay As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Barcode1 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAddLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddRange As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemoveLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTick As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrintTicked As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lFont As System.Windows.Forms.Label
    Friend WithEvents lFont2 As System.Windows.Forms.Label
    Friend WithEvents lblLocCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCheckLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboxBaseTypes As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
End Class
