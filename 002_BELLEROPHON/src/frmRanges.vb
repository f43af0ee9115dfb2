' Declares the fields of a Windows Forms window: three list views, text boxes, lookup and
' add/delete buttons, check boxes, a numeric spinner, a progress bar, an image box, and DevExpress
' grids, a radio group, check edits and date editors, plus references to other forms. Being a
' partial class, these fields join the rest of the class's parts into one type at compile time, so
' every member here is shared with them. Most controls are declared WithEvents, so event handlers
' can bind to them by field name.
Imports Microsoft.Win32
Imports DevExpress.XtraBars
Imports ADODB
Imports System.Drawing.Printing

Partial Public Class frmRanges
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Typed as frmBellerophon and declared without WithEvents, so it only holds a reference to
	''' that form and subscribes to none of its events.
	''' </summary>
	Public mymum As frmBellerophon
    ''' <summary>
    ''' Typed as the base Form, so any form can be assigned here, but members specific to
    ''' frmBellerophon need a cast.
    ''' </summary>
    Public MainForm As Windows.Forms.Form

    ''' <summary>
    ''' With WithEvents, a Handles clause follows whatever object this field holds: assigning a new
    ''' ListView moves the handlers to it, and setting Nothing detaches them.
    ''' </summary>
    Friend WithEvents lvRanges As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvRangeSuppliers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblRangeSuppliers As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtRangeName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPG As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btRefreshRanges As System.Windows.Forms.Button
    Friend WithEvents btLUPriceGroup As System.Windows.Forms.Button
    Friend WithEvents btUpdateRange As System.Windows.Forms.Button
    Friend WithEvents btDeleteRanges As System.Windows.Forms.Button
    Friend WithEvents btAddRange As System.Windows.Forms.Button
    Friend WithEvents lblPGID As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btAddSupplier As System.Windows.Forms.Button
    Friend WithEvents btDeleteSuppliers As System.Windows.Forms.Button
    Friend WithEvents lblSUPPID As System.Windows.Forms.Label
    Friend WithEvents btLUSuppliers As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSupplier As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtRangeSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cbAvail As System.Windows.Forms.CheckBox
    Friend WithEvents btAddRangetoProd As System.Windows.Forms.Button
    ''' <summary>
    ''' A NumericUpDown holds its Value as a Decimal that must stay between Minimum and Maximum;
    ''' setting a value outside that range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents NumPercent As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents cbLift As System.Windows.Forms.CheckBox
    Friend WithEvents cbDrop As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbBoughtIn As System.Windows.Forms.CheckBox
    Friend WithEvents cbMadeIn As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ProgressBar.Value must stay between Minimum and Maximum, or setting it throws
    ''' ArgumentOutOfRangeException, so any count fed to it has to be scaled or clamped to that
    ''' range.
    ''' </summary>
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAvailBy As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAddBy As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lNoImage As System.Windows.Forms.Label
    Friend WithEvents pbStaffImage As System.Windows.Forms.PictureBox
    Friend WithEvents btRemoveImage As System.Windows.Forms.Button
    Friend WithEvents btAddImage As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblRangeColours As System.Windows.Forms.Label
    Friend WithEvents lvRangeColours As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btLUColours As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtColour As System.Windows.Forms.TextBox
    Friend WithEvents btAddColour As System.Windows.Forms.Button
    Friend WithEvents btDeleteColours As System.Windows.Forms.Button
    Friend WithEvents btDefault As System.Windows.Forms.Button
    Friend WithEvents lblCOLOURID As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btLUCatType As System.Windows.Forms.Button
    Friend WithEvents txtCatType As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblCatTypeID As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' A separate frmBellerophon reference from mymum; assigning one field leaves the other
    ''' unchanged.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' The GridControl hosts the data, and the GridView on the next line is the view that shows its
    ''' rows and reports selection and focus.
    ''' </summary>
    Friend WithEvents GridRangeCat As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewRangeCat As DevExpress.XtraGrid.Views.Grid.GridView

    'radGrpRanges
    Friend WithEvents radGrpRanges As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chSetDates As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtExpDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtPubDate As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' A CheckEdit exposes its state through Checked, which is True or False in its default
    ''' two-state mode.
    ''' </summary>
    Friend WithEvents chOverWrite As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabPgCat0 As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' Grid and view pair placed on the tab page declared above, working like the GridRangeCat
    ''' pair.
    ''' </summary>
    Friend WithEvents gridCat0 As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewCat0 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Class-level Dim is Private and lacks WithEvents, so this can point at any GridView without
    ''' binding handlers to it.
    ''' </summary>
    Dim myGlobalGV As DevExpress.XtraGrid.Views.Grid.GridView

    Private components As System.ComponentModel.IContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A WinForms Splitter works only with docked controls and resizes the control docked just
    ''' before it in docking order.
    ''' </summary>
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel

End Class
