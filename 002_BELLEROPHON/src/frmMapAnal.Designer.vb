Partial Class frmMapAnal

End Class
