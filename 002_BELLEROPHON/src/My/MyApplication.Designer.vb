Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend Class MyApplication
        
        Public Sub New()
            Global.System.Windows.Forms.Application.EnableVisualStyles()
        End Sub
    End Class
End Namespace
