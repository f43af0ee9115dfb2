Partial Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    Friend WithEvents xscThu As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbTueCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMonCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSunCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSatCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbFriCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbThuCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWedCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon1Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon6Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon5Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon4Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon3Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon2Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon1Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon6Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon5Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon4Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon3Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbMon2Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddSlotsToDay As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pMonExtra As DevExpress.XtraEditors.PanelControl
    Friend WithEvents tbTue6Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue5Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue4Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue3Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue2Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue1Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue6Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue5Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue4Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue3Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue2Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue1Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTue1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed6Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed5Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed4Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed3Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed2Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed1Cap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed6Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed5Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed4Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed3Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed2Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed1Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbWed1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbThu6Cap As DevExpress.XtraEditors.TextEdit
#End Region

End Class
