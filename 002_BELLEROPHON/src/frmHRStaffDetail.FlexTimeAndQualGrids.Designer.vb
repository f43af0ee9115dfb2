Partial Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents timeFlexStartSaturday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFlexStartSunday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFlexStartWednesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFlexStartFriday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents LabelControl56 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents timeFlexFinThursday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFlexFinMonday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFlexFinTuesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFlexFinSaturday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFlexFinSunday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFlexFinWednesday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFlexFinFriday As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents LabelControl57 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkFlex As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblReqHours As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlSchedStaffWeeks As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pnlTimes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtOverHours As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl59 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl60 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDOB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pnlSchedTemplate As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnSchedSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnSchedCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlPattern As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlApplyCancel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl12 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl17 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl18 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl9 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl11 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl19 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents tabpageQual As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl22 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlEd As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl23 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlPro As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl24 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlVoc As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gridEducation As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewEducation As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gridProfessional As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewProfessional As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gridVocational As DevExpress.XtraGrid.GridControl

End Class
