Partial Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents gridviewVocational As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents scrollQual As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PanelControl27 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl26 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl25 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnNewEd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents comboLocationEd As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl63 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl62 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl61 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl58 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dateeditAttainedEd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtLevelEd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSubjectEd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents bttnNewVoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl67 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl68 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl69 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dateeditAttainedVoc As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtLevelVoc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSubjectVoc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents bttnNewPro As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl64 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl65 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl66 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dateeditAttainedPro As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtLevelPro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSubjectPro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents bttnRemoveVoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnRemovePro As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnRemoveEd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEditVoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEditPro As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEditEd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl72 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl71 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl70 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents split2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents split3 As DevExpress.XtraEditors.SplitContainerControl
End Class
