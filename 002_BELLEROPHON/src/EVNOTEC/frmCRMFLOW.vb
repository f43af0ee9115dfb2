' Declares an empty class frmCRMFLOW under the global EVNOTEC namespace.
Imports BELLEROPHON
Namespace Global.EVNOTEC
Public Class frmCRMFLOW

End Class
End Namespace
