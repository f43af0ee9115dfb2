<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignOrders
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnViewOrders As System.Windows.Forms.Button
    Friend WithEvents btnViewUnAssigned As System.Windows.Forms.Button
    Friend WithEvents btnViewAssigned As System.Windows.Forms.Button
    Friend WithEvents tcAssignOrders As System.Windows.Forms.TabControl
    Friend WithEvents ilTopBtns As System.Windows.Forms.ImageList
    Friend WithEvents ilTCDispatchMain As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents tpAssignOrdersMain As System.Windows.Forms.TabPage
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssignOrders))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcAssignOrders = New System.Windows.Forms.TabControl
        Me.tpAssignOrdersMain = New System.Windows.Forms.TabPage
        Me.ilTCDispatchMain = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnViewOrders = New System.Windows.Forms.Button
        Me.ilTopBtns = New System.Windows.Forms.ImageList(Me.components)
        Me.btnViewUnAssigned = New System.Windows.Forms.Button
        Me.btnViewAssigned = New System.Windows.Forms.Button
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcAssignOrders.SuspendLayout()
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
        Me.pTop.Size = New System.Drawing.Size(928, 20)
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
        Me.Label1.Size = New System.Drawing.Size(926, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Assign Orders to Routes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.tcAssignOrders)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 20)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 572)
        Me.pMain.TabIndex = 30
        '
        'tcAssignOrders
        '
        Me.tcAssignOrders.Controls.Add(Me.tpAssignOrdersMain)
        Me.tcAssignOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcAssignOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcAssignOrders.ImageList = Me.ilTCDispatchMain
        Me.tcAssignOrders.Location = New System.Drawing.Point(0, 56)
        Me.tcAssignOrders.Name = "tcAssignOrders"
        Me.tcAssignOrders.SelectedIndex = 0
        Me.tcAssignOrders.Size = New System.Drawing.Size(928, 516)
        Me.tcAssignOrders.TabIndex = 4
        '
        'tpAssignOrdersMain
        '
        Me.tpAssignOrdersMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpAssignOrdersMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpAssignOrdersMain.ImageIndex = 0
        Me.tpAssignOrdersMain.Location = New System.Drawing.Point(4, 23)
        Me.tpAssignOrdersMain.Name = "tpAssignOrdersMain"
        Me.tpAssignOrdersMain.Size = New System.Drawing.Size(920, 489)
        Me.tpAssignOrdersMain.TabIndex = 0
        Me.tpAssignOrdersMain.Text = "Assign Orders to Routes Main"
        Me.tpAssignOrdersMain.UseVisualStyleBackColor = True
        '
        'ilTCDispatchMain
        '
        Me.ilTCDispatchMain.ImageStream = CType(resources.GetObject("ilTCDispatchMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTCDispatchMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTCDispatchMain.Images.SetKeyName(0, "128-51.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(1, "GreenTick1.ICO")
        Me.ilTCDispatchMain.Images.SetKeyName(2, "338-2.ico")
        Me.ilTCDispatchMain.Images.SetKeyName(3, "103-27.ico")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnViewOrders)
        Me.Panel1.Controls.Add(Me.btnViewUnAssigned)
        Me.Panel1.Controls.Add(Me.btnViewAssigned)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 56)
        Me.Panel1.TabIndex = 3
        '
        'btnViewOrders
        '
        Me.btnViewOrders.BackColor = System.Drawing.Color.White
        Me.btnViewOrders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewOrders.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewOrders.ImageIndex = 0
        Me.btnViewOrders.ImageList = Me.ilTopBtns
        Me.btnViewOrders.Location = New System.Drawing.Point(352, 8)
        Me.btnViewOrders.Name = "btnViewOrders"
        Me.btnViewOrders.Size = New System.Drawing.Size(200, 40)
        Me.btnViewOrders.TabIndex = 34
        Me.btnViewOrders.Text = "View Orders Assigned and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not Assigned to Routes"
        Me.btnViewOrders.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewOrders.UseVisualStyleBackColor = False
        '
        'ilTopBtns
        '
        Me.ilTopBtns.ImageStream = CType(resources.GetObject("ilTopBtns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTopBtns.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTopBtns.Images.SetKeyName(0, "103-27.ico")
        Me.ilTopBtns.Images.SetKeyName(1, "338-2.ico")
        Me.ilTopBtns.Images.SetKeyName(2, "GreenTick1.ICO")
        '
        'btnViewUnAssigned
        '
        Me.btnViewUnAssigned.BackColor = System.Drawing.Color.White
        Me.btnViewUnAssigned.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewUnAssigned.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewUnAssigned.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewUnAssigned.ImageIndex = 1
        Me.btnViewUnAssigned.ImageList = Me.ilTopBtns
        Me.btnViewUnAssigned.Location = New System.Drawing.Point(176, 8)
        Me.btnViewUnAssigned.Name = "btnViewUnAssigned"
        Me.btnViewUnAssigned.Size = New System.Drawing.Size(160, 40)
        Me.btnViewUnAssigned.TabIndex = 32
        Me.btnViewUnAssigned.Text = "  View Orders Not Assigned to Routes"
        Me.btnViewUnAssigned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewUnAssigned.UseVisualStyleBackColor = False
        '
        'btnViewAssigned
        '
        Me.btnViewAssigned.BackColor = System.Drawing.Color.White
        Me.btnViewAssigned.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewAssigned.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewAssigned.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewAssigned.ImageIndex = 2
        Me.btnViewAssigned.ImageList = Me.ilTopBtns
        Me.btnViewAssigned.Location = New System.Drawing.Point(8, 8)
        Me.btnViewAssigned.Name = "btnViewAssigned"
        Me.btnViewAssigned.Size = New System.Drawing.Size(152, 40)
        Me.btnViewAssigned.TabIndex = 31
        Me.btnViewAssigned.Text = "     View Orders Assigned to Routes"
        Me.btnViewAssigned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewAssigned.UseVisualStyleBackColor = False
        '
        'frmAssignOrders
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAssignOrders"
        Me.Text = "frmAssignOrders"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcAssignOrders.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
