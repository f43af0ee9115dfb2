Imports ADODB

Public Class frmStockCostingInfo
    Public myDad As frmBellerophon
    Public frmStock As frmStockRecordsNew
    ''' <summary>
    ''' Defaults to 0 and is not assigned within this class.
    ''' </summary>
    Public currStockID As Integer = 0
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Label texts are left unchanged here, so the designer placeholder text stays visible.
    ''' </summary>
    Public Sub updatePage(ByVal recID As Integer)
        Dim sql As String = ""
        Dim rsTmp As New Recordset

        Dim EPPsellingPrice As Double = 0.0#
        Dim CostExVat As Double = 0.0#
        Dim eStGP As Double = 0.0#
        Dim eStNP As Double = 0.0#
        Dim Licensee As Integer = 0
        Dim Label As Integer = 0
        Dim ArtJob As Integer = 0
        Dim RoyaltyRate As Integer = 0
        Dim EPPEst As Integer = 0

    End Sub

End Class
