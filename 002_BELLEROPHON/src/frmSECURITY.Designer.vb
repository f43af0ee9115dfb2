<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSECURITY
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents lvModules As System.Windows.Forms.ListView
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents ModuleName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btAddModule As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lvScreens As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btAddScreen As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbScreen As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvButtons As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btAddNewButton As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbCaption As System.Windows.Forms.TextBox
    Friend WithEvents btUpdateForm As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbButtonName As System.Windows.Forms.TextBox
    Friend WithEvents lvUserRIGHTS As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents bRemoveRights As System.Windows.Forms.Button
    Friend WithEvents bRemoveAllRights As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbUserName As System.Windows.Forms.TextBox
    Friend WithEvents bAddChecked As System.Windows.Forms.Button
    Friend WithEvents btFind As System.Windows.Forms.Button
    Friend WithEvents tbSYSUSER As System.Windows.Forms.TextBox
    Friend WithEvents bAddUserToUser As System.Windows.Forms.Button
    Friend WithEvents tbCopyUser As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btRemoveScreen As System.Windows.Forms.Button
    Friend WithEvents btRemoveModule As System.Windows.Forms.Button
    Friend WithEvents btRemoveButton As System.Windows.Forms.Button
    Friend WithEvents bCopyUser As System.Windows.Forms.Button
    Friend WithEvents tbCopySYS As System.Windows.Forms.TextBox
    Friend WithEvents tbFormName As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbModule As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tbFormName = New System.Windows.Forms.ComboBox
        Me.tbCaption = New System.Windows.Forms.TextBox
        Me.lvUserRIGHTS = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.lvScreens = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.btRemoveScreen = New System.Windows.Forms.Button
        Me.btAddScreen = New System.Windows.Forms.Button
        Me.lvButtons = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.lvModules = New System.Windows.Forms.ListView
        Me.SYSID = New System.Windows.Forms.ColumnHeader
        Me.ModuleName = New System.Windows.Forms.ColumnHeader
        Me.Label3 = New System.Windows.Forms.Label
        Me.btUpdateForm = New System.Windows.Forms.Button
        Me.bCopyUser = New System.Windows.Forms.Button
        Me.btFind = New System.Windows.Forms.Button
        Me.btRemoveButton = New System.Windows.Forms.Button
        Me.btAddNewButton = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.bAddUserToUser = New System.Windows.Forms.Button
        Me.bAddChecked = New System.Windows.Forms.Button
        Me.bRemoveRights = New System.Windows.Forms.Button
        Me.bRemoveAllRights = New System.Windows.Forms.Button
        Me.btRemoveModule = New System.Windows.Forms.Button
        Me.btAddModule = New System.Windows.Forms.Button
        Me.tbScreen = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbButtonName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbSYSUSER = New System.Windows.Forms.TextBox
        Me.tbCopySYS = New System.Windows.Forms.TextBox
        Me.tbCopyUser = New System.Windows.Forms.TextBox
        Me.tbUserName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbModule = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(846, 20)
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
        Me.Label1.Size = New System.Drawing.Size(844, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Security Levels"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(846, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tbFormName)
        Me.pMain.Controls.Add(Me.tbCaption)
        Me.pMain.Controls.Add(Me.lvUserRIGHTS)
        Me.pMain.Controls.Add(Me.lvScreens)
        Me.pMain.Controls.Add(Me.btRemoveScreen)
        Me.pMain.Controls.Add(Me.btAddScreen)
        Me.pMain.Controls.Add(Me.lvButtons)
        Me.pMain.Controls.Add(Me.lvModules)
        Me.pMain.Controls.Add(Me.Label3)
        Me.pMain.Controls.Add(Me.btUpdateForm)
        Me.pMain.Controls.Add(Me.bCopyUser)
        Me.pMain.Controls.Add(Me.btFind)
        Me.pMain.Controls.Add(Me.btRemoveButton)
        Me.pMain.Controls.Add(Me.btAddNewButton)
        Me.pMain.Controls.Add(Me.Label2)
        Me.pMain.Controls.Add(Me.bAddUserToUser)
        Me.pMain.Controls.Add(Me.bAddChecked)
        Me.pMain.Controls.Add(Me.bRemoveRights)
        Me.pMain.Controls.Add(Me.bRemoveAllRights)
        Me.pMain.Controls.Add(Me.btRemoveModule)
        Me.pMain.Controls.Add(Me.btAddModule)
        Me.pMain.Controls.Add(Me.tbScreen)
        Me.pMain.Controls.Add(Me.Label6)
        Me.pMain.Controls.Add(Me.Label5)
        Me.pMain.Controls.Add(Me.tbButtonName)
        Me.pMain.Controls.Add(Me.Label4)
        Me.pMain.Controls.Add(Me.tbSYSUSER)
        Me.pMain.Controls.Add(Me.tbCopySYS)
        Me.pMain.Controls.Add(Me.tbCopyUser)
        Me.pMain.Controls.Add(Me.tbUserName)
        Me.pMain.Controls.Add(Me.Label8)
        Me.pMain.Controls.Add(Me.tbModule)
        Me.pMain.Controls.Add(Me.Label7)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(846, 569)
        Me.pMain.TabIndex = 30
        '
        'tbFormName
        '
        Me.tbFormName.BackColor = System.Drawing.Color.Honeydew
        Me.tbFormName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tbFormName.FormattingEnabled = True
        Me.tbFormName.Location = New System.Drawing.Point(343, 226)
        Me.tbFormName.Name = "tbFormName"
        Me.tbFormName.Size = New System.Drawing.Size(236, 22)
        Me.tbFormName.TabIndex = 326
        '
        'tbCaption
        '
        Me.tbCaption.BackColor = System.Drawing.Color.Honeydew
        Me.tbCaption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCaption.Location = New System.Drawing.Point(686, 196)
        Me.tbCaption.MaxLength = 20
        Me.tbCaption.Name = "tbCaption"
        Me.tbCaption.Size = New System.Drawing.Size(139, 21)
        Me.tbCaption.TabIndex = 302
        '
        'lvUserRIGHTS
        '
        Me.lvUserRIGHTS.BackColor = System.Drawing.Color.MistyRose
        Me.lvUserRIGHTS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvUserRIGHTS.CheckBoxes = True
        Me.lvUserRIGHTS.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader7})
        Me.lvUserRIGHTS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvUserRIGHTS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvUserRIGHTS.FullRowSelect = True
        Me.lvUserRIGHTS.GridLines = True
        Me.lvUserRIGHTS.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvUserRIGHTS.HideSelection = False
        Me.lvUserRIGHTS.Location = New System.Drawing.Point(11, 319)
        Me.lvUserRIGHTS.MultiSelect = False
        Me.lvUserRIGHTS.Name = "lvUserRIGHTS"
        Me.lvUserRIGHTS.Size = New System.Drawing.Size(568, 245)
        Me.lvUserRIGHTS.TabIndex = 325
        Me.lvUserRIGHTS.TabStop = False
        Me.lvUserRIGHTS.UseCompatibleStateImageBehavior = False
        Me.lvUserRIGHTS.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.DisplayIndex = 1
        Me.ColumnHeader8.Text = "Module Name"
        Me.ColumnHeader8.Width = 150
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.DisplayIndex = 2
        Me.ColumnHeader9.Text = "Form Name"
        Me.ColumnHeader9.Width = 150
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.DisplayIndex = 3
        Me.ColumnHeader10.Text = "Button Name"
        Me.ColumnHeader10.Width = 150
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.DisplayIndex = 0
        Me.ColumnHeader7.Text = "SYSID"
        Me.ColumnHeader7.Width = 0
        '
        'lvScreens
        '
        Me.lvScreens.BackColor = System.Drawing.Color.MistyRose
        Me.lvScreens.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvScreens.CheckBoxes = True
        Me.lvScreens.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvScreens.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvScreens.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvScreens.FullRowSelect = True
        Me.lvScreens.GridLines = True
        Me.lvScreens.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvScreens.HideSelection = False
        Me.lvScreens.Location = New System.Drawing.Point(254, 14)
        Me.lvScreens.MultiSelect = False
        Me.lvScreens.Name = "lvScreens"
        Me.lvScreens.Size = New System.Drawing.Size(325, 183)
        Me.lvScreens.TabIndex = 325
        Me.lvScreens.TabStop = False
        Me.lvScreens.UseCompatibleStateImageBehavior = False
        Me.lvScreens.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "SYSID"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Screen Name"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Form Name"
        Me.ColumnHeader3.Width = 150
        '
        'btRemoveScreen
        '
        Me.btRemoveScreen.BackColor = System.Drawing.Color.White
        Me.btRemoveScreen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveScreen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveScreen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveScreen.ImageIndex = 3
        Me.btRemoveScreen.Location = New System.Drawing.Point(254, 285)
        Me.btRemoveScreen.Name = "btRemoveScreen"
        Me.btRemoveScreen.Size = New System.Drawing.Size(325, 25)
        Me.btRemoveScreen.TabIndex = 305
        Me.btRemoveScreen.TabStop = False
        Me.btRemoveScreen.Text = "Remove Selected Screen from Module"
        Me.btRemoveScreen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveScreen.UseVisualStyleBackColor = False
        '
        'btAddScreen
        '
        Me.btAddScreen.BackColor = System.Drawing.Color.White
        Me.btAddScreen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddScreen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddScreen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddScreen.ImageIndex = 3
        Me.btAddScreen.Location = New System.Drawing.Point(254, 254)
        Me.btAddScreen.Name = "btAddScreen"
        Me.btAddScreen.Size = New System.Drawing.Size(325, 25)
        Me.btAddScreen.TabIndex = 305
        Me.btAddScreen.TabStop = False
        Me.btAddScreen.Text = "Add New Screen to Selected Module"
        Me.btAddScreen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddScreen.UseVisualStyleBackColor = False
        '
        'lvButtons
        '
        Me.lvButtons.BackColor = System.Drawing.Color.MistyRose
        Me.lvButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvButtons.CheckBoxes = True
        Me.lvButtons.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader4})
        Me.lvButtons.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvButtons.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvButtons.FullRowSelect = True
        Me.lvButtons.GridLines = True
        Me.lvButtons.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvButtons.HideSelection = False
        Me.lvButtons.Location = New System.Drawing.Point(597, 14)
        Me.lvButtons.MultiSelect = False
        Me.lvButtons.Name = "lvButtons"
        Me.lvButtons.Size = New System.Drawing.Size(228, 172)
        Me.lvButtons.TabIndex = 325
        Me.lvButtons.TabStop = False
        Me.lvButtons.UseCompatibleStateImageBehavior = False
        Me.lvButtons.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.DisplayIndex = 1
        Me.ColumnHeader5.Text = "Button Caption"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.DisplayIndex = 2
        Me.ColumnHeader6.Text = "Button Name"
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 0
        Me.ColumnHeader4.Text = "SYSID"
        Me.ColumnHeader4.Width = 0
        '
        'lvModules
        '
        Me.lvModules.BackColor = System.Drawing.Color.MistyRose
        Me.lvModules.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvModules.CheckBoxes = True
        Me.lvModules.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SYSID, Me.ModuleName})
        Me.lvModules.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvModules.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvModules.FullRowSelect = True
        Me.lvModules.GridLines = True
        Me.lvModules.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvModules.HideSelection = False
        Me.lvModules.Location = New System.Drawing.Point(11, 14)
        Me.lvModules.MultiSelect = False
        Me.lvModules.Name = "lvModules"
        Me.lvModules.Size = New System.Drawing.Size(228, 204)
        Me.lvModules.TabIndex = 325
        Me.lvModules.TabStop = False
        Me.lvModules.UseCompatibleStateImageBehavior = False
        Me.lvModules.View = System.Windows.Forms.View.Details
        '
        'SYSID
        '
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'ModuleName
        '
        Me.ModuleName.Text = "Module Name"
        Me.ModuleName.Width = 200
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(254, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 24)
        Me.Label3.TabIndex = 308
        Me.Label3.Text = "Screen Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btUpdateForm
        '
        Me.btUpdateForm.BackColor = System.Drawing.Color.White
        Me.btUpdateForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdateForm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdateForm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdateForm.ImageIndex = 3
        Me.btUpdateForm.Location = New System.Drawing.Point(711, 254)
        Me.btUpdateForm.Name = "btUpdateForm"
        Me.btUpdateForm.Size = New System.Drawing.Size(114, 25)
        Me.btUpdateForm.TabIndex = 305
        Me.btUpdateForm.TabStop = False
        Me.btUpdateForm.Text = "Add from Form"
        Me.btUpdateForm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdateForm.UseVisualStyleBackColor = False
        '
        'bCopyUser
        '
        Me.bCopyUser.BackColor = System.Drawing.Color.White
        Me.bCopyUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bCopyUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bCopyUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bCopyUser.ImageIndex = 3
        Me.bCopyUser.Location = New System.Drawing.Point(801, 398)
        Me.bCopyUser.Name = "bCopyUser"
        Me.bCopyUser.Size = New System.Drawing.Size(24, 21)
        Me.bCopyUser.TabIndex = 305
        Me.bCopyUser.TabStop = False
        Me.bCopyUser.Text = ".."
        Me.bCopyUser.UseVisualStyleBackColor = False
        '
        'btFind
        '
        Me.btFind.BackColor = System.Drawing.Color.White
        Me.btFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFind.ImageIndex = 3
        Me.btFind.Location = New System.Drawing.Point(801, 319)
        Me.btFind.Name = "btFind"
        Me.btFind.Size = New System.Drawing.Size(24, 21)
        Me.btFind.TabIndex = 305
        Me.btFind.TabStop = False
        Me.btFind.Text = ".."
        Me.btFind.UseVisualStyleBackColor = False
        '
        'btRemoveButton
        '
        Me.btRemoveButton.BackColor = System.Drawing.Color.White
        Me.btRemoveButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveButton.ImageIndex = 3
        Me.btRemoveButton.Location = New System.Drawing.Point(597, 285)
        Me.btRemoveButton.Name = "btRemoveButton"
        Me.btRemoveButton.Size = New System.Drawing.Size(228, 25)
        Me.btRemoveButton.TabIndex = 305
        Me.btRemoveButton.TabStop = False
        Me.btRemoveButton.Text = "Remove Selected Button"
        Me.btRemoveButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveButton.UseVisualStyleBackColor = False
        '
        'btAddNewButton
        '
        Me.btAddNewButton.BackColor = System.Drawing.Color.White
        Me.btAddNewButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddNewButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddNewButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddNewButton.ImageIndex = 3
        Me.btAddNewButton.Location = New System.Drawing.Point(597, 254)
        Me.btAddNewButton.Name = "btAddNewButton"
        Me.btAddNewButton.Size = New System.Drawing.Size(108, 25)
        Me.btAddNewButton.TabIndex = 305
        Me.btAddNewButton.TabStop = False
        Me.btAddNewButton.Text = "Add New Button"
        Me.btAddNewButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddNewButton.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(254, 227)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 24)
        Me.Label2.TabIndex = 308
        Me.Label2.Text = "Form Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bAddUserToUser
        '
        Me.bAddUserToUser.BackColor = System.Drawing.Color.White
        Me.bAddUserToUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAddUserToUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bAddUserToUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddUserToUser.ImageIndex = 3
        Me.bAddUserToUser.Location = New System.Drawing.Point(597, 425)
        Me.bAddUserToUser.Name = "bAddUserToUser"
        Me.bAddUserToUser.Size = New System.Drawing.Size(228, 25)
        Me.bAddUserToUser.TabIndex = 305
        Me.bAddUserToUser.TabStop = False
        Me.bAddUserToUser.Text = "Add above Users Rights to User"
        Me.bAddUserToUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bAddUserToUser.UseVisualStyleBackColor = False
        '
        'bAddChecked
        '
        Me.bAddChecked.BackColor = System.Drawing.Color.White
        Me.bAddChecked.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAddChecked.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bAddChecked.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddChecked.ImageIndex = 3
        Me.bAddChecked.Location = New System.Drawing.Point(597, 346)
        Me.bAddChecked.Name = "bAddChecked"
        Me.bAddChecked.Size = New System.Drawing.Size(228, 25)
        Me.bAddChecked.TabIndex = 305
        Me.bAddChecked.TabStop = False
        Me.bAddChecked.Text = "Add Checked Access Level"
        Me.bAddChecked.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bAddChecked.UseVisualStyleBackColor = False
        '
        'bRemoveRights
        '
        Me.bRemoveRights.BackColor = System.Drawing.Color.White
        Me.bRemoveRights.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemoveRights.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bRemoveRights.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bRemoveRights.ImageIndex = 3
        Me.bRemoveRights.Location = New System.Drawing.Point(597, 471)
        Me.bRemoveRights.Name = "bRemoveRights"
        Me.bRemoveRights.Size = New System.Drawing.Size(228, 25)
        Me.bRemoveRights.TabIndex = 305
        Me.bRemoveRights.TabStop = False
        Me.bRemoveRights.Text = "Remove Checked"
        Me.bRemoveRights.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bRemoveRights.UseVisualStyleBackColor = False
        '
        'bRemoveAllRights
        '
        Me.bRemoveAllRights.BackColor = System.Drawing.Color.White
        Me.bRemoveAllRights.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemoveAllRights.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bRemoveAllRights.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bRemoveAllRights.ImageIndex = 3
        Me.bRemoveAllRights.Location = New System.Drawing.Point(597, 502)
        Me.bRemoveAllRights.Name = "bRemoveAllRights"
        Me.bRemoveAllRights.Size = New System.Drawing.Size(228, 25)
        Me.bRemoveAllRights.TabIndex = 305
        Me.bRemoveAllRights.TabStop = False
        Me.bRemoveAllRights.Text = "Clear All For User"
        Me.bRemoveAllRights.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bRemoveAllRights.UseVisualStyleBackColor = False
        '
        'btRemoveModule
        '
        Me.btRemoveModule.BackColor = System.Drawing.Color.White
        Me.btRemoveModule.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveModule.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveModule.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveModule.ImageIndex = 3
        Me.btRemoveModule.Location = New System.Drawing.Point(11, 285)
        Me.btRemoveModule.Name = "btRemoveModule"
        Me.btRemoveModule.Size = New System.Drawing.Size(228, 25)
        Me.btRemoveModule.TabIndex = 305
        Me.btRemoveModule.TabStop = False
        Me.btRemoveModule.Text = "Remove Selected Module"
        Me.btRemoveModule.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveModule.UseVisualStyleBackColor = False
        '
        'btAddModule
        '
        Me.btAddModule.BackColor = System.Drawing.Color.White
        Me.btAddModule.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddModule.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddModule.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddModule.ImageIndex = 3
        Me.btAddModule.Location = New System.Drawing.Point(11, 254)
        Me.btAddModule.Name = "btAddModule"
        Me.btAddModule.Size = New System.Drawing.Size(228, 25)
        Me.btAddModule.TabIndex = 305
        Me.btAddModule.TabStop = False
        Me.btAddModule.Text = "Add New Module"
        Me.btAddModule.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddModule.UseVisualStyleBackColor = False
        '
        'tbScreen
        '
        Me.tbScreen.BackColor = System.Drawing.Color.Honeydew
        Me.tbScreen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbScreen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbScreen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbScreen.Location = New System.Drawing.Point(343, 200)
        Me.tbScreen.MaxLength = 20
        Me.tbScreen.Name = "tbScreen"
        Me.tbScreen.Size = New System.Drawing.Size(236, 21)
        Me.tbScreen.TabIndex = 302
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(597, 227)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 24)
        Me.Label6.TabIndex = 308
        Me.Label6.Text = "Button Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(597, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 24)
        Me.Label5.TabIndex = 308
        Me.Label5.Text = "Button Caption"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbButtonName
        '
        Me.tbButtonName.BackColor = System.Drawing.Color.Honeydew
        Me.tbButtonName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbButtonName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbButtonName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbButtonName.Location = New System.Drawing.Point(686, 227)
        Me.tbButtonName.MaxLength = 20
        Me.tbButtonName.Name = "tbButtonName"
        Me.tbButtonName.Size = New System.Drawing.Size(139, 21)
        Me.tbButtonName.TabIndex = 302
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(11, 227)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 24)
        Me.Label4.TabIndex = 308
        Me.Label4.Text = "Module Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSYSUSER
        '
        Me.tbSYSUSER.BackColor = System.Drawing.Color.Honeydew
        Me.tbSYSUSER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSYSUSER.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSYSUSER.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSYSUSER.Location = New System.Drawing.Point(597, 350)
        Me.tbSYSUSER.MaxLength = 20
        Me.tbSYSUSER.Name = "tbSYSUSER"
        Me.tbSYSUSER.Size = New System.Drawing.Size(57, 21)
        Me.tbSYSUSER.TabIndex = 302
        Me.tbSYSUSER.Visible = False
        '
        'tbCopySYS
        '
        Me.tbCopySYS.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopySYS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopySYS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCopySYS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopySYS.Location = New System.Drawing.Point(696, 429)
        Me.tbCopySYS.MaxLength = 20
        Me.tbCopySYS.Name = "tbCopySYS"
        Me.tbCopySYS.Size = New System.Drawing.Size(99, 21)
        Me.tbCopySYS.TabIndex = 302
        Me.tbCopySYS.Visible = False
        '
        'tbCopyUser
        '
        Me.tbCopyUser.BackColor = System.Drawing.Color.Honeydew
        Me.tbCopyUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCopyUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCopyUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCopyUser.Location = New System.Drawing.Point(696, 398)
        Me.tbCopyUser.MaxLength = 20
        Me.tbCopyUser.Name = "tbCopyUser"
        Me.tbCopyUser.Size = New System.Drawing.Size(99, 21)
        Me.tbCopyUser.TabIndex = 302
        '
        'tbUserName
        '
        Me.tbUserName.BackColor = System.Drawing.Color.Honeydew
        Me.tbUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUserName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbUserName.Location = New System.Drawing.Point(666, 319)
        Me.tbUserName.MaxLength = 20
        Me.tbUserName.Name = "tbUserName"
        Me.tbUserName.Size = New System.Drawing.Size(129, 21)
        Me.tbUserName.TabIndex = 302
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(597, 398)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 24)
        Me.Label8.TabIndex = 308
        Me.Label8.Text = "Copy from user"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbModule
        '
        Me.tbModule.BackColor = System.Drawing.Color.Honeydew
        Me.tbModule.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbModule.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbModule.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbModule.Location = New System.Drawing.Point(100, 227)
        Me.tbModule.MaxLength = 20
        Me.tbModule.Name = "tbModule"
        Me.tbModule.Size = New System.Drawing.Size(139, 21)
        Me.tbModule.TabIndex = 302
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(597, 319)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 24)
        Me.Label7.TabIndex = 308
        Me.Label7.Text = "User Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSECURITY
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(846, 597)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSECURITY"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
