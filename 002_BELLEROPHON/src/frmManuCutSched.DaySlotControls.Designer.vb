Partial Class frmManuCutSched
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbMon6 As System.Windows.Forms.TextBox
    Friend WithEvents tbThu2 As System.Windows.Forms.TextBox
    Friend WithEvents tbTue5 As System.Windows.Forms.TextBox
    Friend WithEvents tbWed2 As System.Windows.Forms.TextBox
    Friend WithEvents tbFri4 As System.Windows.Forms.TextBox
    Friend WithEvents tbMon3 As System.Windows.Forms.TextBox
    Friend WithEvents tbThu4 As System.Windows.Forms.TextBox
    Friend WithEvents tbTue2 As System.Windows.Forms.TextBox
    Friend WithEvents tbWed4 As System.Windows.Forms.TextBox
    Friend WithEvents tbFri1 As System.Windows.Forms.TextBox
    Friend WithEvents tbMon5 As System.Windows.Forms.TextBox
    Friend WithEvents tbThu1 As System.Windows.Forms.TextBox
    Friend WithEvents tbTue4 As System.Windows.Forms.TextBox
    Friend WithEvents tbWed1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbMon2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbTue1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbMon4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbMon1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rbS3 As System.Windows.Forms.RadioButton
    Friend WithEvents tbWed6Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbSelect As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbFri6Perc As System.Windows.Forms.TextBox
    Friend WithEvents tbFri5Perc As System.Windows.Forms.TextBox
    Friend WithEvents tbThu6Perc As System.Windows.Forms.TextBox
End Class
