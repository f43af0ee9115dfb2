''' <summary>
''' Form exposing a frmBellerophon reference, two Shorts and a string ID; its constructor builds the
''' designer's controls.
''' </summary>
Public Class frmMessage

    Public myson As frmBellerophon
    Public myNum As Short
    Public myIndex As Short
    Public myMessID As String

#Region " Codice generato da Progettazione Windows Form "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

End Class
