' Declares the controls and state fields of frmReports2, a Windows Forms window that hosts an
' XtraReports design surface with its bar manager, design bars, menus and dock panels, beside
' DevExpress grids, list boxes, combo boxes, lookup, radio and text editors, panels, buttons and a
' progress bar item. Every control field is declared WithEvents, so any Sub in the class whose
' Handles clause names one is bound to its events, and assigning a new object to that field moves
' the binding to the new object. The remaining fields keep state between event calls: strings,
' counters, flags, DataTables, a report object and formula objects, each at its type's default
' until assigned.
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraPrinting
Imports System.Drawing.Graphics
Imports System.Drawing.Printing
Imports System.Threading
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' One Sub can serve all of these buttons by listing each field in its Handles clause and
    ''' reading the sender argument to tell which button raised the event.
    ''' </summary>
    Friend WithEvents bttnCalc8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCalc5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCancelFormula As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnSaveFormula As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Row handles, focused-row events and cell values belong to a GridView, not to the
    ''' GridControl, so row-level work on this grid goes through its view.
    ''' </summary>
    Friend WithEvents gridFormulae As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' FocusedRowHandle is negative for group rows and the new-item row, and equals
    ''' GridControl.InvalidRowHandle when the view has no rows. Check the handle before calling
    ''' GetDataRow or GetRowCellValue with it.
    ''' </summary>
    Friend WithEvents gridviewFormulae As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' EditValue is the Value of the chosen item, and SelectedIndex is -1 when no item is chosen.
    ''' </summary>
    Friend WithEvents radiogroupFormula As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents bttnRemoveFormula As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Text always returns a String, while EditValue is an Object that can be Nothing when the
    ''' editor is empty.
    ''' </summary>
    Friend WithEvents txtNewFormula As DevExpress.XtraEditors.TextEdit
    Friend WithEvents bttnNewFormula As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlNewTotal As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnTotalCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblValue As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Unless its TextEditStyle forbids typing, the user can enter text that matches no item, which
    ''' leaves SelectedIndex at -1 while Text still holds the typed value.
    ''' </summary>
    Friend WithEvents comboboxTotalType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents bttnAddTotal As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' EditValue holds the ValueMember value of the chosen row, not the shown text, and
    ''' GetSelectedDataRow returns Nothing while no row is chosen.
    ''' </summary>
    Friend WithEvents lookupTotal As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents pnlTotalAdd As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnNewTotal As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnRemoveTotal As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gridTotals As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' A value typed into an open cell editor reaches the row only after the editor is closed or
    ''' posted, so code reading cell values during editing can see the old value.
    ''' </summary>
    Friend WithEvents gridviewTotals As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pnlFormulaEdit As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' This is a text editor with embedded buttons, not a SimpleButton; its ButtonClick event
    ''' passes the clicked EditorButton in e.Button, so one handler can tell several buttons of the
    ''' same editor apart.
    ''' </summary>
    Friend WithEvents bttnAddOp As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents bttnRemoveOp As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing when the list is empty or nothing is
    ''' selected.
    ''' </summary>
    Friend WithEvents listOp As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboOperation As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents bttnSaveSelection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlSelectionView As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnAddSelection As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Removing items while walking Items by index shifts every later item down by one, so a loop
    ''' that removes must run from the last index down to 0.
    ''' </summary>
    Friend WithEvents listValues As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' MainView is typed as BaseView, so row members such as FocusedRowHandle need a cast to
    ''' GridView first.
    ''' </summary>
    Friend WithEvents gridSelection As DevExpress.XtraGrid.GridControl
    Friend WithEvents bttnEditSelection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnRemoveSelection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DesignControlContainer1 As DevExpress.XtraReports.UserDesigner.DesignControlContainer
    ''' <summary>
    ''' This dock panel shows the report's component tree; its content sits in
    ''' ReportExplorerDockPanel1_Container, not directly in the panel.
    ''' </summary>
    Friend WithEvents ReportExplorerDockPanel1 As DevExpress.XtraReports.UserDesigner.ReportExplorerDockPanel
    Friend WithEvents ReportExplorerDockPanel1_Container As DevExpress.XtraReports.UserDesigner.DesignControlContainer
    Friend WithEvents ToolBoxDockPanel1_Container As DevExpress.XtraReports.UserDesigner.DesignControlContainer
    ''' <summary>
    ''' CommandBarItems send their report commands to the XRDesignPanel this manager is linked to,
    ''' so they act only on that panel.
    ''' </summary>
    Friend WithEvents XrDesignBarManager1 As DevExpress.XtraReports.UserDesigner.XRDesignBarManager
    Friend WithEvents DesignBar1 As DevExpress.XtraReports.UserDesigner.DesignBar
    ''' <summary>
    ''' A BarSubItem shows only the items linked to it, so declaring a CommandBarItem field does not
    ''' by itself place that item in any menu.
    ''' </summary>
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CommandBarItem31 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem32 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem33 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem40 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem41 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CommandBarItem37 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem38 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem34 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem35 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem36 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem42 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem43 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' Expands at run time into one menu entry per designer tab of the linked design panel.
    ''' </summary>
    Friend WithEvents BarReportTabButtonsListItem1 As DevExpress.XtraReports.UserDesigner.BarReportTabButtonsListItem
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' Expands into a checked entry for each toolbar of the bar manager, letting the user show or
    ''' hide toolbars.
    ''' </summary>
    Friend WithEvents XrBarToolbarsListItem1 As DevExpress.XtraReports.UserDesigner.XRBarToolbarsListItem
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' Expands into a checked entry for each dock panel, letting the user show or hide panels.
    ''' </summary>
    Friend WithEvents BarDockPanelsListItem1 As DevExpress.XtraReports.UserDesigner.BarDockPanelsListItem
    Friend WithEvents BarSubItem6 As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' Each color item sends a color command for the selected report controls to the linked design
    ''' panel.
    ''' </summary>
    Friend WithEvents CommandColorBarItem1 As DevExpress.XtraReports.UserDesigner.CommandColorBarItem
    Friend WithEvents CommandColorBarItem2 As DevExpress.XtraReports.UserDesigner.CommandColorBarItem
    Friend WithEvents BarSubItem7 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CommandBarItem1 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem2 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem3 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarSubItem8 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CommandBarItem4 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem5 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem6 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem7 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarSubItem9 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CommandBarItem9 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem10 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem11 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem12 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem13 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem14 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem8 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarSubItem10 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CommandBarItem15 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem16 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem17 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem18 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarSubItem11 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CommandBarItem19 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem20 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem21 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem22 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarSubItem12 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CommandBarItem23 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem24 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem25 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem26 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarSubItem13 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CommandBarItem27 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem28 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents BarSubItem14 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents CommandBarItem29 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents CommandBarItem30 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    Friend WithEvents DesignBar2 As DevExpress.XtraReports.UserDesigner.DesignBar
    Friend WithEvents DesignBar3 As DevExpress.XtraReports.UserDesigner.DesignBar
    ''' <summary>
    ''' A BarEditItem shows an editor described by a repository item; the current value lives in the
    ''' BarEditItem's EditValue, not in the repository item, which may be shared by several bar
    ''' items.
    ''' </summary>
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RecentlyUsedItemsComboBox1 As DevExpress.XtraReports.UserDesigner.RecentlyUsedItemsComboBox
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents DesignRepositoryItemComboBox1 As DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox
    Friend WithEvents DesignBar4 As DevExpress.XtraReports.UserDesigner.DesignBar
    Friend WithEvents DesignBar6 As DevExpress.XtraReports.UserDesigner.DesignBar
    Friend WithEvents CommandBarItem44 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' Holds the designer's zoom factor, which the linked design panel reads and updates.
    ''' </summary>
    Friend WithEvents XrZoomBarEditItem1 As DevExpress.XtraReports.UserDesigner.XRZoomBarEditItem
    Friend WithEvents DesignRepositoryItemComboBox2 As DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox
    Friend WithEvents CommandBarItem45 As DevExpress.XtraReports.UserDesigner.CommandBarItem
    ''' <summary>
    ''' Bars are docked into these controls along the form edges, so they must stay in the form's
    ''' Controls collection for docked bars to appear.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents bttnRemoveStatic As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEditAddStatic As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents comboCalcStatic As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PanelControl27 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnEditRenameStatic As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl28 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnEditRenameFormula As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    ''' <summary>
    ''' Windows Forms controls may only be touched by the thread that created them, so a worker
    ''' thread that reports progress must marshal its updates with Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents barBttnThread As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' The bar shown is set through EditValue and is kept within the Minimum and Maximum of its
    ''' RepositoryItemProgressBar.
    ''' </summary>
    Friend WithEvents barProgressPreview As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemProgressBar2 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar

    ''' <summary>
    ''' At class level Dim declares a Private field, so these fields are visible only inside
    ''' frmReports2. The Public fields below can be read and replaced by any code holding a
    ''' reference to the form.
    ''' </summary>
    Dim myField As Field
    ''' <summary>
    ''' String fields start as Nothing; concatenating Nothing with &amp; yields the other operand,
    ''' but calling a method such as Trim on it raises NullReferenceException.
    ''' </summary>
    Dim mySQLString As String
    Dim myExecString As String
    ''' <summary>
    ''' Stays Nothing until some code assigns a frmBellerophon form, so every use depends on that
    ''' assignment having been made first.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Dim iFormulaID As Integer

    ''' <summary>
    ''' Being a field, its value survives between calls, so any method using it as a loop counter
    ''' shares it with every other method that does the same, including ones called from inside such
    ''' a loop.
    ''' </summary>
    Dim iAloop As Integer
    ''' <summary>
    ''' Both objects stay Nothing until created with New or assigned.
    ''' </summary>
    Dim newFormula As Formula
    Dim newStatement As IfStatement
    ''' <summary>
    ''' Both tables stay Nothing until assigned; myReportParamTable, being Public, can also be
    ''' replaced from outside the form.
    ''' </summary>
    Dim myFieldParamTable As DataTable
    Public myReportParamTable As DataTable
    ''' <summary>
    ''' Starts False until set.
    ''' </summary>
    Dim blnTabChanging As Boolean
    ''' <summary>
    ''' Public, so code outside the form can replace the report this field refers to.
    ''' </summary>
    Public myReport As XtraReport

    Dim sWhere2 As String

    ''' <summary>
    ''' Starts False until set.
    ''' </summary>
    Dim blnUpdatingPreview As Boolean
    ''' <summary>
    ''' Public and Nothing until assigned, so callers outside the form can set or read it directly.
    ''' </summary>
    Public valDocFormula As DocFormula
    ''' <summary>
    ''' ArrayList stores items as Object, so Integer IDs added to it are boxed and must be converted
    ''' back when read; it is Nothing until created with New.
    ''' </summary>
    Private arrConstraintIDs As ArrayList
    ''' <summary>
    ''' Starts as Nothing rather than an empty string; String.IsNullOrEmpty treats both the same.
    ''' </summary>
    Public sSavePath As String
    ''' <summary>
    ''' Both DocFormula fields are Private and stay Nothing until assigned.
    ''' </summary>
    Dim myTempResetFormula As DocFormula
    Dim myTempEvalFormula As DocFormula
End Class
