Option Strict Off
Option Explicit On 


Partial Public Class frmPONew
	Inherits System.Windows.Forms.Form

End Class
