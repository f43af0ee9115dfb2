Partial Class frmManuCutSched
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbFri5Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbThu6Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbThu5Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbWed5Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbFri4Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbTue6Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbThu4Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbTue5Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbWed4Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbFri3Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbMon6Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbthu3Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbTue4Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbWed3Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbFri2Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbMon5Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbThu2Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbTue3Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbWed2Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbFriCap As System.Windows.Forms.TextBox
    Friend WithEvents tbMon4Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbThuCap As System.Windows.Forms.TextBox
    Friend WithEvents tbTue2Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbWedCap As System.Windows.Forms.TextBox
    Friend WithEvents tbFri1Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbMon3Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbThu1Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbTueCap As System.Windows.Forms.TextBox
    Friend WithEvents tbWed1Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbMon2Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbTue1Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbMonCap As System.Windows.Forms.TextBox
    Friend WithEvents tbMon1Cap As System.Windows.Forms.TextBox
    Friend WithEvents tbFri6 As System.Windows.Forms.TextBox
    Friend WithEvents tbThu6 As System.Windows.Forms.TextBox
    Friend WithEvents tbWed6 As System.Windows.Forms.TextBox
    Friend WithEvents tbFri3 As System.Windows.Forms.TextBox
    Friend WithEvents tbThu3 As System.Windows.Forms.TextBox
    Friend WithEvents tbTue6 As System.Windows.Forms.TextBox
    Friend WithEvents tbWed3 As System.Windows.Forms.TextBox
    Friend WithEvents tbFri5 As System.Windows.Forms.TextBox
    Friend WithEvents tbThu5 As System.Windows.Forms.TextBox
    Friend WithEvents tbTue3 As System.Windows.Forms.TextBox
    Friend WithEvents tbWed5 As System.Windows.Forms.TextBox
    Friend WithEvents tbFri2 As System.Windows.Forms.TextBox

End Class
