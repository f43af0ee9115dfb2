Partial Class frmHRMaintHours
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents schedStoreStaffHours As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents pnlTimes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents schedStaffHours As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents timeLunchFinThursday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchFinMonday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchFinTuesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchFinSaturday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchFinSunday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchFinWednesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchFinFriday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkSunday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSaturday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFriday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkThursday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkWednesday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTuesday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents timeLunchStartThursday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartMonday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartTuesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartSaturday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartSunday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkMonday As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents timeLunchStartWednesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeLunchStartFriday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartFriday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinThursday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinMonday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartWednesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinTuesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartSunday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinSaturday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartSaturday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinSunday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartTuesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinWednesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartMonday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFinFriday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStartThursday As DevExpress.XtraEditors.TimeEdit

End Class
