Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend Class MyApplication
        
        Public Sub New()
            Global.System.Windows.Forms.Application.EnableVisualStyles()
        End Sub

        ' The login form starts the program; it creates the main window and hides itself, and the
        ' main window closes it on exit.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BELLEROPHON.frmBellerophonLog
        End Sub
    End Class
End Namespace
