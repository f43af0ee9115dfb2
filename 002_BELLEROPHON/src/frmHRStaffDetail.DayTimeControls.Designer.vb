Partial Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents timeStartMonday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartTuesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartSaturday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartSunday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartWednesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartThursday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartMonday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartTuesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartSaturday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartSunday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartWednesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartFriday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinThursday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinMonday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinTuesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinSaturday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinSunday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinWednesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinFriday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents LabelControl48 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtJobTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkThursday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkWednesday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTuesday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkMonday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFriday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSaturday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSunday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents bttnViewAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents comboDivision As DevExpress.XtraEditors.ComboBoxEdit
End Class
