Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'pnlTimes
        '
        Me.pnlTimes.Name = "pnlTimes"
        Me.pnlTimes.Size = New System.Drawing.Size(1201, 109)
        Me.pnlTimes.TabIndex = 96
        '
        'chkMonday
        '
        Me.chkMonday.Enabled = False
        Me.chkMonday.Location = New System.Drawing.Point(81, 3)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMonday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkMonday.Properties.Appearance.Options.UseFont = True
        Me.chkMonday.Properties.Appearance.Options.UseForeColor = True
        Me.chkMonday.Properties.Caption = "Monday"
        Me.chkMonday.Size = New System.Drawing.Size(75, 19)
        Me.chkMonday.TabIndex = 72
        '
        'timeLunchStartSunday
        '
        Me.timeLunchStartSunday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartSunday.Enabled = False
        Me.timeLunchStartSunday.Location = New System.Drawing.Point(719, 43)
        Me.timeLunchStartSunday.Name = "timeLunchStartSunday"
        Me.timeLunchStartSunday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchStartSunday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartSunday.Properties.NullText = "00:00"
        Me.timeLunchStartSunday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartSunday.TabIndex = 66
        '
        'LabelControl44
        '
        Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl44.Appearance.Options.UseFont = True
        Me.LabelControl44.Location = New System.Drawing.Point(45, 24)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(32, 14)
        Me.LabelControl44.TabIndex = 20
        Me.LabelControl44.Text = "Start"
        '
        'timeLunchStartSaturday
        '
        Me.timeLunchStartSaturday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartSaturday.Enabled = False
        Me.timeLunchStartSaturday.Location = New System.Drawing.Point(613, 43)
        Me.timeLunchStartSaturday.Name = "timeLunchStartSaturday"
        Me.timeLunchStartSaturday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchStartSaturday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartSaturday.Properties.NullText = "00:00"
        Me.timeLunchStartSaturday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartSaturday.TabIndex = 67
        '
        'timeLunchStartWednesday
        '
        Me.timeLunchStartWednesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartWednesday.Enabled = False
        Me.timeLunchStartWednesday.Location = New System.Drawing.Point(295, 43)
        Me.timeLunchStartWednesday.Name = "timeLunchStartWednesday"
        Me.timeLunchStartWednesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchStartWednesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartWednesday.Properties.NullText = "00:00"
        Me.timeLunchStartWednesday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartWednesday.TabIndex = 65
        '
        'timeLunchFinThursday
        '
        Me.timeLunchFinThursday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchFinThursday.Enabled = False
        Me.timeLunchFinThursday.Location = New System.Drawing.Point(401, 64)
        Me.timeLunchFinThursday.Name = "timeLunchFinThursday"
        Me.timeLunchFinThursday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchFinThursday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinThursday.Properties.NullText = "00:00"
        Me.timeLunchFinThursday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinThursday.TabIndex = 86
        '
        'timeLunchStartTuesday
        '
        Me.timeLunchStartTuesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartTuesday.Enabled = False
        Me.timeLunchStartTuesday.Location = New System.Drawing.Point(189, 43)
        Me.timeLunchStartTuesday.Name = "timeLunchStartTuesday"
        Me.timeLunchStartTuesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchStartTuesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartTuesday.Properties.NullText = "00:00"
        Me.timeLunchStartTuesday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartTuesday.TabIndex = 68
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Location = New System.Drawing.Point(43, 87)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(34, 14)
        Me.LabelControl47.TabIndex = 55
        Me.LabelControl47.Text = "Finish"
        '
        'timeLunchStartFriday
        '
        Me.timeLunchStartFriday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartFriday.Enabled = False
        Me.timeLunchStartFriday.Location = New System.Drawing.Point(508, 43)
        Me.timeLunchStartFriday.Name = "timeLunchStartFriday"
        Me.timeLunchStartFriday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchStartFriday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartFriday.Properties.NullText = "00:00"
        Me.timeLunchStartFriday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartFriday.TabIndex = 64
        '
        'LabelControl48
        '
        Me.LabelControl48.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl48.Appearance.Options.UseFont = True
        Me.LabelControl48.Location = New System.Drawing.Point(4, 45)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(73, 14)
        Me.LabelControl48.TabIndex = 56
        Me.LabelControl48.Text = "Lunch Start"
        '
        'timeLunchStartMonday
        '
        Me.timeLunchStartMonday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartMonday.Enabled = False
        Me.timeLunchStartMonday.Location = New System.Drawing.Point(83, 43)
        Me.timeLunchStartMonday.Name = "timeLunchStartMonday"
        Me.timeLunchStartMonday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchStartMonday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartMonday.Properties.NullText = "00:00"
        Me.timeLunchStartMonday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartMonday.TabIndex = 69
        '
        'timeLunchFinMonday
        '
        Me.timeLunchFinMonday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchFinMonday.Enabled = False
        Me.timeLunchFinMonday.Location = New System.Drawing.Point(83, 64)
        Me.timeLunchFinMonday.Name = "timeLunchFinMonday"
        Me.timeLunchFinMonday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchFinMonday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinMonday.Properties.NullText = "00:00"
        Me.timeLunchFinMonday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinMonday.TabIndex = 85
        '
        'timeStartFriday
        '
        Me.timeStartFriday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartFriday.Enabled = False
        Me.timeStartFriday.Location = New System.Drawing.Point(508, 22)
        Me.timeStartFriday.Name = "timeStartFriday"
        Me.timeStartFriday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeStartFriday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartFriday.Properties.NullText = "00:00"
        Me.timeStartFriday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartFriday.TabIndex = 47
        '
        'timeStartThursday
        '
        Me.timeStartThursday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartThursday.Enabled = False
        Me.timeStartThursday.Location = New System.Drawing.Point(401, 22)
        Me.timeStartThursday.Name = "timeStartThursday"
        Me.timeStartThursday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeStartThursday.Properties.EditFormat.FormatString = "HH:mm"
        Me.timeStartThursday.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.timeStartThursday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartThursday.Properties.NullText = "00:00"
        Me.timeStartThursday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartThursday.TabIndex = 54
        '
        'timeLunchStartThursday
        '
        Me.timeLunchStartThursday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartThursday.Enabled = False
        Me.timeLunchStartThursday.Location = New System.Drawing.Point(401, 43)
        Me.timeLunchStartThursday.Name = "timeLunchStartThursday"
        Me.timeLunchStartThursday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchStartThursday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartThursday.Properties.NullText = "00:00"
        Me.timeLunchStartThursday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartThursday.TabIndex = 70
        '
        'timeLunchFinTuesday
        '
        Me.timeLunchFinTuesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchFinTuesday.Enabled = False
        Me.timeLunchFinTuesday.Location = New System.Drawing.Point(189, 64)
        Me.timeLunchFinTuesday.Name = "timeLunchFinTuesday"
        Me.timeLunchFinTuesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchFinTuesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinTuesday.Properties.NullText = "00:00"
        Me.timeLunchFinTuesday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinTuesday.TabIndex = 84
        '
        'timeFinThursday
        '
        Me.timeFinThursday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFinThursday.Enabled = False
        Me.timeFinThursday.Location = New System.Drawing.Point(401, 85)
        Me.timeFinThursday.Name = "timeFinThursday"
        Me.timeFinThursday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFinThursday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinThursday.Properties.NullText = "00:00"
        Me.timeFinThursday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinThursday.TabIndex = 63
        '
        'timeFinFriday
        '
        Me.timeFinFriday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFinFriday.Enabled = False
        Me.timeFinFriday.Location = New System.Drawing.Point(508, 85)
        Me.timeFinFriday.Name = "timeFinFriday"
        Me.timeFinFriday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFinFriday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinFriday.Properties.NullText = "00:00"
        Me.timeFinFriday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinFriday.TabIndex = 57
        '
        'chkTuesday
        '
        Me.chkTuesday.Enabled = False
        Me.chkTuesday.Location = New System.Drawing.Point(187, 3)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTuesday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkTuesday.Properties.Appearance.Options.UseFont = True
        Me.chkTuesday.Properties.Appearance.Options.UseForeColor = True
        Me.chkTuesday.Properties.Caption = "Tuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(75, 19)
        Me.chkTuesday.TabIndex = 78
        '
        'timeLunchFinSaturday
        '
        Me.timeLunchFinSaturday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchFinSaturday.Enabled = False
        Me.timeLunchFinSaturday.Location = New System.Drawing.Point(613, 64)
        Me.timeLunchFinSaturday.Name = "timeLunchFinSaturday"
        Me.timeLunchFinSaturday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchFinSaturday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinSaturday.Properties.NullText = "00:00"
        Me.timeLunchFinSaturday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinSaturday.TabIndex = 83
        '
        'timeFinMonday
        '
        Me.timeFinMonday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFinMonday.Enabled = False
        Me.timeFinMonday.Location = New System.Drawing.Point(83, 85)
        Me.timeFinMonday.Name = "timeFinMonday"
        Me.timeFinMonday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFinMonday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinMonday.Properties.NullText = "00:00"
        Me.timeFinMonday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinMonday.TabIndex = 62
        '
        'timeStartMonday
        '
        Me.timeStartMonday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartMonday.Enabled = False
        Me.timeStartMonday.Location = New System.Drawing.Point(83, 22)
        Me.timeStartMonday.Name = "timeStartMonday"
        Me.timeStartMonday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeStartMonday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartMonday.Properties.NullText = "00:00"
        Me.timeStartMonday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartMonday.TabIndex = 53
        '
        'chkWednesday
        '
        Me.chkWednesday.Enabled = False
        Me.chkWednesday.Location = New System.Drawing.Point(293, 3)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWednesday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkWednesday.Properties.Appearance.Options.UseFont = True
        Me.chkWednesday.Properties.Appearance.Options.UseForeColor = True
        Me.chkWednesday.Properties.Caption = "Wednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(92, 19)
        Me.chkWednesday.TabIndex = 77
        '
        'timeLunchFinSunday
        '
        Me.timeLunchFinSunday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchFinSunday.Enabled = False
        Me.timeLunchFinSunday.Location = New System.Drawing.Point(719, 64)
        Me.timeLunchFinSunday.Name = "timeLunchFinSunday"
        Me.timeLunchFinSunday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchFinSunday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinSunday.Properties.NullText = "00:00"
        Me.timeLunchFinSunday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinSunday.TabIndex = 82
        '
        'timeStartWednesday
        '
        Me.timeStartWednesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartWednesday.Enabled = False
        Me.timeStartWednesday.Location = New System.Drawing.Point(295, 22)
        Me.timeStartWednesday.Name = "timeStartWednesday"
        Me.timeStartWednesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeStartWednesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartWednesday.Properties.NullText = "00:00"
        Me.timeStartWednesday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartWednesday.TabIndex = 49
        '
        'timeFinWednesday
        '
        Me.timeFinWednesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFinWednesday.Enabled = False
        Me.timeFinWednesday.Location = New System.Drawing.Point(295, 85)
        Me.timeFinWednesday.Name = "timeFinWednesday"
        Me.timeFinWednesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFinWednesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinWednesday.Properties.NullText = "00:00"
        Me.timeFinWednesday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinWednesday.TabIndex = 58
        '
        'chkThursday
        '
        Me.chkThursday.Enabled = False
        Me.chkThursday.Location = New System.Drawing.Point(399, 3)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThursday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkThursday.Properties.Appearance.Options.UseFont = True
        Me.chkThursday.Properties.Appearance.Options.UseForeColor = True
        Me.chkThursday.Properties.Caption = "Thursday"
        Me.chkThursday.Size = New System.Drawing.Size(92, 19)
        Me.chkThursday.TabIndex = 76
        '
        'timeLunchFinWednesday
        '
        Me.timeLunchFinWednesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchFinWednesday.Enabled = False
        Me.timeLunchFinWednesday.Location = New System.Drawing.Point(295, 64)
        Me.timeLunchFinWednesday.Name = "timeLunchFinWednesday"
        Me.timeLunchFinWednesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchFinWednesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinWednesday.Properties.NullText = "00:00"
        Me.timeLunchFinWednesday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinWednesday.TabIndex = 81
        '
        'timeFinTuesday
        '
        Me.timeFinTuesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFinTuesday.Enabled = False
        Me.timeFinTuesday.Location = New System.Drawing.Point(189, 85)
        Me.timeFinTuesday.Name = "timeFinTuesday"
        Me.timeFinTuesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFinTuesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinTuesday.Properties.NullText = "00:00"
        Me.timeFinTuesday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinTuesday.TabIndex = 61
        '
        'timeStartTuesday
        '
        Me.timeStartTuesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartTuesday.Enabled = False
        Me.timeStartTuesday.Location = New System.Drawing.Point(189, 22)
        Me.timeStartTuesday.Name = "timeStartTuesday"
        Me.timeStartTuesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeStartTuesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartTuesday.Properties.NullText = "00:00"
        Me.timeStartTuesday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartTuesday.TabIndex = 52
        '
        'chkFriday
        '
        Me.chkFriday.Enabled = False
        Me.chkFriday.Location = New System.Drawing.Point(506, 3)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFriday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkFriday.Properties.Appearance.Options.UseFont = True
        Me.chkFriday.Properties.Appearance.Options.UseForeColor = True
        Me.chkFriday.Properties.Caption = "Friday"
        Me.chkFriday.Size = New System.Drawing.Size(75, 19)
        Me.chkFriday.TabIndex = 75
        '
        'timeLunchFinFriday
        '
        Me.timeLunchFinFriday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchFinFriday.Enabled = False
        Me.timeLunchFinFriday.Location = New System.Drawing.Point(508, 64)
        Me.timeLunchFinFriday.Name = "timeLunchFinFriday"
        Me.timeLunchFinFriday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeLunchFinFriday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinFriday.Properties.NullText = "00:00"
        Me.timeLunchFinFriday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinFriday.TabIndex = 80
        '
        'timeStartSunday
        '
        Me.timeStartSunday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartSunday.Enabled = False
        Me.timeStartSunday.Location = New System.Drawing.Point(719, 22)
        Me.timeStartSunday.Name = "timeStartSunday"
        Me.timeStartSunday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeStartSunday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartSunday.Properties.NullText = "00:00"
        Me.timeStartSunday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartSunday.TabIndex = 50
        '
        'timeFinSunday
        '
        Me.timeFinSunday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFinSunday.Enabled = False
        Me.timeFinSunday.Location = New System.Drawing.Point(719, 85)
        Me.timeFinSunday.Name = "timeFinSunday"
        Me.timeFinSunday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFinSunday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinSunday.Properties.NullText = "00:00"
        Me.timeFinSunday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinSunday.TabIndex = 59
        '
        'chkSaturday
        '
        Me.chkSaturday.Enabled = False
        Me.chkSaturday.Location = New System.Drawing.Point(611, 3)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaturday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkSaturday.Properties.Appearance.Options.UseFont = True
        Me.chkSaturday.Properties.Appearance.Options.UseForeColor = True
        Me.chkSaturday.Properties.Caption = "Saturday"
        Me.chkSaturday.Size = New System.Drawing.Size(92, 19)
        Me.chkSaturday.TabIndex = 74
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(2, 66)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(75, 14)
        Me.LabelControl19.TabIndex = 79
        Me.LabelControl19.Text = "Lunch Finish"
        '
        'timeFinSaturday
        '
        Me.timeFinSaturday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFinSaturday.Enabled = False
        Me.timeFinSaturday.Location = New System.Drawing.Point(613, 85)
        Me.timeFinSaturday.Name = "timeFinSaturday"
        Me.timeFinSaturday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFinSaturday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinSaturday.Properties.NullText = "00:00"
        Me.timeFinSaturday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinSaturday.TabIndex = 60
        '
        'timeStartSaturday
        '
        Me.timeStartSaturday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartSaturday.Enabled = False
        Me.timeStartSaturday.Location = New System.Drawing.Point(613, 22)
        Me.timeStartSaturday.Name = "timeStartSaturday"
        Me.timeStartSaturday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeStartSaturday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartSaturday.Properties.NullText = "00:00"
        Me.timeStartSaturday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartSaturday.TabIndex = 51
        '
        'chkSunday
        '
        Me.chkSunday.Enabled = False
        Me.chkSunday.Location = New System.Drawing.Point(717, 3)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkSunday.Properties.Appearance.Options.UseFont = True
        Me.chkSunday.Properties.Appearance.Options.UseForeColor = True
        Me.chkSunday.Properties.Caption = "Sunday"
        Me.chkSunday.Size = New System.Drawing.Size(75, 19)
        Me.chkSunday.TabIndex = 73
        '
        'PanelControl9
        '
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.pnlSchedStaffWeeks)
        Me.PanelControl9.Controls.Add(Me.pnlSchedTemplate)
        Me.PanelControl9.Controls.Add(Me.PanelControl11)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl9.Location = New System.Drawing.Point(0, 31)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(1201, 29)
        Me.PanelControl9.TabIndex = 100
        '
        'pnlSchedStaffWeeks
        '
        Me.pnlSchedStaffWeeks.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.pnlSchedStaffWeeks.Appearance.Options.UseBackColor = True
        Me.pnlSchedStaffWeeks.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSchedStaffWeeks.Controls.Add(Me.PanelControl18)
        Me.pnlSchedStaffWeeks.Controls.Add(Me.pnlPattern)
        Me.pnlSchedStaffWeeks.Controls.Add(Me.PanelControl17)
        Me.pnlSchedStaffWeeks.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSchedStaffWeeks.Location = New System.Drawing.Point(240, 28)
        Me.pnlSchedStaffWeeks.MinimumSize = New System.Drawing.Size(800, 0)
        Me.pnlSchedStaffWeeks.Name = "pnlSchedStaffWeeks"
        Me.pnlSchedStaffWeeks.Size = New System.Drawing.Size(961, 28)
        Me.pnlSchedStaffWeeks.TabIndex = 74
        '
        'PanelControl18
        '
        Me.PanelControl18.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl18.Controls.Add(Me.lblCurrWeek)
        Me.PanelControl18.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl18.Location = New System.Drawing.Point(411, 0)
        Me.PanelControl18.Name = "PanelControl18"
        Me.PanelControl18.Size = New System.Drawing.Size(157, 28)
        Me.PanelControl18.TabIndex = 87
        '
        'lblCurrWeek
        '
        Me.lblCurrWeek.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrWeek.Appearance.Options.UseFont = True
        Me.lblCurrWeek.Location = New System.Drawing.Point(6, 5)
        Me.lblCurrWeek.Name = "lblCurrWeek"
        Me.lblCurrWeek.Size = New System.Drawing.Size(88, 14)
        Me.lblCurrWeek.TabIndex = 21
        Me.lblCurrWeek.Text = "Current Week:"
        '
        'pnlPattern
        '
        Me.pnlPattern.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlPattern.Controls.Add(Me.LabelControl39)
        Me.pnlPattern.Controls.Add(Me.dateWeek)
        Me.pnlPattern.Controls.Add(Me.bttnRemoveWeek)
        Me.pnlPattern.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlPattern.Location = New System.Drawing.Point(102, 0)
        Me.pnlPattern.Name = "pnlPattern"
        Me.pnlPattern.Size = New System.Drawing.Size(309, 28)
        Me.pnlPattern.TabIndex = 87
        Me.pnlPattern.Visible = False
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl39.Appearance.Options.UseFont = True
        Me.LabelControl39.Location = New System.Drawing.Point(114, 5)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(83, 14)
        Me.LabelControl39.TabIndex = 91
        Me.LabelControl39.Text = "Pattern Start"
        '
        'dateWeek
        '
        Me.dateWeek.EditValue = Nothing
        Me.dateWeek.Location = New System.Drawing.Point(203, 3)
        Me.dateWeek.Name = "dateWeek"
        Me.dateWeek.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateWeek.Properties.NullDate = New Date(2008, 1, 29, 10, 5, 43, 894)
        Me.dateWeek.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateWeek.Size = New System.Drawing.Size(100, 20)
        Me.dateWeek.TabIndex = 87
        '
        'bttnRemoveWeek
        '
        Me.bttnRemoveWeek.Location = New System.Drawing.Point(3, 2)
        Me.bttnRemoveWeek.Name = "bttnRemoveWeek"
        Me.bttnRemoveWeek.Size = New System.Drawing.Size(94, 23)
        Me.bttnRemoveWeek.TabIndex = 90
        Me.bttnRemoveWeek.Text = "Remove Week"
        '
        'PanelControl17
        '
        Me.PanelControl17.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl17.Controls.Add(Me.bttnAddWeek)
        Me.PanelControl17.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl17.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl17.Name = "PanelControl17"
        Me.PanelControl17.Size = New System.Drawing.Size(102, 28)
        Me.PanelControl17.TabIndex = 87
        '
        'bttnAddWeek
        '
        Me.bttnAddWeek.Location = New System.Drawing.Point(3, 2)
        Me.bttnAddWeek.Name = "bttnAddWeek"
        Me.bttnAddWeek.Size = New System.Drawing.Size(94, 23)
        Me.bttnAddWeek.TabIndex = 89
        Me.bttnAddWeek.Text = "Add Week"
        '
        'pnlSchedTemplate
        '
        Me.pnlSchedTemplate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSchedTemplate.Controls.Add(Me.PanelControl19)
        Me.pnlSchedTemplate.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSchedTemplate.Location = New System.Drawing.Point(240, 0)
        Me.pnlSchedTemplate.Name = "pnlSchedTemplate"
        Me.pnlSchedTemplate.Size = New System.Drawing.Size(961, 28)
    End Sub

End Class
