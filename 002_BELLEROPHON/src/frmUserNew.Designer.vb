<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserNew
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pUsers As System.Windows.Forms.Panel
    Friend WithEvents lviewUsers As System.Windows.Forms.ListView
    Friend WithEvents lblUsers As System.Windows.Forms.Label
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents pStaff As System.Windows.Forms.Panel
    Friend WithEvents lblStaff As System.Windows.Forms.Label
    Friend WithEvents lviewStaff As System.Windows.Forms.ListView
    Friend WithEvents btnRefreshStaff As System.Windows.Forms.Button
    Friend WithEvents btnRefreshUsers As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnAmend As System.Windows.Forms.Button
    Friend WithEvents pNew As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboxAccess As System.Windows.Forms.ComboBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents btnSaveNew As System.Windows.Forms.Button
    Friend WithEvents pAmend As System.Windows.Forms.Panel
    Friend WithEvents lblAUser As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboxAAccess As System.Windows.Forms.ComboBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents cboxCustType As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboxACustType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents bKickAll As System.Windows.Forms.Button
    Friend WithEvents bKickSelected As System.Windows.Forms.Button
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents btnEnableAll As System.Windows.Forms.Button
    Friend WithEvents btnDisableAll As System.Windows.Forms.Button
    Private WithEvents Splitter2 As System.Windows.Forms.Splitter
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pFindName As System.Windows.Forms.Panel
    Friend WithEvents txtFindName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtFindUser As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmsUsers As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnTickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCreateLogin As System.Windows.Forms.Button
    Friend WithEvents Barcode1 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents BtnClearUserAlerts As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserNew))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.Barcode1 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pAmend = New System.Windows.Forms.Panel
        Me.BtnClearUserAlerts = New System.Windows.Forms.Button
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.lblFont = New System.Windows.Forms.Label
        Me.btnCreateLogin = New System.Windows.Forms.Button
        Me.chkEnabled = New System.Windows.Forms.CheckBox
        Me.cboxACustType = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.cboxAAccess = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAPassword = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAUsername = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblAUser = New System.Windows.Forms.Label
        Me.pNew = New System.Windows.Forms.Panel
        Me.cboxCustType = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.btnSaveNew = New System.Windows.Forms.Button
        Me.cboxAccess = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnAmend = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.pStaff = New System.Windows.Forms.Panel
        Me.lviewStaff = New System.Windows.Forms.ListView
        Me.pFindName = New System.Windows.Forms.Panel
        Me.txtFindName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnRefreshStaff = New System.Windows.Forms.Button
        Me.lblStaff = New System.Windows.Forms.Label
        Me.pUsers = New System.Windows.Forms.Panel
        Me.lviewUsers = New System.Windows.Forms.ListView
        Me.cmsUsers = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TickAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnReset = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtFindUser = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnEnableAll = New System.Windows.Forms.Button
        Me.btnDisableAll = New System.Windows.Forms.Button
        Me.bKickAll = New System.Windows.Forms.Button
        Me.bKickSelected = New System.Windows.Forms.Button
        Me.btnRefreshUsers = New System.Windows.Forms.Button
        Me.lblUsers = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pAmend.SuspendLayout()
        Me.pNew.SuspendLayout()
        Me.pStaff.SuspendLayout()
        Me.pFindName.SuspendLayout()
        Me.pUsers.SuspendLayout()
        Me.cmsUsers.SuspendLayout()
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
        Me.pTop.Size = New System.Drawing.Size(976, 20)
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
        Me.Label1.Size = New System.Drawing.Size(974, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "New/Amend Users"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(976, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.Barcode1)
        Me.pMain.Controls.Add(Me.Splitter2)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pAmend)
        Me.pMain.Controls.Add(Me.pNew)
        Me.pMain.Controls.Add(Me.btnAmend)
        Me.pMain.Controls.Add(Me.btnNew)
        Me.pMain.Controls.Add(Me.pStaff)
        Me.pMain.Controls.Add(Me.pUsers)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(976, 588)
        Me.pMain.TabIndex = 30
        '
        'Barcode1
        '
        Me.Barcode1.ApplyTilde = True
        Me.Barcode1.BackColor = System.Drawing.Color.White
        Me.Barcode1.BarHeightCM = "0.200"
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
        Me.Barcode1.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.A_and_B
        Me.Barcode1.DataToEncode = "1234567890"
        Me.Barcode1.DoPaint = True
        Me.Barcode1.FitControlToBarcode = True
        Me.Barcode1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode1.ForeColor = System.Drawing.Color.Black
        Me.Barcode1.LeftMarginCM = "0.100"
        Me.Barcode1.Location = New System.Drawing.Point(631, 491)
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowToWideRatio = "1.1"
        Me.Barcode1.PostnetHeightShort = "0.1270"
        Me.Barcode1.PostnetHeightTall = "0.3226"
        Me.Barcode1.PostnetSpacing = "0.066"
        Me.Barcode1.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.Screen_Resolution
        Me.Barcode1.ResolutionCustomDPI = "200.00"
        Me.Barcode1.ResolutionPrinterToUse = ""
        Me.Barcode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode1.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.No_Rotation
        Me.Barcode1.ShowText = False
        Me.Barcode1.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.Below_Barcode
        Me.Barcode1.Size = New System.Drawing.Size(97, 21)
        Me.Barcode1.SuppSeparationCM = "0.350"
        Me.Barcode1.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code_39
        Me.Barcode1.TabIndex = 451
        Me.Barcode1.TextFontColor = System.Drawing.Color.Black
        Me.Barcode1.TextMarginCM = "0.100"
        Me.Barcode1.TopMarginCM = "0.200"
        Me.Barcode1.UPCESystem = "1"
        Me.Barcode1.Visible = False
        Me.Barcode1.XDimensionCM = "0.0010"
        Me.Barcode1.XDimensionMILS = "0.4000"
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter2.Enabled = False
        Me.Splitter2.Location = New System.Drawing.Point(730, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(4, 586)
        Me.Splitter2.TabIndex = 149
        Me.Splitter2.TabStop = False
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Enabled = False
        Me.Splitter1.Location = New System.Drawing.Point(384, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 586)
        Me.Splitter1.TabIndex = 148
        Me.Splitter1.TabStop = False
        '
        'pAmend
        '
        Me.pAmend.Controls.Add(Me.BtnClearUserAlerts)
        Me.pAmend.Controls.Add(Me.lblFont)
        Me.pAmend.Controls.Add(Me.btnCreateLogin)
        Me.pAmend.Controls.Add(Me.chkEnabled)
        Me.pAmend.Controls.Add(Me.cboxACustType)
        Me.pAmend.Controls.Add(Me.Label8)
        Me.pAmend.Controls.Add(Me.btnUpdate)
        Me.pAmend.Controls.Add(Me.cboxAAccess)
        Me.pAmend.Controls.Add(Me.Label6)
        Me.pAmend.Controls.Add(Me.txtAPassword)
        Me.pAmend.Controls.Add(Me.Label5)
        Me.pAmend.Controls.Add(Me.txtAUsername)
        Me.pAmend.Controls.Add(Me.Label4)
        Me.pAmend.Controls.Add(Me.lblAUser)
        Me.pAmend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pAmend.Location = New System.Drawing.Point(576, 80)
        Me.pAmend.Name = "pAmend"
        Me.pAmend.Size = New System.Drawing.Size(152, 405)
        Me.pAmend.TabIndex = 146
        Me.pAmend.Visible = False
        '
        'BtnClearUserAlerts
        '
        Me.BtnClearUserAlerts.BackColor = System.Drawing.Color.White
        Me.BtnClearUserAlerts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClearUserAlerts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearUserAlerts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClearUserAlerts.ImageList = Me.ilSmall
        Me.BtnClearUserAlerts.Location = New System.Drawing.Point(8, 335)
        Me.BtnClearUserAlerts.Name = "BtnClearUserAlerts"
        Me.BtnClearUserAlerts.Size = New System.Drawing.Size(128, 25)
        Me.BtnClearUserAlerts.TabIndex = 453
        Me.BtnClearUserAlerts.TabStop = False
        Me.BtnClearUserAlerts.Text = "Clear User Alerts"
        Me.BtnClearUserAlerts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClearUserAlerts.UseVisualStyleBackColor = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "")
        Me.ilSmall.Images.SetKeyName(1, "")
        Me.ilSmall.Images.SetKeyName(2, "")
        Me.ilSmall.Images.SetKeyName(3, "")
        '
        'lblFont
        '
        Me.lblFont.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFont.ForeColor = System.Drawing.Color.Navy
        Me.lblFont.Location = New System.Drawing.Point(8, 386)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(104, 16)
        Me.lblFont.TabIndex = 452
        Me.lblFont.Text = "lblFont"
        Me.lblFont.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFont.Visible = False
        '
        'btnCreateLogin
        '
        Me.btnCreateLogin.BackColor = System.Drawing.Color.White
        Me.btnCreateLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateLogin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreateLogin.ImageList = Me.ilSmall
        Me.btnCreateLogin.Location = New System.Drawing.Point(8, 304)
        Me.btnCreateLogin.Name = "btnCreateLogin"
        Me.btnCreateLogin.Size = New System.Drawing.Size(128, 25)
        Me.btnCreateLogin.TabIndex = 158
        Me.btnCreateLogin.TabStop = False
        Me.btnCreateLogin.Text = "Create PDA Login Barcode"
        Me.btnCreateLogin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCreateLogin.UseVisualStyleBackColor = False
        '
        'chkEnabled
        '
        Me.chkEnabled.AutoSize = True
        Me.chkEnabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnabled.ForeColor = System.Drawing.Color.Navy
        Me.chkEnabled.Location = New System.Drawing.Point(8, 240)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.Size = New System.Drawing.Size(99, 17)
        Me.chkEnabled.TabIndex = 157
        Me.chkEnabled.Text = "User Enabled"
        Me.chkEnabled.UseVisualStyleBackColor = True
        '
        'cboxACustType
        '
        Me.cboxACustType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxACustType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxACustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxACustType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxACustType.Location = New System.Drawing.Point(8, 160)
        Me.cboxACustType.MaxLength = 40
        Me.cboxACustType.Name = "cboxACustType"
        Me.cboxACustType.Size = New System.Drawing.Size(128, 21)
        Me.cboxACustType.TabIndex = 154
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 155
        Me.Label8.Text = "Customer Type"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.ImageIndex = 1
        Me.btnUpdate.ImageList = Me.ilSmall
        Me.btnUpdate.Location = New System.Drawing.Point(8, 264)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(128, 32)
        Me.btnUpdate.TabIndex = 153
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update User"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'cboxAAccess
        '
        Me.cboxAAccess.BackColor = System.Drawing.Color.Honeydew
        Me.cboxAAccess.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxAAccess.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxAAccess.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxAAccess.Location = New System.Drawing.Point(8, 208)
        Me.cboxAAccess.MaxLength = 40
        Me.cboxAAccess.Name = "cboxAAccess"
        Me.cboxAAccess.Size = New System.Drawing.Size(48, 21)
        Me.cboxAAccess.TabIndex = 152
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 16)
        Me.Label6.TabIndex = 151
        Me.Label6.Text = "Access Level"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAPassword
        '
        Me.txtAPassword.BackColor = System.Drawing.Color.Honeydew
        Me.txtAPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAPassword.Location = New System.Drawing.Point(8, 114)
        Me.txtAPassword.MaxLength = 15
        Me.txtAPassword.Name = "txtAPassword"
        Me.txtAPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAPassword.Size = New System.Drawing.Size(128, 21)
        Me.txtAPassword.TabIndex = 150
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 149
        Me.Label5.Text = "Password"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAUsername
        '
        Me.txtAUsername.BackColor = System.Drawing.Color.MistyRose
        Me.txtAUsername.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAUsername.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAUsername.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAUsername.Location = New System.Drawing.Point(8, 64)
        Me.txtAUsername.MaxLength = 15
        Me.txtAUsername.Name = "txtAUsername"
        Me.txtAUsername.ReadOnly = True
        Me.txtAUsername.Size = New System.Drawing.Size(128, 21)
        Me.txtAUsername.TabIndex = 148
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 147
        Me.Label4.Text = "Username"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAUser
        '
        Me.lblAUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAUser.ForeColor = System.Drawing.Color.Navy
        Me.lblAUser.Location = New System.Drawing.Point(8, 8)
        Me.lblAUser.Name = "lblAUser"
        Me.lblAUser.Size = New System.Drawing.Size(136, 32)
        Me.lblAUser.TabIndex = 146
        Me.lblAUser.Text = "Amend User Details for "
        Me.lblAUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pNew
        '
        Me.pNew.Controls.Add(Me.cboxCustType)
        Me.pNew.Controls.Add(Me.Label7)
        Me.pNew.Controls.Add(Me.lblUser)
        Me.pNew.Controls.Add(Me.btnSaveNew)
        Me.pNew.Controls.Add(Me.cboxAccess)
        Me.pNew.Controls.Add(Me.Label3)
        Me.pNew.Controls.Add(Me.Label2)
        Me.pNew.Controls.Add(Me.txtPassword)
        Me.pNew.Controls.Add(Me.txtUsername)
        Me.pNew.Controls.Add(Me.Label16)
        Me.pNew.Location = New System.Drawing.Point(392, 80)
        Me.pNew.Name = "pNew"
        Me.pNew.Size = New System.Drawing.Size(152, 305)
        Me.pNew.TabIndex = 145
        Me.pNew.Visible = False
        '
        'cboxCustType
        '
        Me.cboxCustType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxCustType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxCustType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxCustType.Location = New System.Drawing.Point(8, 160)
        Me.cboxCustType.MaxLength = 40
        Me.cboxCustType.Name = "cboxCustType"
        Me.cboxCustType.Size = New System.Drawing.Size(128, 21)
        Me.cboxCustType.TabIndex = 146
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 147
        Me.Label7.Text = "Customer Type"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.Color.Navy
        Me.lblUser.Location = New System.Drawing.Point(16, 8)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(128, 32)
        Me.lblUser.TabIndex = 145
        Me.lblUser.Text = "New User Details"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSaveNew
        '
        Me.btnSaveNew.BackColor = System.Drawing.Color.White
        Me.btnSaveNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveNew.ImageIndex = 1
        Me.btnSaveNew.ImageList = Me.ilSmall
        Me.btnSaveNew.Location = New System.Drawing.Point(8, 264)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Size = New System.Drawing.Size(128, 32)
        Me.btnSaveNew.TabIndex = 3
        Me.btnSaveNew.TabStop = False
        Me.btnSaveNew.Text = "Save New User"
        Me.btnSaveNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveNew.UseVisualStyleBackColor = False
        '
        'cboxAccess
        '
        Me.cboxAccess.BackColor = System.Drawing.Color.Honeydew
        Me.cboxAccess.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxAccess.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxAccess.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxAccess.Location = New System.Drawing.Point(8, 208)
        Me.cboxAccess.MaxLength = 40
        Me.cboxAccess.Name = "cboxAccess"
        Me.cboxAccess.Size = New System.Drawing.Size(48, 21)
        Me.cboxAccess.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 192)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "Access Level"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "Password"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.Honeydew
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPassword.Location = New System.Drawing.Point(8, 112)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(128, 21)
        Me.txtPassword.TabIndex = 1
        '
        'txtUsername
        '
        Me.txtUsername.BackColor = System.Drawing.Color.Honeydew
        Me.txtUsername.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUsername.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsername.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtUsername.Location = New System.Drawing.Point(8, 64)
        Me.txtUsername.MaxLength = 15
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(128, 21)
        Me.txtUsername.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(8, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(128, 16)
        Me.Label16.TabIndex = 81
        Me.Label16.Text = "Suggested Username"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAmend
        '
        Me.btnAmend.BackColor = System.Drawing.Color.White
        Me.btnAmend.Enabled = False
        Me.btnAmend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAmend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmend.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAmend.ImageIndex = 2
        Me.btnAmend.ImageList = Me.ilSmall
        Me.btnAmend.Location = New System.Drawing.Point(592, 32)
        Me.btnAmend.Name = "btnAmend"
        Me.btnAmend.Size = New System.Drawing.Size(136, 40)
        Me.btnAmend.TabIndex = 144
        Me.btnAmend.TabStop = False
        Me.btnAmend.Text = "Amend User From Selected User"
        Me.btnAmend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAmend.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.White
        Me.btnNew.Enabled = False
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.ImageIndex = 3
        Me.btnNew.ImageList = Me.ilSmall
        Me.btnNew.Location = New System.Drawing.Point(392, 32)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(168, 40)
        Me.btnNew.TabIndex = 143
        Me.btnNew.TabStop = False
        Me.btnNew.Text = "Create New User From Selected Staff Member"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'pStaff
        '
        Me.pStaff.Controls.Add(Me.lviewStaff)
        Me.pStaff.Controls.Add(Me.pFindName)
        Me.pStaff.Controls.Add(Me.btnRefreshStaff)
        Me.pStaff.Controls.Add(Me.lblStaff)
        Me.pStaff.Dock = System.Windows.Forms.DockStyle.Left
        Me.pStaff.Location = New System.Drawing.Point(0, 0)
        Me.pStaff.Name = "pStaff"
        Me.pStaff.Size = New System.Drawing.Size(384, 586)
        Me.pStaff.TabIndex = 1
        '
        'lviewStaff
        '
        Me.lviewStaff.BackColor = System.Drawing.Color.MistyRose
        Me.lviewStaff.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewStaff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewStaff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewStaff.FullRowSelect = True
        Me.lviewStaff.GridLines = True
        Me.lviewStaff.HideSelection = False
        Me.lviewStaff.Location = New System.Drawing.Point(0, 48)
        Me.lviewStaff.MultiSelect = False
        Me.lviewStaff.Name = "lviewStaff"
        Me.lviewStaff.Size = New System.Drawing.Size(384, 512)
        Me.lviewStaff.TabIndex = 144
        Me.lviewStaff.TabStop = False
        Me.lviewStaff.UseCompatibleStateImageBehavior = False
        Me.lviewStaff.View = System.Windows.Forms.View.Details
        '
        'pFindName
        '
        Me.pFindName.Controls.Add(Me.txtFindName)
        Me.pFindName.Controls.Add(Me.Label9)
        Me.pFindName.Dock = System.Windows.Forms.DockStyle.Top
        Me.pFindName.Location = New System.Drawing.Point(0, 16)
        Me.pFindName.Name = "pFindName"
        Me.pFindName.Size = New System.Drawing.Size(384, 32)
        Me.pFindName.TabIndex = 145
        '
        'txtFindName
        '
        Me.txtFindName.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindName.Location = New System.Drawing.Point(80, 6)
        Me.txtFindName.MaxLength = 50
        Me.txtFindName.Name = "txtFindName"
        Me.txtFindName.Size = New System.Drawing.Size(288, 21)
        Me.txtFindName.TabIndex = 142
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 143
        Me.Label9.Text = "Find Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefreshStaff
        '
        Me.btnRefreshStaff.BackColor = System.Drawing.Color.White
        Me.btnRefreshStaff.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshStaff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshStaff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshStaff.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshStaff.ImageIndex = 0
        Me.btnRefreshStaff.ImageList = Me.ilSmall
        Me.btnRefreshStaff.Location = New System.Drawing.Point(0, 560)
        Me.btnRefreshStaff.Name = "btnRefreshStaff"
        Me.btnRefreshStaff.Size = New System.Drawing.Size(384, 26)
        Me.btnRefreshStaff.TabIndex = 143
        Me.btnRefreshStaff.TabStop = False
        Me.btnRefreshStaff.Text = "Refresh List"
        Me.btnRefreshStaff.UseVisualStyleBackColor = False
        '
        'lblStaff
        '
        Me.lblStaff.BackColor = System.Drawing.Color.Transparent
        Me.lblStaff.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblStaff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStaff.ForeColor = System.Drawing.Color.Navy
        Me.lblStaff.Location = New System.Drawing.Point(0, 0)
        Me.lblStaff.Name = "lblStaff"
        Me.lblStaff.Size = New System.Drawing.Size(384, 16)
        Me.lblStaff.TabIndex = 106
        Me.lblStaff.Text = "Staff Members"
        Me.lblStaff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pUsers
        '
        Me.pUsers.Controls.Add(Me.lviewUsers)
        Me.pUsers.Controls.Add(Me.btnReset)
        Me.pUsers.Controls.Add(Me.Panel1)
        Me.pUsers.Controls.Add(Me.btnEnableAll)
        Me.pUsers.Controls.Add(Me.btnDisableAll)
        Me.pUsers.Controls.Add(Me.bKickAll)
        Me.pUsers.Controls.Add(Me.bKickSelected)
        Me.pUsers.Controls.Add(Me.btnRefreshUsers)
        Me.pUsers.Controls.Add(Me.lblUsers)
        Me.pUsers.Dock = System.Windows.Forms.DockStyle.Right
        Me.pUsers.Location = New System.Drawing.Point(734, 0)
        Me.pUsers.Name = "pUsers"
        Me.pUsers.Size = New System.Drawing.Size(240, 586)
        Me.pUsers.TabIndex = 0
        '
        'lviewUsers
        '
        Me.lviewUsers.BackColor = System.Drawing.Color.MistyRose
        Me.lviewUsers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewUsers.CheckBoxes = True
        Me.lviewUsers.ContextMenuStrip = Me.cmsUsers
        Me.lviewUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewUsers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewUsers.FullRowSelect = True
        Me.lviewUsers.GridLines = True
        Me.lviewUsers.HideSelection = False
        Me.lviewUsers.Location = New System.Drawing.Point(0, 48)
        Me.lviewUsers.MultiSelect = False
        Me.lviewUsers.Name = "lviewUsers"
        Me.lviewUsers.Size = New System.Drawing.Size(240, 392)
        Me.lviewUsers.TabIndex = 104
        Me.lviewUsers.TabStop = False
        Me.lviewUsers.UseCompatibleStateImageBehavior = False
        Me.lviewUsers.View = System.Windows.Forms.View.Details
        '
        'cmsUsers
        '
        Me.cmsUsers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TickAllToolStripMenuItem, Me.UnTickAllToolStripMenuItem})
        Me.cmsUsers.Name = "cmsUsers"
        Me.cmsUsers.Size = New System.Drawing.Size(134, 48)
        '
        'TickAllToolStripMenuItem
        '
        Me.TickAllToolStripMenuItem.Name = "TickAllToolStripMenuItem"
        Me.TickAllToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.TickAllToolStripMenuItem.Text = "Tick All"
        '
        'UnTickAllToolStripMenuItem
        '
        Me.UnTickAllToolStripMenuItem.Name = "UnTickAllToolStripMenuItem"
        Me.UnTickAllToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.UnTickAllToolStripMenuItem.Text = "Un-Tick All"
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.White
        Me.btnReset.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReset.ImageIndex = 0
        Me.btnReset.ImageList = Me.ilSmall
        Me.btnReset.Location = New System.Drawing.Point(0, 440)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(240, 26)
        Me.btnReset.TabIndex = 452
        Me.btnReset.TabStop = False
        Me.btnReset.Text = "Reset Selected User Login"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtFindUser)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 32)
        Me.Panel1.TabIndex = 307
        '
        'txtFindUser
        '
        Me.txtFindUser.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindUser.Location = New System.Drawing.Point(72, 8)
        Me.txtFindUser.MaxLength = 50
        Me.txtFindUser.Name = "txtFindUser"
        Me.txtFindUser.Size = New System.Drawing.Size(160, 21)
        Me.txtFindUser.TabIndex = 142
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.TabIndex = 143
        Me.Label10.Text = "Find User"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEnableAll
        '
        Me.btnEnableAll.BackColor = System.Drawing.Color.White
        Me.btnEnableAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnEnableAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnableAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnableAll.ForeColor = System.Drawing.Color.Green
        Me.btnEnableAll.Image = CType(resources.GetObject("btnEnableAll.Image"), System.Drawing.Image)
        Me.btnEnableAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEnableAll.Location = New System.Drawing.Point(0, 466)
        Me.btnEnableAll.Name = "btnEnableAll"
        Me.btnEnableAll.Size = New System.Drawing.Size(240, 23)
        Me.btnEnableAll.TabIndex = 159
        Me.btnEnableAll.TabStop = False
        Me.btnEnableAll.Text = "Enable All Ticked Users"
        Me.btnEnableAll.UseVisualStyleBackColor = False
        '
        'btnDisableAll
        '
        Me.btnDisableAll.BackColor = System.Drawing.Color.White
        Me.btnDisableAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDisableAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDisableAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisableAll.ForeColor = System.Drawing.Color.Red
        Me.btnDisableAll.Image = CType(resources.GetObject("btnDisableAll.Image"), System.Drawing.Image)
        Me.btnDisableAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDisableAll.Location = New System.Drawing.Point(0, 489)
        Me.btnDisableAll.Name = "btnDisableAll"
        Me.btnDisableAll.Size = New System.Drawing.Size(240, 23)
        Me.btnDisableAll.TabIndex = 158
        Me.btnDisableAll.TabStop = False
        Me.btnDisableAll.Text = "Disable All Ticked Users"
        Me.btnDisableAll.UseVisualStyleBackColor = False
        '
        'bKickAll
        '
        Me.bKickAll.BackColor = System.Drawing.Color.White
        Me.bKickAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bKickAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bKickAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bKickAll.ForeColor = System.Drawing.Color.Maroon
        Me.bKickAll.Image = CType(resources.GetObject("bKickAll.Image"), System.Drawing.Image)
        Me.bKickAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bKickAll.Location = New System.Drawing.Point(0, 512)
        Me.bKickAll.Name = "bKickAll"
        Me.bKickAll.Size = New System.Drawing.Size(240, 24)
        Me.bKickAll.TabIndex = 306
        Me.bKickAll.TabStop = False
        Me.bKickAll.Text = "Kick All Users"
        Me.bKickAll.UseVisualStyleBackColor = False
        '
        'bKickSelected
        '
        Me.bKickSelected.BackColor = System.Drawing.Color.White
        Me.bKickSelected.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bKickSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bKickSelected.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bKickSelected.ForeColor = System.Drawing.Color.Maroon
        Me.bKickSelected.Image = CType(resources.GetObject("bKickSelected.Image"), System.Drawing.Image)
        Me.bKickSelected.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bKickSelected.Location = New System.Drawing.Point(0, 536)
        Me.bKickSelected.Name = "bKickSelected"
        Me.bKickSelected.Size = New System.Drawing.Size(240, 24)
        Me.bKickSelected.TabIndex = 306
        Me.bKickSelected.TabStop = False
        Me.bKickSelected.Text = "Kick Selected"
        Me.bKickSelected.UseVisualStyleBackColor = False
        '
        'btnRefreshUsers
        '
        Me.btnRefreshUsers.BackColor = System.Drawing.Color.White
        Me.btnRefreshUsers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshUsers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshUsers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshUsers.ImageIndex = 0
        Me.btnRefreshUsers.ImageList = Me.ilSmall
        Me.btnRefreshUsers.Location = New System.Drawing.Point(0, 560)
        Me.btnRefreshUsers.Name = "btnRefreshUsers"
        Me.btnRefreshUsers.Size = New System.Drawing.Size(240, 26)
        Me.btnRefreshUsers.TabIndex = 142
        Me.btnRefreshUsers.TabStop = False
        Me.btnRefreshUsers.Text = "Refresh List"
        Me.btnRefreshUsers.UseVisualStyleBackColor = False
        '
        'lblUsers
        '
        Me.lblUsers.BackColor = System.Drawing.Color.Transparent
        Me.lblUsers.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsers.ForeColor = System.Drawing.Color.Navy
        Me.lblUsers.Location = New System.Drawing.Point(0, 0)
        Me.lblUsers.Name = "lblUsers"
        Me.lblUsers.Size = New System.Drawing.Size(240, 16)
        Me.lblUsers.TabIndex = 105
        Me.lblUsers.Text = "Users"
        Me.lblUsers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmUserNew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(976, 616)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUserNew"
        Me.Text = "frmUserNew"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pAmend.ResumeLayout(False)
        Me.pAmend.PerformLayout()
        Me.pNew.ResumeLayout(False)
        Me.pNew.PerformLayout()
        Me.pStaff.ResumeLayout(False)
        Me.pFindName.ResumeLayout(False)
        Me.pFindName.PerformLayout()
        Me.pUsers.ResumeLayout(False)
        Me.cmsUsers.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
