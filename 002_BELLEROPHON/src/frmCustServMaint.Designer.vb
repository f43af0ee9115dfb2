<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustServMaint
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
    Friend WithEvents lviewReqType As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtReqCode As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pMaint As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lboxCom As System.Windows.Forms.ListBox
    Friend WithEvents txtAddComType As System.Windows.Forms.TextBox
    Friend WithEvents btnAddComType As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAddReqType As System.Windows.Forms.Button
    Friend WithEvents txtAddReqType As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnDelComType As System.Windows.Forms.Button
    Friend WithEvents btnDelReqType As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustServMaint))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pMaint = New System.Windows.Forms.Panel
        Me.txtAddReqType = New System.Windows.Forms.TextBox
        Me.txtReqCode = New System.Windows.Forms.TextBox
        Me.lviewReqType = New System.Windows.Forms.ListView
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.btnDelReqType = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDelComType = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnAddReqType = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAddComType = New System.Windows.Forms.Button
        Me.txtAddComType = New System.Windows.Forms.TextBox
        Me.lboxCom = New System.Windows.Forms.ListBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pMaint.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pTop.Size = New System.Drawing.Size(816, 20)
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
        Me.Label1.Size = New System.Drawing.Size(814, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Customer Services Log Maintenance"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(816, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.pMaint)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(816, 540)
        Me.pMain.TabIndex = 30
        '
        'pMaint
        '
        Me.pMaint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMaint.Controls.Add(Me.txtAddReqType)
        Me.pMaint.Controls.Add(Me.txtReqCode)
        Me.pMaint.Controls.Add(Me.lviewReqType)
        Me.pMaint.Controls.Add(Me.PictureBox3)
        Me.pMaint.Controls.Add(Me.PictureBox2)
        Me.pMaint.Controls.Add(Me.btnDelReqType)
        Me.pMaint.Controls.Add(Me.btnDelComType)
        Me.pMaint.Controls.Add(Me.Label5)
        Me.pMaint.Controls.Add(Me.Label4)
        Me.pMaint.Controls.Add(Me.btnAddReqType)
        Me.pMaint.Controls.Add(Me.Label2)
        Me.pMaint.Controls.Add(Me.btnAddComType)
        Me.pMaint.Controls.Add(Me.txtAddComType)
        Me.pMaint.Controls.Add(Me.lboxCom)
        Me.pMaint.Controls.Add(Me.Label26)
        Me.pMaint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMaint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pMaint.Location = New System.Drawing.Point(0, 0)
        Me.pMaint.Name = "pMaint"
        Me.pMaint.Size = New System.Drawing.Size(816, 540)
        Me.pMaint.TabIndex = 0
        '
        'txtAddReqType
        '
        Me.txtAddReqType.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddReqType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddReqType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddReqType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddReqType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddReqType.Location = New System.Drawing.Point(80, 168)
        Me.txtAddReqType.MaxLength = 50
        Me.txtAddReqType.Name = "txtAddReqType"
        Me.txtAddReqType.Size = New System.Drawing.Size(224, 23)
        Me.txtAddReqType.TabIndex = 3
        '
        'txtReqCode
        '
        Me.txtReqCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtReqCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReqCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReqCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReqCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtReqCode.Location = New System.Drawing.Point(8, 168)
        Me.txtReqCode.MaxLength = 4
        Me.txtReqCode.Name = "txtReqCode"
        Me.txtReqCode.Size = New System.Drawing.Size(64, 23)
        Me.txtReqCode.TabIndex = 2
        '
        'lviewReqType
        '
        Me.lviewReqType.BackColor = System.Drawing.Color.MistyRose
        Me.lviewReqType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewReqType.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader20, Me.ColumnHeader21})
        Me.lviewReqType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewReqType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewReqType.FullRowSelect = True
        Me.lviewReqType.GridLines = True
        Me.lviewReqType.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lviewReqType.HideSelection = False
        Me.lviewReqType.Location = New System.Drawing.Point(312, 168)
        Me.lviewReqType.MultiSelect = False
        Me.lviewReqType.Name = "lviewReqType"
        Me.lviewReqType.Size = New System.Drawing.Size(224, 120)
        Me.lviewReqType.TabIndex = 251
        Me.lviewReqType.TabStop = False
        Me.lviewReqType.UseCompatibleStateImageBehavior = False
        Me.lviewReqType.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "SYSID"
        Me.ColumnHeader15.Width = 0
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Code"
        Me.ColumnHeader20.Width = 50
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Description"
        Me.ColumnHeader21.Width = 140
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(671, 169)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 89
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(671, 33)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 88
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'btnDelReqType
        '
        Me.btnDelReqType.BackColor = System.Drawing.Color.White
        Me.btnDelReqType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelReqType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelReqType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelReqType.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelReqType.ImageIndex = 0
        Me.btnDelReqType.ImageList = Me.ImageList1
        Me.btnDelReqType.Location = New System.Drawing.Point(544, 169)
        Me.btnDelReqType.Name = "btnDelReqType"
        Me.btnDelReqType.Size = New System.Drawing.Size(128, 24)
        Me.btnDelReqType.TabIndex = 86
        Me.btnDelReqType.TabStop = False
        Me.btnDelReqType.Text = "Delete From List"
        Me.btnDelReqType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelReqType.UseVisualStyleBackColor = False
        Me.btnDelReqType.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'btnDelComType
        '
        Me.btnDelComType.BackColor = System.Drawing.Color.White
        Me.btnDelComType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelComType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelComType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelComType.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelComType.ImageIndex = 0
        Me.btnDelComType.ImageList = Me.ImageList1
        Me.btnDelComType.Location = New System.Drawing.Point(544, 33)
        Me.btnDelComType.Name = "btnDelComType"
        Me.btnDelComType.Size = New System.Drawing.Size(128, 24)
        Me.btnDelComType.TabIndex = 85
        Me.btnDelComType.TabStop = False
        Me.btnDelComType.Text = "Delete From List"
        Me.btnDelComType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelComType.UseVisualStyleBackColor = False
        Me.btnDelComType.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(192, 16)
        Me.Label5.TabIndex = 83
        Me.Label5.Text = "Request Type"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(192, 16)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "Communication Type"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAddReqType
        '
        Me.btnAddReqType.BackColor = System.Drawing.Color.White
        Me.btnAddReqType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddReqType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddReqType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddReqType.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddReqType.ImageIndex = 0
        Me.btnAddReqType.ImageList = Me.ImageList1
        Me.btnAddReqType.Location = New System.Drawing.Point(208, 200)
        Me.btnAddReqType.Name = "btnAddReqType"
        Me.btnAddReqType.Size = New System.Drawing.Size(96, 24)
        Me.btnAddReqType.TabIndex = 4
        Me.btnAddReqType.Text = "Add To List"
        Me.btnAddReqType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddReqType.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(312, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(224, 24)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "Current Request Types "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAddComType
        '
        Me.btnAddComType.BackColor = System.Drawing.Color.White
        Me.btnAddComType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddComType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddComType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddComType.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddComType.ImageIndex = 0
        Me.btnAddComType.ImageList = Me.ImageList1
        Me.btnAddComType.Location = New System.Drawing.Point(208, 33)
        Me.btnAddComType.Name = "btnAddComType"
        Me.btnAddComType.Size = New System.Drawing.Size(96, 24)
        Me.btnAddComType.TabIndex = 1
        Me.btnAddComType.Text = "Add To List"
        Me.btnAddComType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddComType.UseVisualStyleBackColor = False
        '
        'txtAddComType
        '
        Me.txtAddComType.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddComType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddComType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddComType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddComType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddComType.Location = New System.Drawing.Point(8, 33)
        Me.txtAddComType.MaxLength = 25
        Me.txtAddComType.Name = "txtAddComType"
        Me.txtAddComType.Size = New System.Drawing.Size(192, 23)
        Me.txtAddComType.TabIndex = 0
        '
        'lboxCom
        '
        Me.lboxCom.BackColor = System.Drawing.Color.MistyRose
        Me.lboxCom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxCom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxCom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lboxCom.HorizontalScrollbar = True
        Me.lboxCom.ItemHeight = 16
        Me.lboxCom.Location = New System.Drawing.Point(312, 32)
        Me.lboxCom.Name = "lboxCom"
        Me.lboxCom.Size = New System.Drawing.Size(224, 98)
        Me.lboxCom.TabIndex = 65
        Me.lboxCom.TabStop = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(312, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(224, 24)
        Me.Label26.TabIndex = 64
        Me.Label26.Text = "Current Communication Types"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCustServMaint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(816, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCustServMaint"
        Me.Text = "frmCustServMaint"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMaint.ResumeLayout(False)
        Me.pMaint.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
