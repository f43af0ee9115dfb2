Partial Class frmCustServJobs
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustServJobs))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pnlNotes = New DevExpress.XtraEditors.PanelControl
        Me.memoNotes = New DevExpress.XtraEditors.MemoEdit
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.btnUndoLastProb = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.memoexAdd = New DevExpress.XtraEditors.MemoExEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.pnlMultiType = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pnlSingleType = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pnlTxtBox = New DevExpress.XtraEditors.XtraScrollableControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.chkConfirm = New DevExpress.XtraEditors.CheckEdit
        Me.chkAssign = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.txtJobDesc = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.TxtJobNumber = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.chkRemind = New DevExpress.XtraEditors.CheckEdit
        Me.dateeditReminder = New DevExpress.XtraEditors.DateEdit
        Me.radiogroupRequest = New DevExpress.XtraEditors.RadioGroup
        Me.comboboxPriority = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblLogged = New DevExpress.XtraEditors.LabelControl
        Me.lblTime = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.comboboxStatus = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDate = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.lblDaysLeft = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.comboboxEstDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.panlecontrol7 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.comboboxAssigned = New DevExpress.XtraEditors.ComboBoxEdit
        Me.pnlCustomer = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.lookupNo = New DevExpress.XtraEditors.LookUpEdit
        Me.lookupName = New DevExpress.XtraEditors.LookUpEdit
        Me.pnlStaff = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.comboboxRequest = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.gridJobs = New DevExpress.XtraGrid.GridControl
        Me.gridviewJobs = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.btnViewOpen = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.nextJob = New DevExpress.XtraEditors.SimpleButton
        Me.PrevJob = New DevExpress.XtraEditors.SimpleButton
        Me.LblCount = New DevExpress.XtraEditors.LabelControl
        Me.BtnRefreshGrid = New DevExpress.XtraEditors.SimpleButton
        Me.bttnSelectAll = New DevExpress.XtraEditors.SimpleButton
        Me.gridCopy = New DevExpress.XtraGrid.GridControl
        Me.gridviewCopy = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.bttnExport = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.pnlNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNotes.SuspendLayout()
        CType(Me.memoNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.memoexAdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.chkConfirm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAssign.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtJobDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtJobNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemind.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateeditReminder.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateeditReminder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radiogroupRequest.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboboxPriority.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboboxStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboboxEstDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboboxEstDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panlecontrol7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panlecontrol7.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.comboboxAssigned.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCustomer.SuspendLayout()
        CType(Me.lookupNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lookupName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStaff.SuspendLayout()
        CType(Me.comboboxRequest.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.gridCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(0, 13)
        Me.LabelControl1.TabIndex = 0
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl6)
        Me.SplitContainerControl1.Panel2.MinSize = 200
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(893, 594)
        Me.SplitContainerControl1.SplitterPosition = 461
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.pnlNotes)
        Me.XtraScrollableControl1.Controls.Add(Me.pnlMultiType)
        Me.XtraScrollableControl1.Controls.Add(Me.pnlSingleType)
        Me.XtraScrollableControl1.Controls.Add(Me.pnlTxtBox)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl3)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl2)
        Me.XtraScrollableControl1.Controls.Add(Me.panlecontrol7)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(461, 594)
        Me.XtraScrollableControl1.TabIndex = 5
        Me.XtraScrollableControl1.TabStop = False
        '
        'pnlNotes
        '
        Me.pnlNotes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlNotes.Controls.Add(Me.memoNotes)
        Me.pnlNotes.Controls.Add(Me.PanelControl5)
        Me.pnlNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlNotes.Location = New System.Drawing.Point(0, 533)
        Me.pnlNotes.Name = "pnlNotes"
        Me.pnlNotes.Size = New System.Drawing.Size(444, 100)
        Me.pnlNotes.TabIndex = 16
        '
        'memoNotes
        '
        Me.memoNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.memoNotes.Location = New System.Drawing.Point(0, 26)
        Me.memoNotes.Name = "memoNotes"
        Me.memoNotes.Properties.ReadOnly = True
        Me.memoNotes.Size = New System.Drawing.Size(444, 74)
        Me.memoNotes.TabIndex = 3
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.btnUndoLastProb)
        Me.PanelControl5.Controls.Add(Me.LabelControl4)
        Me.PanelControl5.Controls.Add(Me.memoexAdd)
        Me.PanelControl5.Controls.Add(Me.LabelControl5)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.MinimumSize = New System.Drawing.Size(466, 26)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(466, 26)
        Me.PanelControl5.TabIndex = 18
        '
        'btnUndoLastProb
        '
        Me.btnUndoLastProb.Enabled = False
        Me.btnUndoLastProb.Location = New System.Drawing.Point(335, 2)
        Me.btnUndoLastProb.Name = "btnUndoLastProb"
        Me.btnUndoLastProb.Size = New System.Drawing.Size(107, 22)
        Me.btnUndoLastProb.TabIndex = 52
        Me.btnUndoLastProb.Text = "Undo Last Problem"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(1, 3)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(50, 14)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Problem"
        '
        'memoexAdd
        '
        Me.memoexAdd.Location = New System.Drawing.Point(223, 3)
        Me.memoexAdd.Name = "memoexAdd"
        Me.memoexAdd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.memoexAdd.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.memoexAdd.Size = New System.Drawing.Size(107, 20)
        Me.memoexAdd.TabIndex = 17
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(106, 3)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(109, 14)
        Me.LabelControl5.TabIndex = 6
        Me.LabelControl5.Text = "Add Problem Info"
        '
        'pnlMultiType
        '
        Me.pnlMultiType.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMultiType.Location = New System.Drawing.Point(0, 427)
        Me.pnlMultiType.Name = "pnlMultiType"
        Me.pnlMultiType.Size = New System.Drawing.Size(444, 106)
        Me.pnlMultiType.TabIndex = 21
        '
        'pnlSingleType
        '
        Me.pnlSingleType.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSingleType.Location = New System.Drawing.Point(0, 343)
        Me.pnlSingleType.Name = "pnlSingleType"
        Me.pnlSingleType.Size = New System.Drawing.Size(444, 84)
        Me.pnlSingleType.TabIndex = 20
        '
        'pnlTxtBox
        '
        Me.pnlTxtBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTxtBox.Location = New System.Drawing.Point(0, 251)
        Me.pnlTxtBox.Name = "pnlTxtBox"
        Me.pnlTxtBox.Size = New System.Drawing.Size(444, 92)
        Me.pnlTxtBox.TabIndex = 19
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.chkConfirm)
        Me.PanelControl3.Controls.Add(Me.chkAssign)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(0, 633)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(444, 36)
        Me.PanelControl3.TabIndex = 18
        Me.PanelControl3.TabStop = True
        '
        'chkConfirm
        '
        Me.chkConfirm.Location = New System.Drawing.Point(173, 3)
        Me.chkConfirm.Name = "chkConfirm"
        Me.chkConfirm.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirm.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkConfirm.Properties.Appearance.Options.UseFont = True
        Me.chkConfirm.Properties.Appearance.Options.UseForeColor = True
        Me.chkConfirm.Properties.Appearance.Options.UseTextOptions = True
        Me.chkConfirm.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkConfirm.Properties.AutoHeight = False
        Me.chkConfirm.Properties.Caption = "Send Confirmation Email After Save"
        Me.chkConfirm.Size = New System.Drawing.Size(144, 32)
        Me.chkConfirm.TabIndex = 20
        '
        'chkAssign
        '
        Me.chkAssign.Location = New System.Drawing.Point(3, 3)
        Me.chkAssign.Name = "chkAssign"
        Me.chkAssign.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAssign.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkAssign.Properties.Appearance.Options.UseFont = True
        Me.chkAssign.Properties.Appearance.Options.UseForeColor = True
        Me.chkAssign.Properties.Appearance.Options.UseTextOptions = True
        Me.chkAssign.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkAssign.Properties.AutoHeight = False
        Me.chkAssign.Properties.Caption = "Send Assignment Email After Save"
        Me.chkAssign.Size = New System.Drawing.Size(150, 32)
        Me.chkAssign.TabIndex = 19
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.txtJobDesc)
        Me.PanelControl2.Controls.Add(Me.LabelControl15)
        Me.PanelControl2.Controls.Add(Me.TxtJobNumber)
        Me.PanelControl2.Controls.Add(Me.LabelControl14)
        Me.PanelControl2.Controls.Add(Me.chkRemind)
        Me.PanelControl2.Controls.Add(Me.dateeditReminder)
        Me.PanelControl2.Controls.Add(Me.radiogroupRequest)
        Me.PanelControl2.Controls.Add(Me.comboboxPriority)
        Me.PanelControl2.Controls.Add(Me.lblLogged)
        Me.PanelControl2.Controls.Add(Me.lblTime)
        Me.PanelControl2.Controls.Add(Me.LabelControl9)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.LabelControl10)
        Me.PanelControl2.Controls.Add(Me.comboboxStatus)
        Me.PanelControl2.Controls.Add(Me.lblDate)
        Me.PanelControl2.Controls.Add(Me.LabelControl11)
        Me.PanelControl2.Controls.Add(Me.lblDaysLeft)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.comboboxEstDate)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 49)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(444, 202)
        Me.PanelControl2.TabIndex = 8
        '
        'txtJobDesc
        '
        Me.txtJobDesc.Location = New System.Drawing.Point(112, 130)
        Me.txtJobDesc.Name = "txtJobDesc"
        Me.txtJobDesc.Properties.ReadOnly = True
        Me.txtJobDesc.Size = New System.Drawing.Size(325, 54)
        Me.txtJobDesc.TabIndex = 37
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(3, 132)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(95, 14)
        Me.LabelControl15.TabIndex = 36
        Me.LabelControl15.Text = "Job Description"
        '
        'TxtJobNumber
        '
        Me.TxtJobNumber.Enabled = False
        Me.TxtJobNumber.Location = New System.Drawing.Point(324, 93)
        Me.TxtJobNumber.Name = "TxtJobNumber"
        Me.TxtJobNumber.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TxtJobNumber.Properties.Appearance.Options.UseBackColor = True
        Me.TxtJobNumber.Size = New System.Drawing.Size(113, 20)
        Me.TxtJobNumber.TabIndex = 35
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(275, 95)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(42, 14)
        Me.LabelControl14.TabIndex = 34
        Me.LabelControl14.Text = "Job No"
        '
        'chkRemind
        '
        Me.chkRemind.Location = New System.Drawing.Point(8, 94)
        Me.chkRemind.Name = "chkRemind"
        Me.chkRemind.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemind.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkRemind.Properties.Appearance.Options.UseFont = True
        Me.chkRemind.Properties.Appearance.Options.UseForeColor = True
        Me.chkRemind.Properties.Caption = "Reminder"
        Me.chkRemind.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkRemind.Size = New System.Drawing.Size(86, 19)
        Me.chkRemind.TabIndex = 32
        '
        'dateeditReminder
        '
        Me.dateeditReminder.EditValue = Nothing
        Me.dateeditReminder.Location = New System.Drawing.Point(112, 93)
        Me.dateeditReminder.Name = "dateeditReminder"
        Me.dateeditReminder.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.dateeditReminder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateeditReminder.Properties.Mask.EditMask = ""
        Me.dateeditReminder.Properties.ReadOnly = True
        Me.dateeditReminder.Properties.ShowToday = False
        Me.dateeditReminder.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateeditReminder.Size = New System.Drawing.Size(113, 20)
        Me.dateeditReminder.TabIndex = 30
        '
        'radiogroupRequest
        '
        Me.radiogroupRequest.Location = New System.Drawing.Point(324, 43)
        Me.radiogroupRequest.Name = "radiogroupRequest"
        Me.radiogroupRequest.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radiogroupRequest.Properties.Appearance.Options.UseBackColor = True
        Me.radiogroupRequest.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Staff Request"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Customer Request")})
        Me.radiogroupRequest.Properties.ReadOnly = True
        Me.radiogroupRequest.Size = New System.Drawing.Size(114, 42)
        Me.radiogroupRequest.TabIndex = 12
        '
        'comboboxPriority
        '
        Me.comboboxPriority.EditValue = ""
        Me.comboboxPriority.Location = New System.Drawing.Point(231, 21)
        Me.comboboxPriority.Name = "comboboxPriority"
        Me.comboboxPriority.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.comboboxPriority.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboboxPriority.Properties.ReadOnly = True
        Me.comboboxPriority.Size = New System.Drawing.Size(87, 20)
        Me.comboboxPriority.TabIndex = 10
        '
        'lblLogged
        '
        Me.lblLogged.Location = New System.Drawing.Point(5, 24)
        Me.lblLogged.Name = "lblLogged"
        Me.lblLogged.Size = New System.Drawing.Size(0, 13)
        Me.lblLogged.TabIndex = 20
        '
        'lblTime
        '
        Me.lblTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTime.Location = New System.Drawing.Point(175, 67)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(60, 13)
        Me.lblTime.TabIndex = 16
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(112, 47)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(74, 14)
        Me.LabelControl9.TabIndex = 5
        Me.LabelControl9.Text = "Last Update"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(231, 3)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(24, 14)
        Me.LabelControl12.TabIndex = 29
        Me.LabelControl12.Text = "SLA"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(5, 3)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(65, 14)
        Me.LabelControl10.TabIndex = 13
        Me.LabelControl10.Text = "Logged By"
        '
        'comboboxStatus
        '
        Me.comboboxStatus.EditValue = ""
        Me.comboboxStatus.Location = New System.Drawing.Point(112, 21)
        Me.comboboxStatus.Name = "comboboxStatus"
        Me.comboboxStatus.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.comboboxStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboboxStatus.Properties.ReadOnly = True
        Me.comboboxStatus.Size = New System.Drawing.Size(113, 20)
        Me.comboboxStatus.TabIndex = 9
        '
        'lblDate
        '
        Me.lblDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDate.Location = New System.Drawing.Point(112, 67)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(63, 13)
        Me.lblDate.TabIndex = 17
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(112, 3)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(41, 14)
        Me.LabelControl11.TabIndex = 27
        Me.LabelControl11.Text = "Status"
        '
        'lblDaysLeft
        '
        Me.lblDaysLeft.Location = New System.Drawing.Point(330, 24)
        Me.lblDaysLeft.Name = "lblDaysLeft"
        Me.lblDaysLeft.Size = New System.Drawing.Size(0, 13)
        Me.lblDaysLeft.TabIndex = 26
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(324, 3)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(58, 14)
        Me.LabelControl3.TabIndex = 25
        Me.LabelControl3.Text = "Days Left"
        '
        'comboboxEstDate
        '
        Me.comboboxEstDate.EditValue = Nothing
        Me.comboboxEstDate.Location = New System.Drawing.Point(3, 67)
        Me.comboboxEstDate.Name = "comboboxEstDate"
        Me.comboboxEstDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.comboboxEstDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboboxEstDate.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.comboboxEstDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.comboboxEstDate.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.comboboxEstDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.comboboxEstDate.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.comboboxEstDate.Properties.ReadOnly = True
        Me.comboboxEstDate.Properties.ShowToday = False
        Me.comboboxEstDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.comboboxEstDate.Size = New System.Drawing.Size(91, 20)
        Me.comboboxEstDate.TabIndex = 11
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 47)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(91, 14)
        Me.LabelControl2.TabIndex = 24
        Me.LabelControl2.Text = "Est Comp Date"
        '
        'panlecontrol7
        '
        Me.panlecontrol7.AllowDrop = True
        Me.panlecontrol7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.panlecontrol7.Controls.Add(Me.PanelControl4)
        Me.panlecontrol7.Controls.Add(Me.pnlCustomer)
        Me.panlecontrol7.Controls.Add(Me.pnlStaff)
        Me.panlecontrol7.Dock = System.Windows.Forms.DockStyle.Top
        Me.panlecontrol7.Location = New System.Drawing.Point(0, 0)
        Me.panlecontrol7.Name = "panlecontrol7"
        Me.panlecontrol7.Size = New System.Drawing.Size(444, 49)
        Me.panlecontrol7.TabIndex = 1
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.LabelControl7)
        Me.PanelControl4.Controls.Add(Me.comboboxAssigned)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(384, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(60, 49)
        Me.PanelControl4.TabIndex = 6
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(74, 14)
        Me.LabelControl7.TabIndex = 8
        Me.LabelControl7.Text = "Assigned To"
        '
        'comboboxAssigned
        '
        Me.comboboxAssigned.EditValue = ""
        Me.comboboxAssigned.Location = New System.Drawing.Point(3, 22)
        Me.comboboxAssigned.Name = "comboboxAssigned"
        Me.comboboxAssigned.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.comboboxAssigned.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboboxAssigned.Properties.ReadOnly = True
        Me.comboboxAssigned.Size = New System.Drawing.Size(120, 20)
        Me.comboboxAssigned.TabIndex = 7
        '
        'pnlCustomer
        '
        Me.pnlCustomer.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.pnlCustomer.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCustomer.Controls.Add(Me.LabelControl13)
        Me.pnlCustomer.Controls.Add(Me.LabelControl8)
        Me.pnlCustomer.Controls.Add(Me.lookupNo)
        Me.pnlCustomer.Controls.Add(Me.lookupName)
        Me.pnlCustomer.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlCustomer.Location = New System.Drawing.Point(129, 0)
        Me.pnlCustomer.Name = "pnlCustomer"
        Me.pnlCustomer.Size = New System.Drawing.Size(255, 49)
        Me.pnlCustomer.TabIndex = 3
        Me.pnlCustomer.Visible = False
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(129, 3)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(96, 14)
        Me.LabelControl13.TabIndex = 33
        Me.LabelControl13.Text = "Customer Name"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(83, 14)
        Me.LabelControl8.TabIndex = 32
        Me.LabelControl8.Text = "Customer No."
        '
        'lookupNo
        '
        Me.lookupNo.Location = New System.Drawing.Point(3, 22)
        Me.lookupNo.Name = "lookupNo"
        Me.lookupNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupNo.Properties.NullText = ""
        Me.lookupNo.Properties.ReadOnly = True
        Me.lookupNo.Size = New System.Drawing.Size(120, 20)
        Me.lookupNo.TabIndex = 4
        '
        'lookupName
        '
        Me.lookupName.Location = New System.Drawing.Point(129, 22)
        Me.lookupName.Name = "lookupName"
        Me.lookupName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupName.Properties.NullText = ""
        Me.lookupName.Properties.ReadOnly = True
        Me.lookupName.Size = New System.Drawing.Size(120, 20)
        Me.lookupName.TabIndex = 5
        '
        'pnlStaff
        '
        Me.pnlStaff.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlStaff.Controls.Add(Me.LabelControl6)
        Me.pnlStaff.Controls.Add(Me.comboboxRequest)
        Me.pnlStaff.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlStaff.Location = New System.Drawing.Point(0, 0)
        Me.pnlStaff.Name = "pnlStaff"
        Me.pnlStaff.Size = New System.Drawing.Size(129, 49)
        Me.pnlStaff.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(5, 3)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(85, 14)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "Request From"
        '
        'comboboxRequest
        '
        Me.comboboxRequest.EditValue = ""
        Me.comboboxRequest.Location = New System.Drawing.Point(3, 23)
        Me.comboboxRequest.Name = "comboboxRequest"
        Me.comboboxRequest.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.comboboxRequest.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboboxRequest.Properties.ReadOnly = True
        Me.comboboxRequest.Size = New System.Drawing.Size(120, 20)
        Me.comboboxRequest.TabIndex = 2
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.gridJobs)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(426, 539)
        Me.PanelControl1.TabIndex = 48
        '
        'gridJobs
        '
        Me.gridJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridJobs.Location = New System.Drawing.Point(0, 0)
        Me.gridJobs.MainView = Me.gridviewJobs
        Me.gridJobs.Margin = New System.Windows.Forms.Padding(0)
        Me.gridJobs.Name = "gridJobs"
        Me.gridJobs.Size = New System.Drawing.Size(426, 539)
        Me.gridJobs.TabIndex = 44
        Me.gridJobs.TabStop = False
        Me.gridJobs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewJobs})
        '
        'gridviewJobs
        '
        Me.gridviewJobs.Appearance.FocusedRow.BorderColor = System.Drawing.Color.Black
        Me.gridviewJobs.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gridviewJobs.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.gridviewJobs.Appearance.FocusedRow.Options.UseBorderColor = True
        Me.gridviewJobs.Appearance.FocusedRow.Options.UseFont = True
        Me.gridviewJobs.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gridviewJobs.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewJobs.GridControl = Me.gridJobs
        Me.gridviewJobs.Name = "gridviewJobs"
        Me.gridviewJobs.OptionsBehavior.Editable = False
        Me.gridviewJobs.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewJobs.OptionsSelection.MultiSelect = True
        Me.gridviewJobs.OptionsView.ColumnAutoWidth = False
        Me.gridviewJobs.OptionsView.ShowGroupPanel = False
        Me.gridviewJobs.OptionsView.ShowIndicator = False
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.btnViewOpen)
        Me.PanelControl6.Controls.Add(Me.SimpleButton2)
        Me.PanelControl6.Controls.Add(Me.nextJob)
        Me.PanelControl6.Controls.Add(Me.PrevJob)
        Me.PanelControl6.Controls.Add(Me.LblCount)
        Me.PanelControl6.Controls.Add(Me.BtnRefreshGrid)
        Me.PanelControl6.Controls.Add(Me.bttnSelectAll)
        Me.PanelControl6.Controls.Add(Me.gridCopy)
        Me.PanelControl6.Controls.Add(Me.bttnExport)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl6.Location = New System.Drawing.Point(0, 539)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(426, 55)
        Me.PanelControl6.TabIndex = 57
        '
        'btnViewOpen
        '
        Me.btnViewOpen.Location = New System.Drawing.Point(128, 29)
        Me.btnViewOpen.Name = "btnViewOpen"
        Me.btnViewOpen.Size = New System.Drawing.Size(86, 23)
        Me.btnViewOpen.TabIndex = 57
        Me.btnViewOpen.Text = "Open Jobs"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(382, 30)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(38, 22)
        Me.SimpleButton2.TabIndex = 56
        Me.SimpleButton2.Text = "Print Incident report"
        Me.SimpleButton2.Visible = False
        '
        'nextJob
        '
        Me.nextJob.Location = New System.Drawing.Point(174, 6)
        Me.nextJob.Name = "nextJob"
        Me.nextJob.Size = New System.Drawing.Size(40, 22)
        Me.nextJob.TabIndex = 54
        Me.nextJob.Text = ">"
        '
        'PrevJob
        '
        Me.PrevJob.Location = New System.Drawing.Point(128, 6)
        Me.PrevJob.Name = "PrevJob"
        Me.PrevJob.Size = New System.Drawing.Size(40, 22)
        Me.PrevJob.TabIndex = 52
        Me.PrevJob.Text = "<"
        '
        'LblCount
        '
        Me.LblCount.Location = New System.Drawing.Point(5, 34)
        Me.LblCount.Name = "LblCount"
        Me.LblCount.Size = New System.Drawing.Size(53, 13)
        Me.LblCount.TabIndex = 52
        Me.LblCount.Text = "Jobs in list:"
        '
        'BtnRefreshGrid
        '
        Me.BtnRefreshGrid.Location = New System.Drawing.Point(5, 6)
        Me.BtnRefreshGrid.Name = "BtnRefreshGrid"
        Me.BtnRefreshGrid.Size = New System.Drawing.Size(115, 22)
        Me.BtnRefreshGrid.TabIndex = 51
        Me.BtnRefreshGrid.Text = "Refresh Jobs List"
        '
        'bttnSelectAll
        '
        Me.bttnSelectAll.Appearance.Options.UseTextOptions = True
        Me.bttnSelectAll.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnSelectAll.Location = New System.Drawing.Point(220, 6)
        Me.bttnSelectAll.Name = "bttnSelectAll"
        Me.bttnSelectAll.Size = New System.Drawing.Size(61, 22)
        Me.bttnSelectAll.TabIndex = 53
        Me.bttnSelectAll.Text = "Select All"
        '
        'gridCopy
        '
        Me.gridCopy.Location = New System.Drawing.Point(287, 34)
        Me.gridCopy.MainView = Me.gridviewCopy
        Me.gridCopy.Name = "gridCopy"
        Me.gridCopy.Size = New System.Drawing.Size(74, 62)
        Me.gridCopy.TabIndex = 50
        Me.gridCopy.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewCopy})
        Me.gridCopy.Visible = False
        '
        'gridviewCopy
        '
        Me.gridviewCopy.GridControl = Me.gridCopy
        Me.gridviewCopy.Name = "gridviewCopy"
        '
        'bttnExport
        '
        Me.bttnExport.Appearance.Options.UseTextOptions = True
        Me.bttnExport.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnExport.Location = New System.Drawing.Point(287, 6)
        Me.bttnExport.Name = "bttnExport"
        Me.bttnExport.Size = New System.Drawing.Size(135, 22)
        Me.bttnExport.TabIndex = 55
        Me.bttnExport.Text = "Export Selected Rows"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(902, 625)
        Me.XtraTabControl1.TabIndex = 1
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(893, 594)
        Me.XtraTabPage1.Text = "Helpdesk Jobs"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(893, 594)
        Me.XtraTabPage2.Text = "Job Documents"
        '
        'frmCustServJobs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(902, 625)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCustServJobs"
        Me.Text = "frmCustServJobs"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.pnlNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNotes.ResumeLayout(False)
        CType(Me.memoNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.memoexAdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.chkConfirm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAssign.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.txtJobDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtJobNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemind.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateeditReminder.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateeditReminder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radiogroupRequest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboboxPriority.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboboxStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboboxEstDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboboxEstDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panlecontrol7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panlecontrol7.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.comboboxAssigned.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCustomer.ResumeLayout(False)
        Me.pnlCustomer.PerformLayout()
        CType(Me.lookupNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lookupName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlStaff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStaff.ResumeLayout(False)
        Me.pnlStaff.PerformLayout()
        CType(Me.comboboxRequest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.gridCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
