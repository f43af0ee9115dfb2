Partial Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents groupcombo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cutCapPlanDropDown As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtgroupcap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gcColRank As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvColRank As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRankCols As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tbWeekCap As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbWeeksToPull As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbAvParts As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbDailyCap As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents xscMain As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents hiddengroupdefault As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents hiddengroupidlist As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents hiddenCheckList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents hiddenCutCapPlanList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents clbDays As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pHiddenControls As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pThu As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pWed As DevExpress.XtraEditors.PanelControl
    Friend WithEvents xscWed As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pTue As DevExpress.XtraEditors.PanelControl
    Friend WithEvents xscTue As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pMon As DevExpress.XtraEditors.PanelControl
    Friend WithEvents xscMon As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pSun As DevExpress.XtraEditors.PanelControl
    Friend WithEvents xscSun As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pSat As DevExpress.XtraEditors.PanelControl
    Friend WithEvents xscSat As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents pFri As DevExpress.XtraEditors.PanelControl
    Friend WithEvents xscFri As DevExpress.XtraEditors.XtraScrollableControl
End Class
