<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddRoute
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddRoute))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pMiddle = New System.Windows.Forms.Panel
        Me.lvROUTES = New System.Windows.Forms.ListView
        Me.Color = New System.Windows.Forms.ColumnHeader
        Me.SYSID1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Group = New System.Windows.Forms.ColumnHeader
        Me.pLeft = New System.Windows.Forms.Panel
        Me.HiddenGroupDefault = New DevExpress.XtraEditors.ListBoxControl
        Me.HiddenGroupIDlist = New DevExpress.XtraEditors.ListBoxControl
        Me.hiddenGroupList = New DevExpress.XtraEditors.ListBoxControl
        Me.GroupCombo = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.Rack = New System.Windows.Forms.Label
        Me.tbRoute = New System.Windows.Forms.TextBox
        Me.btRemoveSelCol = New System.Windows.Forms.Button
        Me.btUpdate = New System.Windows.Forms.Button
        Me.btAddColourSelection = New System.Windows.Forms.Button
        Me.tbCode = New System.Windows.Forms.TextBox
        Me.tbSYS = New System.Windows.Forms.TextBox
        Me.tbCost = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pMiddle.SuspendLayout()
        Me.pLeft.SuspendLayout()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenGroupList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupCombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "Route Stages"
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
        Me.pMain.Controls.Add(Me.pMiddle)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 540)
        Me.pMain.TabIndex = 30
        '
        'pMiddle
        '
        Me.pMiddle.Controls.Add(Me.lvROUTES)
        Me.pMiddle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMiddle.Location = New System.Drawing.Point(208, 0)
        Me.pMiddle.Name = "pMiddle"
        Me.pMiddle.Size = New System.Drawing.Size(510, 538)
        Me.pMiddle.TabIndex = 76
        '
        'lvROUTES
        '
        Me.lvROUTES.BackColor = System.Drawing.Color.MistyRose
        Me.lvROUTES.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvROUTES.CheckBoxes = True
        Me.lvROUTES.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Color, Me.SYSID1, Me.ColumnHeader1, Me.ColumnHeader2, Me.Group})
        Me.lvROUTES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvROUTES.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvROUTES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvROUTES.FullRowSelect = True
        Me.lvROUTES.GridLines = True
        Me.lvROUTES.Location = New System.Drawing.Point(0, 0)
        Me.lvROUTES.MultiSelect = False
        Me.lvROUTES.Name = "lvROUTES"
        Me.lvROUTES.Size = New System.Drawing.Size(510, 538)
        Me.lvROUTES.TabIndex = 75
        Me.lvROUTES.UseCompatibleStateImageBehavior = False
        Me.lvROUTES.View = System.Windows.Forms.View.Details
        '
        'Color
        '
        Me.Color.Text = "Route Stage"
        Me.Color.Width = 288
        '
        'SYSID1
        '
        Me.SYSID1.Text = "Route Code"
        Me.SYSID1.Width = 95
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Cost @ Route /Min"
        Me.ColumnHeader1.Width = 110
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Id"
        Me.ColumnHeader2.Width = 249
        '
        'Group
        '
        Me.Group.Text = "Group"
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.HiddenGroupDefault)
        Me.pLeft.Controls.Add(Me.HiddenGroupIDlist)
        Me.pLeft.Controls.Add(Me.hiddenGroupList)
        Me.pLeft.Controls.Add(Me.GroupCombo)
        Me.pLeft.Controls.Add(Me.Label4)
        Me.pLeft.Controls.Add(Me.Rack)
        Me.pLeft.Controls.Add(Me.tbRoute)
        Me.pLeft.Controls.Add(Me.btRemoveSelCol)
        Me.pLeft.Controls.Add(Me.btUpdate)
        Me.pLeft.Controls.Add(Me.btAddColourSelection)
        Me.pLeft.Controls.Add(Me.tbCode)
        Me.pLeft.Controls.Add(Me.tbSYS)
        Me.pLeft.Controls.Add(Me.tbCost)
        Me.pLeft.Controls.Add(Me.Label2)
        Me.pLeft.Controls.Add(Me.Label3)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(208, 538)
        Me.pLeft.TabIndex = 75
        '
        'HiddenGroupDefault
        '
        Me.HiddenGroupDefault.Location = New System.Drawing.Point(38, 483)
        Me.HiddenGroupDefault.Name = "HiddenGroupDefault"
        Me.HiddenGroupDefault.Size = New System.Drawing.Size(60, 36)
        Me.HiddenGroupDefault.TabIndex = 479
        Me.HiddenGroupDefault.Visible = False
        '
        'HiddenGroupIDlist
        '
        Me.HiddenGroupIDlist.Location = New System.Drawing.Point(104, 483)
        Me.HiddenGroupIDlist.Name = "HiddenGroupIDlist"
        Me.HiddenGroupIDlist.Size = New System.Drawing.Size(60, 36)
        Me.HiddenGroupIDlist.TabIndex = 478
        Me.HiddenGroupIDlist.Visible = False
        '
        'hiddenGroupList
        '
        Me.hiddenGroupList.Location = New System.Drawing.Point(16, 391)
        Me.hiddenGroupList.Name = "hiddenGroupList"
        Me.hiddenGroupList.Size = New System.Drawing.Size(93, 86)
        Me.hiddenGroupList.TabIndex = 59
        Me.hiddenGroupList.Visible = False
        '
        'GroupCombo
        '
        Me.GroupCombo.Location = New System.Drawing.Point(16, 171)
        Me.GroupCombo.Name = "GroupCombo"
        Me.GroupCombo.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.GroupCombo.Properties.Appearance.Options.UseBackColor = True
        Me.GroupCombo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GroupCombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GroupCombo.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.GroupCombo.Size = New System.Drawing.Size(176, 20)
        Me.GroupCombo.TabIndex = 58
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(13, 153)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 15)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Machine Group"
        '
        'Rack
        '
        Me.Rack.BackColor = System.Drawing.Color.Transparent
        Me.Rack.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rack.ForeColor = System.Drawing.Color.Navy
        Me.Rack.Location = New System.Drawing.Point(13, 6)
        Me.Rack.Name = "Rack"
        Me.Rack.Size = New System.Drawing.Size(144, 15)
        Me.Rack.TabIndex = 56
        Me.Rack.Text = "Stage Description"
        '
        'tbRoute
        '
        Me.tbRoute.BackColor = System.Drawing.Color.Honeydew
        Me.tbRoute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRoute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbRoute.Location = New System.Drawing.Point(16, 24)
        Me.tbRoute.Name = "tbRoute"
        Me.tbRoute.Size = New System.Drawing.Size(176, 20)
        Me.tbRoute.TabIndex = 55
        '
        'btRemoveSelCol
        '
        Me.btRemoveSelCol.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveSelCol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveSelCol.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveSelCol.Image = CType(resources.GetObject("btRemoveSelCol.Image"), System.Drawing.Image)
        Me.btRemoveSelCol.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveSelCol.Location = New System.Drawing.Point(16, 311)
        Me.btRemoveSelCol.Name = "btRemoveSelCol"
        Me.btRemoveSelCol.Size = New System.Drawing.Size(176, 48)
        Me.btRemoveSelCol.TabIndex = 54
        Me.btRemoveSelCol.Text = "Remove selected route"
        Me.btRemoveSelCol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveSelCol.UseVisualStyleBackColor = False
        Me.btRemoveSelCol.Visible = False
        '
        'btUpdate
        '
        Me.btUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdate.Image = CType(resources.GetObject("btUpdate.Image"), System.Drawing.Image)
        Me.btUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdate.Location = New System.Drawing.Point(16, 257)
        Me.btUpdate.Name = "btUpdate"
        Me.btUpdate.Size = New System.Drawing.Size(176, 48)
        Me.btUpdate.TabIndex = 53
        Me.btUpdate.Text = "Update Route"
        Me.btUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdate.UseVisualStyleBackColor = False
        '
        'btAddColourSelection
        '
        Me.btAddColourSelection.BackColor = System.Drawing.Color.Transparent
        Me.btAddColourSelection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddColourSelection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddColourSelection.Image = CType(resources.GetObject("btAddColourSelection.Image"), System.Drawing.Image)
        Me.btAddColourSelection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddColourSelection.Location = New System.Drawing.Point(16, 205)
        Me.btAddColourSelection.Name = "btAddColourSelection"
        Me.btAddColourSelection.Size = New System.Drawing.Size(176, 48)
        Me.btAddColourSelection.TabIndex = 53
        Me.btAddColourSelection.Text = "Add Route"
        Me.btAddColourSelection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddColourSelection.UseVisualStyleBackColor = False
        '
        'tbCode
        '
        Me.tbCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCode.Location = New System.Drawing.Point(16, 72)
        Me.tbCode.Name = "tbCode"
        Me.tbCode.Size = New System.Drawing.Size(176, 20)
        Me.tbCode.TabIndex = 55
        '
        'tbSYS
        '
        Me.tbSYS.BackColor = System.Drawing.Color.Honeydew
        Me.tbSYS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSYS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSYS.Location = New System.Drawing.Point(16, 365)
        Me.tbSYS.Name = "tbSYS"
        Me.tbSYS.Size = New System.Drawing.Size(176, 20)
        Me.tbSYS.TabIndex = 55
        Me.tbSYS.Visible = False
        '
        'tbCost
        '
        Me.tbCost.BackColor = System.Drawing.Color.Honeydew
        Me.tbCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbCost.Location = New System.Drawing.Point(16, 120)
        Me.tbCost.Name = "tbCost"
        Me.tbCost.Size = New System.Drawing.Size(176, 20)
        Me.tbCost.TabIndex = 55
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 15)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Route Code"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 15)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Cost at Route / Min"
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        '
        'frmAddRoute
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAddRoute"
        Me.Text = "frmBlank"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMiddle.ResumeLayout(False)
        Me.pLeft.ResumeLayout(False)
        Me.pLeft.PerformLayout()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenGroupList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupCombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents pMiddle As System.Windows.Forms.Panel
    Public WithEvents Color As System.Windows.Forms.ColumnHeader
    Friend WithEvents SYSID1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btRemoveSelCol As System.Windows.Forms.Button
    Friend WithEvents btAddColourSelection As System.Windows.Forms.Button
    Friend WithEvents Rack As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbRoute As System.Windows.Forms.TextBox
    Friend WithEvents tbCode As System.Windows.Forms.TextBox
    Friend WithEvents tbCost As System.Windows.Forms.TextBox
    Friend WithEvents lvROUTES As System.Windows.Forms.ListView
    Friend WithEvents btUpdate As System.Windows.Forms.Button
    Friend WithEvents tbSYS As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupCombo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Group As System.Windows.Forms.ColumnHeader
    Friend WithEvents hiddenGroupList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents HiddenGroupDefault As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents HiddenGroupIDlist As DevExpress.XtraEditors.ListBoxControl
End Class
