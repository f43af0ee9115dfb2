<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHRAbsence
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
        Me.chkPayed = New DevExpress.XtraEditors.CheckEdit
        Me.bttnEditCancel = New DevExpress.XtraEditors.SimpleButton
        Me.bttnEditSave = New DevExpress.XtraEditors.SimpleButton
        Me.chkDoctorsNote = New DevExpress.XtraEditors.CheckEdit
        Me.txtEditNotes = New DevExpress.XtraEditors.TextEdit
        Me.comboType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.pnlTimes = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.chkHalfDayFinish = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.dateFinish = New DevExpress.XtraEditors.DateEdit
        Me.timeFinish = New DevExpress.XtraEditors.TimeEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.chkHalfDayStart = New DevExpress.XtraEditors.CheckEdit
        Me.timeStart = New DevExpress.XtraEditors.TimeEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.dateStart = New DevExpress.XtraEditors.DateEdit
        Me.chkHalfDay = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        CType(Me.chkPayed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDoctorsNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEditNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTimes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTimes.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.chkHalfDayFinish.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateFinish.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateFinish.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinish.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkHalfDayStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHalfDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkPayed
        '
        Me.chkPayed.Location = New System.Drawing.Point(148, 6)
        Me.chkPayed.Name = "chkPayed"
        Me.chkPayed.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPayed.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkPayed.Properties.Appearance.Options.UseFont = True
        Me.chkPayed.Properties.Appearance.Options.UseForeColor = True
        Me.chkPayed.Properties.Caption = "Payed"
        Me.chkPayed.Size = New System.Drawing.Size(74, 19)
        Me.chkPayed.TabIndex = 32
        '
        'bttnEditCancel
        '
        Me.bttnEditCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bttnEditCancel.ImageIndex = 2
        Me.bttnEditCancel.Location = New System.Drawing.Point(196, 163)
        Me.bttnEditCancel.Name = "bttnEditCancel"
        Me.bttnEditCancel.Size = New System.Drawing.Size(100, 32)
        Me.bttnEditCancel.TabIndex = 31
        Me.bttnEditCancel.Text = "CANCEL"
        '
        'bttnEditSave
        '
        Me.bttnEditSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bttnEditSave.ImageIndex = 1
        Me.bttnEditSave.Location = New System.Drawing.Point(90, 163)
        Me.bttnEditSave.Name = "bttnEditSave"
        Me.bttnEditSave.Size = New System.Drawing.Size(100, 32)
        Me.bttnEditSave.TabIndex = 30
        Me.bttnEditSave.Text = "SAVE"
        '
        'chkDoctorsNote
        '
        Me.chkDoctorsNote.Location = New System.Drawing.Point(148, 31)
        Me.chkDoctorsNote.Name = "chkDoctorsNote"
        Me.chkDoctorsNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoctorsNote.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkDoctorsNote.Properties.Appearance.Options.UseFont = True
        Me.chkDoctorsNote.Properties.Appearance.Options.UseForeColor = True
        Me.chkDoctorsNote.Properties.Caption = "Doctors Note"
        Me.chkDoctorsNote.Size = New System.Drawing.Size(111, 19)
        Me.chkDoctorsNote.TabIndex = 29
        '
        'txtEditNotes
        '
        Me.txtEditNotes.Location = New System.Drawing.Point(3, 69)
        Me.txtEditNotes.Name = "txtEditNotes"
        Me.txtEditNotes.Properties.AutoHeight = False
        Me.txtEditNotes.Size = New System.Drawing.Size(293, 88)
        Me.txtEditNotes.TabIndex = 28
        '
        'comboType
        '
        Me.comboType.EditValue = "Illness"
        Me.comboType.Location = New System.Drawing.Point(3, 23)
        Me.comboType.Name = "comboType"
        Me.comboType.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.comboType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.comboType.Properties.Items.AddRange(New Object() {"Illness", "Holiday", "Training", "Maternity/Paternity"})
        Me.comboType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.comboType.Size = New System.Drawing.Size(125, 20)
        Me.comboType.TabIndex = 27
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl45.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.LabelControl45.Appearance.Options.UseFont = True
        Me.LabelControl45.Appearance.Options.UseForeColor = True
        Me.LabelControl45.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(29, 14)
        Me.LabelControl45.TabIndex = 26
        Me.LabelControl45.Text = "Type"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Appearance.Options.UseForeColor = True
        Me.LabelControl23.Location = New System.Drawing.Point(3, 49)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(35, 14)
        Me.LabelControl23.TabIndex = 25
        Me.LabelControl23.Text = "Notes"
        '
        'pnlTimes
        '
        Me.pnlTimes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlTimes.Controls.Add(Me.PanelControl3)
        Me.pnlTimes.Controls.Add(Me.PanelControl1)
        Me.pnlTimes.Controls.Add(Me.chkHalfDay)
        Me.pnlTimes.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTimes.Location = New System.Drawing.Point(0, 0)
        Me.pnlTimes.Name = "pnlTimes"
        Me.pnlTimes.Size = New System.Drawing.Size(307, 89)
        Me.pnlTimes.TabIndex = 34
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.chkHalfDayFinish)
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Controls.Add(Me.dateFinish)
        Me.PanelControl3.Controls.Add(Me.timeFinish)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(0, 44)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(232, 45)
        Me.PanelControl3.TabIndex = 32
        '
        'chkHalfDayFinish
        '
        Me.chkHalfDayFinish.Dock = System.Windows.Forms.DockStyle.Right
        Me.chkHalfDayFinish.Location = New System.Drawing.Point(157, 0)
        Me.chkHalfDayFinish.Name = "chkHalfDayFinish"
        Me.chkHalfDayFinish.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHalfDayFinish.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkHalfDayFinish.Properties.Appearance.Options.UseFont = True
        Me.chkHalfDayFinish.Properties.Appearance.Options.UseForeColor = True
        Me.chkHalfDayFinish.Properties.Appearance.Options.UseTextOptions = True
        Me.chkHalfDayFinish.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkHalfDayFinish.Properties.AutoHeight = False
        Me.chkHalfDayFinish.Properties.Caption = "Half Day Finish"
        Me.chkHalfDayFinish.Size = New System.Drawing.Size(75, 45)
        Me.chkHalfDayFinish.TabIndex = 35
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(48, 14)
        Me.LabelControl2.TabIndex = 28
        Me.LabelControl2.Text = "Date To"
        '
        'dateFinish
        '
        Me.dateFinish.EditValue = Nothing
        Me.dateFinish.Location = New System.Drawing.Point(3, 20)
        Me.dateFinish.Name = "dateFinish"
        Me.dateFinish.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dateFinish.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.dateFinish.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateFinish.Size = New System.Drawing.Size(100, 20)
        Me.dateFinish.TabIndex = 1
        '
        'timeFinish
        '
        Me.timeFinish.EditValue = New Date(2008, 8, 5, 0, 0, 0, 0)
        Me.timeFinish.Location = New System.Drawing.Point(106, 20)
        Me.timeFinish.Name = "timeFinish"
        Me.timeFinish.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.timeFinish.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFinish.Size = New System.Drawing.Size(100, 20)
        Me.timeFinish.TabIndex = 29
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.chkHalfDayStart)
        Me.PanelControl1.Controls.Add(Me.timeStart)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.dateStart)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(232, 44)
        Me.PanelControl1.TabIndex = 31
        '
        'chkHalfDayStart
        '
        Me.chkHalfDayStart.Dock = System.Windows.Forms.DockStyle.Right
        Me.chkHalfDayStart.Location = New System.Drawing.Point(157, 0)
        Me.chkHalfDayStart.Name = "chkHalfDayStart"
        Me.chkHalfDayStart.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHalfDayStart.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkHalfDayStart.Properties.Appearance.Options.UseFont = True
        Me.chkHalfDayStart.Properties.Appearance.Options.UseForeColor = True
        Me.chkHalfDayStart.Properties.Appearance.Options.UseTextOptions = True
        Me.chkHalfDayStart.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkHalfDayStart.Properties.AutoHeight = False
        Me.chkHalfDayStart.Properties.Caption = "Half Day Start"
        Me.chkHalfDayStart.Size = New System.Drawing.Size(75, 44)
        Me.chkHalfDayStart.TabIndex = 34
        '
        'timeStart
        '
        Me.timeStart.EditValue = New Date(2008, 8, 5, 0, 0, 0, 0)
        Me.timeStart.Location = New System.Drawing.Point(106, 20)
        Me.timeStart.Name = "timeStart"
        Me.timeStart.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.timeStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeStart.Size = New System.Drawing.Size(100, 20)
        Me.timeStart.TabIndex = 30
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(63, 14)
        Me.LabelControl1.TabIndex = 27
        Me.LabelControl1.Text = "Date From"
        '
        'dateStart
        '
        Me.dateStart.EditValue = Nothing
        Me.dateStart.Location = New System.Drawing.Point(3, 20)
        Me.dateStart.Name = "dateStart"
        Me.dateStart.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dateStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.dateStart.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateStart.Size = New System.Drawing.Size(100, 20)
        Me.dateStart.TabIndex = 0
        '
        'chkHalfDay
        '
        Me.chkHalfDay.Dock = System.Windows.Forms.DockStyle.Right
        Me.chkHalfDay.Location = New System.Drawing.Point(232, 0)
        Me.chkHalfDay.Name = "chkHalfDay"
        Me.chkHalfDay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHalfDay.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkHalfDay.Properties.Appearance.Options.UseFont = True
        Me.chkHalfDay.Properties.Appearance.Options.UseForeColor = True
        Me.chkHalfDay.Properties.AutoHeight = False
        Me.chkHalfDay.Properties.Caption = "Half Day"
        Me.chkHalfDay.Size = New System.Drawing.Size(75, 89)
        Me.chkHalfDay.TabIndex = 33
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LabelControl45)
        Me.PanelControl2.Controls.Add(Me.txtEditNotes)
        Me.PanelControl2.Controls.Add(Me.chkDoctorsNote)
        Me.PanelControl2.Controls.Add(Me.chkPayed)
        Me.PanelControl2.Controls.Add(Me.comboType)
        Me.PanelControl2.Controls.Add(Me.bttnEditSave)
        Me.PanelControl2.Controls.Add(Me.bttnEditCancel)
        Me.PanelControl2.Controls.Add(Me.LabelControl23)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 89)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(307, 206)
        Me.PanelControl2.TabIndex = 35
        '
        'frmHRAbsence
        '
        Me.AcceptButton = Me.bttnEditSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bttnEditCancel
        Me.ClientSize = New System.Drawing.Size(307, 295)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.pnlTimes)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHRAbsence"
        Me.Text = "frmHRAbsence"
        CType(Me.chkPayed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDoctorsNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEditNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTimes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTimes.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.chkHalfDayFinish.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateFinish.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateFinish.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinish.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chkHalfDayStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHalfDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkPayed As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents bttnEditCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEditSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkDoctorsNote As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtEditNotes As DevExpress.XtraEditors.TextEdit
    Friend WithEvents comboType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlTimes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dateFinish As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dateStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents timeStart As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinish As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkHalfDayFinish As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHalfDayStart As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHalfDay As DevExpress.XtraEditors.CheckEdit

End Class
