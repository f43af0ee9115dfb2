Partial Public Class frmUserShorts
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvScreens As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents bAddChecked As System.Windows.Forms.Button
    Friend WithEvents bRemoveRights As System.Windows.Forms.Button
    Friend WithEvents lvIcons As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserShorts))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.lvIcons = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lvScreens = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.bAddChecked = New System.Windows.Forms.Button
        Me.bRemoveRights = New System.Windows.Forms.Button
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
        Me.pTop.Size = New System.Drawing.Size(833, 20)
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
        Me.Label1.Size = New System.Drawing.Size(831, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "User Shortcuts"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(833, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.lvIcons)
        Me.pMain.Controls.Add(Me.lvScreens)
        Me.pMain.Controls.Add(Me.bAddChecked)
        Me.pMain.Controls.Add(Me.bRemoveRights)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(833, 569)
        Me.pMain.TabIndex = 30
        '
        'lvIcons
        '
        Me.lvIcons.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvIcons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvIcons.HideSelection = False
        Me.lvIcons.LargeImageList = Me.ImageList1
        Me.lvIcons.Location = New System.Drawing.Point(397, 5)
        Me.lvIcons.Name = "lvIcons"
        Me.lvIcons.Size = New System.Drawing.Size(259, 319)
        Me.lvIcons.TabIndex = 358
        Me.lvIcons.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "User-1.ico")
        Me.ImageList1.Images.SetKeyName(1, "1-51.ico")
        Me.ImageList1.Images.SetKeyName(2, "1-108.ico")
        Me.ImageList1.Images.SetKeyName(3, "2-57.ico")
        Me.ImageList1.Images.SetKeyName(4, "16-1.ico")
        Me.ImageList1.Images.SetKeyName(5, "0017 - Dial-Up Networking.ico")
        Me.ImageList1.Images.SetKeyName(6, "0020 - Recycle Bin Empty.ico")
        Me.ImageList1.Images.SetKeyName(7, "29-4.ico")
        Me.ImageList1.Images.SetKeyName(8, "100-182.ico")
        Me.ImageList1.Images.SetKeyName(9, "102-43.ico")
        Me.ImageList1.Images.SetKeyName(10, "103-27.ico")
        Me.ImageList1.Images.SetKeyName(11, "107-19.ico")
        Me.ImageList1.Images.SetKeyName(12, "0110 - Delete.ico")
        Me.ImageList1.Images.SetKeyName(13, "0115 - Display Properties.ico")
        Me.ImageList1.Images.SetKeyName(14, "0118 - Pie Chart.ico")
        Me.ImageList1.Images.SetKeyName(15, "0120 - Computer Info.ico")
        Me.ImageList1.Images.SetKeyName(16, "128-51.ico")
        Me.ImageList1.Images.SetKeyName(17, "128-62.ico")
        Me.ImageList1.Images.SetKeyName(18, "139-24.ico")
        Me.ImageList1.Images.SetKeyName(19, "200-63.ico")
        Me.ImageList1.Images.SetKeyName(20, "274-10.ico")
        Me.ImageList1.Images.SetKeyName(21, "281-6.ico")
        Me.ImageList1.Images.SetKeyName(22, "338-2.ico")
        Me.ImageList1.Images.SetKeyName(23, "418-1.ico")
        Me.ImageList1.Images.SetKeyName(24, "420-4.ico")
        Me.ImageList1.Images.SetKeyName(25, "471-7.ico")
        Me.ImageList1.Images.SetKeyName(26, "471-9.ico")
        Me.ImageList1.Images.SetKeyName(27, "502-11.ico")
        Me.ImageList1.Images.SetKeyName(28, "907-3.ico")
        Me.ImageList1.Images.SetKeyName(29, "1000-13.ico")
        Me.ImageList1.Images.SetKeyName(30, "1050-5.ico")
        Me.ImageList1.Images.SetKeyName(31, "1112.ico")
        Me.ImageList1.Images.SetKeyName(32, "1912-3.ico")
        Me.ImageList1.Images.SetKeyName(33, "2001-14.ico")
        Me.ImageList1.Images.SetKeyName(34, "4906.ico")
        Me.ImageList1.Images.SetKeyName(35, "7515.ico")
        Me.ImageList1.Images.SetKeyName(36, "9036-4.ico")
        Me.ImageList1.Images.SetKeyName(37, "9037.ico")
        Me.ImageList1.Images.SetKeyName(38, "9409.ico")
        Me.ImageList1.Images.SetKeyName(39, "9609.ico")
        Me.ImageList1.Images.SetKeyName(40, "23004.ico")
        Me.ImageList1.Images.SetKeyName(41, "barcode.ico")
        Me.ImageList1.Images.SetKeyName(42, "Cad2.ico")
        Me.ImageList1.Images.SetKeyName(43, "Copy of User-1.ico")
        Me.ImageList1.Images.SetKeyName(44, "Exclaim.ico")
        Me.ImageList1.Images.SetKeyName(45, "fax.ico")
        Me.ImageList1.Images.SetKeyName(46, "greenPen.ico")
        Me.ImageList1.Images.SetKeyName(47, "Preferences.ico")
        Me.ImageList1.Images.SetKeyName(48, "RedPen.ico")
        Me.ImageList1.Images.SetKeyName(49, "s3Alert.ico")
        Me.ImageList1.Images.SetKeyName(50, "s3Custom.ico")
        Me.ImageList1.Images.SetKeyName(51, "s3Interact.ico")
        '
        'lvScreens
        '
        Me.lvScreens.BackColor = System.Drawing.Color.MistyRose
        Me.lvScreens.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvScreens.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvScreens.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvScreens.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvScreens.FullRowSelect = True
        Me.lvScreens.GridLines = True
        Me.lvScreens.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvScreens.HideSelection = False
        Me.lvScreens.Location = New System.Drawing.Point(3, 5)
        Me.lvScreens.MultiSelect = False
        Me.lvScreens.Name = "lvScreens"
        Me.lvScreens.Size = New System.Drawing.Size(388, 406)
        Me.lvScreens.SmallImageList = Me.ImageList1
        Me.lvScreens.TabIndex = 357
        Me.lvScreens.TabStop = False
        Me.lvScreens.UseCompatibleStateImageBehavior = False
        Me.lvScreens.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 35
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Screen Name"
        Me.ColumnHeader2.Width = 300
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Form Name"
        Me.ColumnHeader3.Width = 0
        '
        'bAddChecked
        '
        Me.bAddChecked.BackColor = System.Drawing.Color.White
        Me.bAddChecked.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAddChecked.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bAddChecked.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAddChecked.ImageIndex = 3
        Me.bAddChecked.Location = New System.Drawing.Point(397, 330)
        Me.bAddChecked.Name = "bAddChecked"
        Me.bAddChecked.Size = New System.Drawing.Size(259, 38)
        Me.bAddChecked.TabIndex = 336
        Me.bAddChecked.TabStop = False
        Me.bAddChecked.Text = "Add Selected Screen to My ShortCuts with Selected Icon"
        Me.bAddChecked.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bAddChecked.UseVisualStyleBackColor = False
        '
        'bRemoveRights
        '
        Me.bRemoveRights.BackColor = System.Drawing.Color.White
        Me.bRemoveRights.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemoveRights.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bRemoveRights.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bRemoveRights.ImageIndex = 12
        Me.bRemoveRights.ImageList = Me.ImageList1
        Me.bRemoveRights.Location = New System.Drawing.Point(397, 374)
        Me.bRemoveRights.Name = "bRemoveRights"
        Me.bRemoveRights.Size = New System.Drawing.Size(259, 37)
        Me.bRemoveRights.TabIndex = 335
        Me.bRemoveRights.TabStop = False
        Me.bRemoveRights.Text = "Remove Checked Shortcut"
        Me.bRemoveRights.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bRemoveRights.UseVisualStyleBackColor = False
        '
        'frmUserShorts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(833, 597)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUserShorts"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
