Partial Public Class frmDesk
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pBott As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lblClock As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents mTimer As System.Windows.Forms.Timer
    Friend WithEvents BarMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents MyLeftBar2 As MyLeftBar
    Friend WithEvents lbMessageQueue As System.Windows.Forms.ListBox
    Friend WithEvents lbMessageQueue2 As System.Windows.Forms.ListBox
    Friend WithEvents tDesktop As System.Windows.Forms.TabPage
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents tS3Desktop As System.Windows.Forms.TabPage
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents Scheduler1 As Scheduler
    Friend WithEvents MyTopMenu2 As MyTopMenu
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents tMinimize As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MyClock1 As MyClock
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tlShorts As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lLaunch As System.Windows.Forms.LinkLabel
    Friend WithEvents lvMessageQueUe As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblScroll As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesk))
        Me.pTop = New System.Windows.Forms.Panel
        Me.MyTopMenu2 = New BELLEROPHON.MyTopMenu
        Me.BarMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pBott = New System.Windows.Forms.Panel
        Me.lblUser = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblClock = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.mTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pLeft = New System.Windows.Forms.Panel
        Me.MyLeftBar2 = New BELLEROPHON.MyLeftBar
        Me.lbMessageQueue = New System.Windows.Forms.ListBox
        Me.lbMessageQueue2 = New System.Windows.Forms.ListBox
        Me.tDesktop = New System.Windows.Forms.TabPage
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.tS3Desktop = New System.Windows.Forms.TabPage
        Me.pMain = New System.Windows.Forms.Panel
        Me.lblScroll = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MyClock1 = New BELLEROPHON.MyClock
        Me.Label1 = New System.Windows.Forms.Label
        Me.tlShorts = New System.Windows.Forms.TableLayoutPanel
        Me.lLaunch = New System.Windows.Forms.LinkLabel
        Me.lvMessageQueUe = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.tMinimize = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.pTop.SuspendLayout()
        Me.pBott.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pLeft.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.tS3Desktop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.MyTopMenu2)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(856, 50)
        Me.pTop.TabIndex = 0
        '
        'MyTopMenu2
        '
        Me.MyTopMenu2.BackColor = System.Drawing.Color.White
        Me.MyTopMenu2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyTopMenu2.Location = New System.Drawing.Point(0, 0)
        Me.MyTopMenu2.Name = "MyTopMenu2"
        Me.MyTopMenu2.Size = New System.Drawing.Size(854, 48)
        Me.MyTopMenu2.TabIndex = 0
        '
        'BarMenu
        '
        Me.BarMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3})
        Me.MenuItem1.Text = "Left Bar"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Enable"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "Disable"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'pBott
        '
        Me.pBott.BackColor = System.Drawing.Color.White
        Me.pBott.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pBott.ContextMenu = Me.BarMenu
        Me.pBott.Controls.Add(Me.lblUser)
        Me.pBott.Controls.Add(Me.PictureBox1)
        Me.pBott.Controls.Add(Me.lblClock)
        Me.pBott.Controls.Add(Me.Splitter1)
        Me.pBott.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pBott.Location = New System.Drawing.Point(0, 669)
        Me.pBott.Name = "pBott"
        Me.pBott.Size = New System.Drawing.Size(856, 16)
        Me.pBott.TabIndex = 1
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUser.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(16, 0)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(208, 14)
        Me.lblUser.TabIndex = 5
        Me.lblUser.Text = "User - uNoUser"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 14)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'lblClock
        '
        Me.lblClock.BackColor = System.Drawing.Color.Transparent
        Me.lblClock.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblClock.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClock.Location = New System.Drawing.Point(638, 0)
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Size = New System.Drawing.Size(208, 14)
        Me.lblClock.TabIndex = 1
        Me.lblClock.Text = "Label1"
        Me.lblClock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(846, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(8, 14)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        '
        'mTimer
        '
        Me.mTimer.Interval = 5000
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.MyLeftBar2)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 50)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(8, 619)
        Me.pLeft.TabIndex = 4
        '
        'MyLeftBar2
        '
        Me.MyLeftBar2.BackColor = System.Drawing.Color.White
        Me.MyLeftBar2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyLeftBar2.Location = New System.Drawing.Point(0, 0)
        Me.MyLeftBar2.Name = "MyLeftBar2"
        Me.MyLeftBar2.Size = New System.Drawing.Size(8, 619)
        Me.MyLeftBar2.TabIndex = 0
        '
        'lbMessageQueue
        '
        Me.lbMessageQueue.Location = New System.Drawing.Point(96, 272)
        Me.lbMessageQueue.Name = "lbMessageQueue"
        Me.lbMessageQueue.Size = New System.Drawing.Size(40, 30)
        Me.lbMessageQueue.TabIndex = 5
        Me.lbMessageQueue.Visible = False
        '
        'lbMessageQueue2
        '
        Me.lbMessageQueue2.Location = New System.Drawing.Point(56, 216)
        Me.lbMessageQueue2.Name = "lbMessageQueue2"
        Me.lbMessageQueue2.Size = New System.Drawing.Size(40, 30)
        Me.lbMessageQueue2.TabIndex = 5
        Me.lbMessageQueue2.Visible = False
        '
        'tDesktop
        '
        Me.tDesktop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDesktop.ImageIndex = 9
        Me.tDesktop.Location = New System.Drawing.Point(0, 0)
        Me.tDesktop.Name = "tDesktop"
        Me.tDesktop.Size = New System.Drawing.Size(200, 100)
        Me.tDesktop.TabIndex = 0
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "")
        Me.ImageList2.Images.SetKeyName(4, "")
        Me.ImageList2.Images.SetKeyName(5, "")
        Me.ImageList2.Images.SetKeyName(6, "")
        Me.ImageList2.Images.SetKeyName(7, "")
        Me.ImageList2.Images.SetKeyName(8, "")
        Me.ImageList2.Images.SetKeyName(9, "")
        Me.ImageList2.Images.SetKeyName(10, "")
        Me.ImageList2.Images.SetKeyName(11, "User-1.ico")
        Me.ImageList2.Images.SetKeyName(12, "Box closed.ico")
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tS3Desktop)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcMain.ImageList = Me.ImageList2
        Me.tcMain.ItemSize = New System.Drawing.Size(0, 20)
        Me.tcMain.Location = New System.Drawing.Point(0, 50)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.Padding = New System.Drawing.Point(0, 0)
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(856, 619)
        Me.tcMain.TabIndex = 6
        '
        'tS3Desktop
        '
        Me.tS3Desktop.BackColor = System.Drawing.Color.Transparent
        Me.tS3Desktop.Controls.Add(Me.pMain)
        Me.tS3Desktop.ImageIndex = 9
        Me.tS3Desktop.Location = New System.Drawing.Point(4, 24)
        Me.tS3Desktop.Name = "tS3Desktop"
        Me.tS3Desktop.Size = New System.Drawing.Size(848, 591)
        Me.tS3Desktop.TabIndex = 0
        Me.tS3Desktop.Text = "Desktop"
        '
        'pMain
        '
        Me.pMain.BackgroundImage = CType(resources.GetObject("pMain.BackgroundImage"), System.Drawing.Image)
        Me.pMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pMain.Controls.Add(Me.lblScroll)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Controls.Add(Me.Label1)
        Me.pMain.Controls.Add(Me.tlShorts)
        Me.pMain.Controls.Add(Me.lLaunch)
        Me.pMain.Controls.Add(Me.lvMessageQueUe)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 0)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(848, 591)
        Me.pMain.TabIndex = 6
        '
        'lblScroll
        '
        Me.lblScroll.AutoSize = True
        Me.lblScroll.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScroll.Location = New System.Drawing.Point(528, 208)
        Me.lblScroll.Name = "lblScroll"
        Me.lblScroll.Size = New System.Drawing.Size(0, 45)
        Me.lblScroll.TabIndex = 7
        Me.lblScroll.UseMnemonic = False
        Me.lblScroll.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MyClock1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(690, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(158, 591)
        Me.Panel1.TabIndex = 6
        '
        'MyClock1
        '
        Me.MyClock1.BackColor = System.Drawing.Color.Transparent
        Me.MyClock1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MyClock1.Location = New System.Drawing.Point(0, 431)
        Me.MyClock1.Name = "MyClock1"
        Me.MyClock1.Size = New System.Drawing.Size(158, 160)
        Me.MyClock1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(709, 439)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 11)
        Me.Label1.TabIndex = 4
        '
        'tlShorts
        '
        Me.tlShorts.AutoSize = True
        Me.tlShorts.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlShorts.ColumnCount = 5
        Me.tlShorts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlShorts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlShorts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlShorts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlShorts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlShorts.Location = New System.Drawing.Point(24, 40)
        Me.tlShorts.Name = "tlShorts"
        Me.tlShorts.RowCount = 1
        Me.tlShorts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlShorts.Size = New System.Drawing.Size(0, 0)
        Me.tlShorts.TabIndex = 3
        '
        'lLaunch
        '
        Me.lLaunch.Location = New System.Drawing.Point(16, 8)
        Me.lLaunch.Name = "lLaunch"
        Me.lLaunch.Size = New System.Drawing.Size(128, 32)
        Me.lLaunch.TabIndex = 1
        Me.lLaunch.TabStop = True
        Me.lLaunch.Text = "Launch an External Application"
        '
        'lvMessageQueUe
        '
        Me.lvMessageQueUe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvMessageQueUe.Location = New System.Drawing.Point(344, 26)
        Me.lvMessageQueUe.Name = "lvMessageQueUe"
        Me.lvMessageQueUe.Size = New System.Drawing.Size(308, 150)
        Me.lvMessageQueUe.TabIndex = 0
        Me.lvMessageQueUe.UseCompatibleStateImageBehavior = False
        Me.lvMessageQueUe.View = System.Windows.Forms.View.Details
        Me.lvMessageQueUe.Visible = False
        '
        'ofd1
        '
        Me.ofd1.DefaultExt = "*.exe"
        Me.ofd1.Filter = "Programs|*.exe"
        Me.ofd1.InitialDirectory = "my documents"
        Me.ofd1.Title = "Select an appliaction to launch"
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "User-1.ico")
        Me.ImageList3.Images.SetKeyName(1, "1-51.ico")
        Me.ImageList3.Images.SetKeyName(2, "1-108.ico")
        Me.ImageList3.Images.SetKeyName(3, "2-57.ico")
        Me.ImageList3.Images.SetKeyName(4, "16-1.ico")
        Me.ImageList3.Images.SetKeyName(5, "0017 - Dial-Up Networking.ico")
        Me.ImageList3.Images.SetKeyName(6, "0020 - Recycle Bin Empty.ico")
        Me.ImageList3.Images.SetKeyName(7, "29-4.ico")
        Me.ImageList3.Images.SetKeyName(8, "100-182.ico")
        Me.ImageList3.Images.SetKeyName(9, "102-43.ico")
        Me.ImageList3.Images.SetKeyName(10, "103-27.ico")
        Me.ImageList3.Images.SetKeyName(11, "107-19.ico")
        Me.ImageList3.Images.SetKeyName(12, "0110 - Delete.ico")
        Me.ImageList3.Images.SetKeyName(13, "0115 - Display Properties.ico")
        Me.ImageList3.Images.SetKeyName(14, "0118 - Pie Chart.ico")
        Me.ImageList3.Images.SetKeyName(15, "0120 - Computer Info.ico")
        Me.ImageList3.Images.SetKeyName(16, "128-51.ico")
        Me.ImageList3.Images.SetKeyName(17, "128-62.ico")
        Me.ImageList3.Images.SetKeyName(18, "139-24.ico")
        Me.ImageList3.Images.SetKeyName(19, "200-63.ico")
        Me.ImageList3.Images.SetKeyName(20, "274-10.ico")
        Me.ImageList3.Images.SetKeyName(21, "281-6.ico")
        Me.ImageList3.Images.SetKeyName(22, "338-2.ico")
        Me.ImageList3.Images.SetKeyName(23, "418-1.ico")
        Me.ImageList3.Images.SetKeyName(24, "420-4.ico")
        Me.ImageList3.Images.SetKeyName(25, "471-7.ico")
        Me.ImageList3.Images.SetKeyName(26, "471-9.ico")
        Me.ImageList3.Images.SetKeyName(27, "502-11.ico")
        Me.ImageList3.Images.SetKeyName(28, "907-3.ico")
        Me.ImageList3.Images.SetKeyName(29, "1000-13.ico")
        Me.ImageList3.Images.SetKeyName(30, "1050-5.ico")
        Me.ImageList3.Images.SetKeyName(31, "1112.ico")
        Me.ImageList3.Images.SetKeyName(32, "1912-3.ico")
        Me.ImageList3.Images.SetKeyName(33, "2001-14.ico")
        Me.ImageList3.Images.SetKeyName(34, "4906.ico")
        Me.ImageList3.Images.SetKeyName(35, "7515.ico")
        Me.ImageList3.Images.SetKeyName(36, "9036-4.ico")
        Me.ImageList3.Images.SetKeyName(37, "9037.ico")
        Me.ImageList3.Images.SetKeyName(38, "9409.ico")
        Me.ImageList3.Images.SetKeyName(39, "9609.ico")
        Me.ImageList3.Images.SetKeyName(40, "23004.ico")
        Me.ImageList3.Images.SetKeyName(41, "barcode.ico")
        Me.ImageList3.Images.SetKeyName(42, "Cad2.ico")
        Me.ImageList3.Images.SetKeyName(43, "Copy of User-1.ico")
        Me.ImageList3.Images.SetKeyName(44, "Exclaim.ico")
        Me.ImageList3.Images.SetKeyName(45, "fax.ico")
        Me.ImageList3.Images.SetKeyName(46, "greenPen.ico")
        Me.ImageList3.Images.SetKeyName(47, "Preferences.ico")
        Me.ImageList3.Images.SetKeyName(48, "RedPen.ico")
        Me.ImageList3.Images.SetKeyName(49, "s3Alert.ico")
        Me.ImageList3.Images.SetKeyName(50, "s3Custom.ico")
        Me.ImageList3.Images.SetKeyName(51, "s3Interact.ico")
        '
        'tMinimize
        '
        Me.tMinimize.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'frmDesk
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(856, 685)
        Me.Controls.Add(Me.pLeft)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.lbMessageQueue)
        Me.Controls.Add(Me.pBott)
        Me.Controls.Add(Me.lbMessageQueue2)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDesk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmBellerophon"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pTop.ResumeLayout(False)
        Me.pBott.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pLeft.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.tS3Desktop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
