' A DevExpress XtraReport subclass that stores a frmReports2 form reference, which callers set and
' read through the myMain property.
Imports DevExpress.XtraReports.UI

Public Class mySubRepSource
    Inherits XtraReport
    ''' <summary>
    ''' Backing field for myMain; it stays Nothing until a caller assigns the property.
    ''' </summary>
    Private myMum As frmReports2
    Private sTest As String

    Public Property myMain() As frmReports2
        Get
            Return myMum
        End Get
        Set(ByVal Value As frmReports2)
            myMum = Value
        End Set
    End Property

    Private Sub mySubRep_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint

    End Sub
End Class
