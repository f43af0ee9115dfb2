' Declares part of a DevExpress form class: the fields for its designer-created controls and the
' form's own state values. The DesignerGenerated attribute marks the class as one the Windows
' Forms designer maintains. The control fields fall into sets of a label, a panel, a gauge
' container and a digital gauge. Ribbon bar edit items are declared beside repository items, which
' describe the editors those items show. The Imports let the class name DevExpress editor, bar,
' ribbon and gauge types without their namespaces.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.Utils
Imports DevExpress.XtraGauges.Win.Gauges.Digital
Imports DevExpress.XtraGauges.Win.Gauges.Circular
Imports DevExpress.XtraGauges.Win.Gauges.Linear
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Core.Primitive

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class declared with Handles on these fields receive the
    ''' controls' events. The label, panel, gauge container and digital gauge here are declared as
    ''' one set, as are the two sets ending with gaugeActioned and gaugeMonitored.
    ''' </summary>
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GaugeControl7 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents gaugeCancelled As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Friend WithEvents radioSummary As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl10 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GaugeControl9 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents gaugeActioned As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl9 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GaugeControl8 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents gaugeMonitored As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge
    Friend WithEvents RepositoryItemDateEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemCheckEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RepositoryItemTimeEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit
    Friend WithEvents RepositoryItemDateEdit8 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    ''' <summary>
    ''' Each month or year BarEditItem is declared next to a RepositoryItemComboBox whose name is
    ''' the item's name with repFor in front. In DevExpress, a BarEditItem shows the editor
    ''' described by the repository item held in its Edit property.
    ''' </summary>
    Friend WithEvents dtFromMonth As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repFordtFromMonth As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents dtToMonth As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repFordtToMonth As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents dtYearFrom As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repFordtYearFrom As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents dtYearTo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repFordtYearTo As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' These repository items describe spin editors, which step through numeric values.
    ''' </summary>
    Friend WithEvents repForDtFrom As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents repForDtTo As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' This ribbon item and RepForRibRadGroupDates follow the same naming pairing, with a
    ''' radio-group editor.
    ''' </summary>
    Friend WithEvents ribRadGroupDates As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepForRibRadGroupDates As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup

    ''' <summary>
    ''' Public fields, so any code holding this form can read or set these flags and references
    ''' directly; myDad and myMum are both typed as frmBellerophon.
    ''' </summary>
    Public blnJobs As Boolean
    Public blnSched As Boolean
    Public blnManage As Boolean
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    Public myDeptID As Long
    Private frmManagement As frmCustServManagement
    ''' <summary>
    ''' Until assigned, Boolean fields hold False, Long and Integer fields hold 0, and String and
    ''' object fields hold Nothing.
    ''' </summary>
    Private blnLoaded As Boolean
    Private mySQLString As String
    Private myDeptText As String
    Private iAloop As Integer
    Private blnMaintRec As Boolean
    Private myType As Long
    Private mySubType As Long
    Private iBloop As Integer

    ''' <summary>
    ''' Declared without bounds, so this array and rowHandles are Nothing until an array is
    ''' assigned; reading an element or Length before that throws NullReferenceException.
    ''' </summary>
    Private mySelection() As Integer

    'cell search variables



    Public rowHandles() As Integer

End Class
