<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSuppStockImp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSuppStockImp))
        Me.btnViewErrs = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddProds = New DevExpress.XtraEditors.SimpleButton
        Me.btnChooseFile = New DevExpress.XtraEditors.SimpleButton
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton
        Me.pb1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.tbFileName = New DevExpress.XtraEditors.TextEdit
        Me.beProdType = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.lblExportProg = New DevExpress.XtraEditors.LabelControl
        Me.lblSupplierID = New DevExpress.XtraEditors.LabelControl
        Me.ceSupplier = New DevExpress.XtraEditors.CheckEdit
        Me.ceProdType = New DevExpress.XtraEditors.CheckEdit
        Me.cbSupplier = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblProdTypeID = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.pErrs = New System.Windows.Forms.Panel
        Me.lvErrs = New System.Windows.Forms.ListView
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.btnCopyList = New DevExpress.XtraEditors.SimpleButton
        Me.btnCloseErrs = New DevExpress.XtraEditors.SimpleButton
        Me.dgvImp = New System.Windows.Forms.DataGridView
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        CType(Me.pb1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFileName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.beProdType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.ceSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceProdType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.pErrs.SuspendLayout()
        CType(Me.dgvImp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnViewErrs
        '
        Me.btnViewErrs.Appearance.Options.UseTextOptions = True
        Me.btnViewErrs.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnViewErrs.Image = CType(resources.GetObject("btnViewErrs.Image"), System.Drawing.Image)
        Me.btnViewErrs.Location = New System.Drawing.Point(8, 168)
        Me.btnViewErrs.Name = "btnViewErrs"
        Me.btnViewErrs.Size = New System.Drawing.Size(152, 40)
        Me.btnViewErrs.TabIndex = 352
        Me.btnViewErrs.Text = "View Status List of Codes on Import"
        '
        'btnAddProds
        '
        Me.btnAddProds.Appearance.Options.UseTextOptions = True
        Me.btnAddProds.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnAddProds.Image = CType(resources.GetObject("btnAddProds.Image"), System.Drawing.Image)
        Me.btnAddProds.Location = New System.Drawing.Point(8, 72)
        Me.btnAddProds.Name = "btnAddProds"
        Me.btnAddProds.Size = New System.Drawing.Size(152, 40)
        Me.btnAddProds.TabIndex = 351
        Me.btnAddProds.Text = "Start Stock Import"
        '
        'btnChooseFile
        '
        Me.btnChooseFile.Appearance.Options.UseTextOptions = True
        Me.btnChooseFile.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnChooseFile.Image = CType(resources.GetObject("btnChooseFile.Image"), System.Drawing.Image)
        Me.btnChooseFile.Location = New System.Drawing.Point(8, 25)
        Me.btnChooseFile.Name = "btnChooseFile"
        Me.btnChooseFile.Size = New System.Drawing.Size(152, 39)
        Me.btnChooseFile.TabIndex = 349
        Me.btnChooseFile.Text = "Choose CSV File to Import..."
        '
        'btnExport
        '
        Me.btnExport.Appearance.Options.UseTextOptions = True
        Me.btnExport.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.Location = New System.Drawing.Point(416, 8)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(184, 40)
        Me.btnExport.TabIndex = 350
        Me.btnExport.Text = "Export Stock to CSV File Based on Options Chosen..."
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(8, 136)
        Me.pb1.Name = "pb1"
        Me.pb1.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.pb1.Properties.ReadOnly = True
        Me.pb1.Properties.ShowTitle = True
        Me.pb1.Size = New System.Drawing.Size(152, 20)
        Me.pb1.TabIndex = 354
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit1.TabIndex = 0
        '
        'tbFileName
        '
        Me.tbFileName.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbFileName.EditValue = "NO FILE SELECTED"
        Me.tbFileName.Location = New System.Drawing.Point(2, 20)
        Me.tbFileName.Name = "tbFileName"
        Me.tbFileName.Properties.AutoHeight = False
        Me.tbFileName.Properties.ReadOnly = True
        Me.tbFileName.Size = New System.Drawing.Size(543, 40)
        Me.tbFileName.TabIndex = 355
        '
        'beProdType
        '
        Me.beProdType.Location = New System.Drawing.Point(152, 8)
        Me.beProdType.Name = "beProdType"
        Me.beProdType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.beProdType.Size = New System.Drawing.Size(56, 20)
        Me.beProdType.TabIndex = 358
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 120)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl3.TabIndex = 362
        Me.LabelControl3.Text = "Import Progress"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 16)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(720, 552)
        Me.SplitContainerControl1.SplitterPosition = 91
        Me.SplitContainerControl1.TabIndex = 363
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(716, 87)
        Me.GroupControl1.TabIndex = 363
        Me.GroupControl1.Text = "Export Options"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.lblExportProg)
        Me.XtraScrollableControl1.Controls.Add(Me.lblSupplierID)
        Me.XtraScrollableControl1.Controls.Add(Me.ceSupplier)
        Me.XtraScrollableControl1.Controls.Add(Me.ceProdType)
        Me.XtraScrollableControl1.Controls.Add(Me.cbSupplier)
        Me.XtraScrollableControl1.Controls.Add(Me.btnExport)
        Me.XtraScrollableControl1.Controls.Add(Me.beProdType)
        Me.XtraScrollableControl1.Controls.Add(Me.lblProdTypeID)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 20)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(712, 65)
        Me.XtraScrollableControl1.TabIndex = 366
        '
        'lblExportProg
        '
        Me.lblExportProg.Location = New System.Drawing.Point(416, 49)
        Me.lblExportProg.Name = "lblExportProg"
        Me.lblExportProg.Size = New System.Drawing.Size(81, 13)
        Me.lblExportProg.TabIndex = 369
        Me.lblExportProg.Text = "Export Progress:"
        Me.lblExportProg.Visible = False
        '
        'lblSupplierID
        '
        Me.lblSupplierID.Location = New System.Drawing.Point(306, 15)
        Me.lblSupplierID.Name = "lblSupplierID"
        Me.lblSupplierID.Size = New System.Drawing.Size(6, 13)
        Me.lblSupplierID.TabIndex = 368
        Me.lblSupplierID.Text = "0"
        Me.lblSupplierID.Visible = False
        '
        'ceSupplier
        '
        Me.ceSupplier.Location = New System.Drawing.Point(8, 32)
        Me.ceSupplier.Name = "ceSupplier"
        Me.ceSupplier.Properties.Caption = "Export By Supplier"
        Me.ceSupplier.Size = New System.Drawing.Size(144, 19)
        Me.ceSupplier.TabIndex = 367
        '
        'ceProdType
        '
        Me.ceProdType.EditValue = True
        Me.ceProdType.Location = New System.Drawing.Point(8, 8)
        Me.ceProdType.Name = "ceProdType"
        Me.ceProdType.Properties.Caption = "Export By Product Type"
        Me.ceProdType.Size = New System.Drawing.Size(144, 19)
        Me.ceProdType.TabIndex = 366
        '
        'cbSupplier
        '
        Me.cbSupplier.Enabled = False
        Me.cbSupplier.Location = New System.Drawing.Point(152, 32)
        Me.cbSupplier.Name = "cbSupplier"
        Me.cbSupplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbSupplier.Size = New System.Drawing.Size(240, 20)
        Me.cbSupplier.TabIndex = 365
        '
        'lblProdTypeID
        '
        Me.lblProdTypeID.Location = New System.Drawing.Point(216, 16)
        Me.lblProdTypeID.Name = "lblProdTypeID"
        Me.lblProdTypeID.Size = New System.Drawing.Size(6, 13)
        Me.lblProdTypeID.TabIndex = 362
        Me.lblProdTypeID.Text = "0"
        Me.lblProdTypeID.Visible = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.pErrs)
        Me.GroupControl3.Controls.Add(Me.dgvImp)
        Me.GroupControl3.Controls.Add(Me.tbFileName)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(169, 16)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(547, 435)
        Me.GroupControl3.TabIndex = 364
        Me.GroupControl3.Text = "CSV Data File"
        '
        'pErrs
        '
        Me.pErrs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pErrs.Controls.Add(Me.lvErrs)
        Me.pErrs.Controls.Add(Me.btnCopyList)
        Me.pErrs.Controls.Add(Me.btnCloseErrs)
        Me.pErrs.Location = New System.Drawing.Point(64, 112)
        Me.pErrs.Name = "pErrs"
        Me.pErrs.Size = New System.Drawing.Size(368, 248)
        Me.pErrs.TabIndex = 362
        Me.pErrs.Visible = False
        '
        'lvErrs
        '
        Me.lvErrs.BackColor = System.Drawing.Color.White
        Me.lvErrs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvErrs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvErrs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvErrs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvErrs.ForeColor = System.Drawing.Color.Black
        Me.lvErrs.FullRowSelect = True
        Me.lvErrs.GridLines = True
        Me.lvErrs.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvErrs.HideSelection = False
        Me.lvErrs.Location = New System.Drawing.Point(0, 0)
        Me.lvErrs.MultiSelect = False
        Me.lvErrs.Name = "lvErrs"
        Me.lvErrs.Size = New System.Drawing.Size(366, 182)
        Me.lvErrs.TabIndex = 337
        Me.lvErrs.TabStop = False
        Me.lvErrs.UseCompatibleStateImageBehavior = False
        Me.lvErrs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Code"
        Me.ColumnHeader14.Width = 80
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Status"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Range"
        Me.ColumnHeader2.Width = 120
        '
        'btnCopyList
        '
        Me.btnCopyList.Appearance.Options.UseTextOptions = True
        Me.btnCopyList.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnCopyList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCopyList.Image = CType(resources.GetObject("btnCopyList.Image"), System.Drawing.Image)
        Me.btnCopyList.Location = New System.Drawing.Point(0, 182)
        Me.btnCopyList.Name = "btnCopyList"
        Me.btnCopyList.Size = New System.Drawing.Size(366, 32)
        Me.btnCopyList.TabIndex = 350
        Me.btnCopyList.Text = "Copy List to Clipboard"
        '
        'btnCloseErrs
        '
        Me.btnCloseErrs.Appearance.Options.UseTextOptions = True
        Me.btnCloseErrs.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnCloseErrs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCloseErrs.Image = CType(resources.GetObject("btnCloseErrs.Image"), System.Drawing.Image)
        Me.btnCloseErrs.Location = New System.Drawing.Point(0, 214)
        Me.btnCloseErrs.Name = "btnCloseErrs"
        Me.btnCloseErrs.Size = New System.Drawing.Size(366, 32)
        Me.btnCloseErrs.TabIndex = 349
        Me.btnCloseErrs.Text = "Close"
        '
        'dgvImp
        '
        Me.dgvImp.AllowUserToAddRows = False
        Me.dgvImp.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.dgvImp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvImp.Location = New System.Drawing.Point(2, 60)
        Me.dgvImp.Name = "dgvImp"
        Me.dgvImp.Size = New System.Drawing.Size(543, 373)
        Me.dgvImp.TabIndex = 1
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.pb1)
        Me.GroupControl2.Controls.Add(Me.btnChooseFile)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.btnViewErrs)
        Me.GroupControl2.Controls.Add(Me.btnAddProds)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl2.Location = New System.Drawing.Point(0, 16)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(169, 435)
        Me.GroupControl2.TabIndex = 363
        Me.GroupControl2.Text = "Import Options"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(476, 16)
        Me.LabelControl2.TabIndex = 365
        Me.LabelControl2.Text = "Please ensure the Import File matches the same Format as the Export File"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(848, 16)
        Me.LabelControl1.TabIndex = 364
        Me.LabelControl1.Text = "Please Note that the Colour on the Import/Export will be assumed as 'NOT REQUIRED" & _
            "' and only AVAILABLE Ranges will be Exported."
        '
        'frmSuppStockImp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSuppStockImp"
        Me.ShowInTaskbar = False
        CType(Me.pb1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFileName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.beProdType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.ceSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceProdType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.pErrs.ResumeLayout(False)
        CType(Me.dgvImp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnViewErrs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddProds As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnChooseFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pb1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbFileName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents beProdType As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents dgvImp As System.Windows.Forms.DataGridView
    Friend WithEvents pErrs As System.Windows.Forms.Panel
    Friend WithEvents lvErrs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCopyList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCloseErrs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblProdTypeID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cbSupplier As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents ceSupplier As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceProdType As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblSupplierID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblExportProg As DevExpress.XtraEditors.LabelControl

End Class
