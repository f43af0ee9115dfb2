' Holds the state of the stock record form: one instance of each stock sub-form, the current and
' previous record identifiers, loading and new-item flags, and the collections and search strings
' kept between calls. The constructor builds the designer controls, and Dispose releases them
' before disposing the base form.
Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run before the constructor body, so every sub-form exists before
    ''' InitializeComponent is called.
    ''' </summary>
    Public frmRanges As New frmStockRanges
    Public frmColours As New frmStockColours
    Public frmRouting As New frmStockRouting
    Public frmDetails As New frmStockDetails
    Public frmBOM As New frmStockBOM
    Public frmLevels As New frmStockLevels
    Public frmCosting As New frmStockCosting
    Public frmOrders As New frmStockOrdHist
    Public frmDocuments As New frmDocumentStore
    Public frmStructure As New frmStockStructure
    Public frmTrans As New frmStockTrans
    Public frmVals As New frmStockVals
    Public newItem As String = ""
    Public prevID As Integer = 0
    Private prevCode As Integer = 0
    Public recordID As Integer = 0
    Public pnlWidth As Integer = 0
    Public transDS As New DataSet
    Public valsDT As New DataTable
    Public bLoading As Boolean = False
    Public bNewItem As Boolean = False
    Private bCodeChanged As Boolean = False
    Private bCatsLoaded As Boolean = False
    Dim myRangesCollection As New Collection
    Dim BOMsToSearch As New Collection
    Dim stockValID As Integer = 0
    ''' <summary>
    ''' Starts as a one-element array, because VB gives the upper bound rather than the length.
    ''' </summary>
    Dim arRecords As String() = New String(0) {}
    Dim currStockIndex As Integer = 0
    Dim chChecked As String = ""
#Region " User Definied Variable Declarations "
    Dim bomSearch As String = ""
    Dim bomRepComp As String = ""
    Dim bomRepCompWith As String = ""
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally lets the base form dispose even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
End Class
