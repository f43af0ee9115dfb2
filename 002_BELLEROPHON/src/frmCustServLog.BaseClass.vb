Option Strict Off
Option Explicit On



Partial Public Class frmCustServLog
    Inherits System.Windows.Forms.Form

End Class
