' Declares the fields of a supplier form: public references to a purchasing menu and to other
' forms, and the WithEvents controls that make up its layout, from address and contact boxes to a
' search area, a list view, image list, timers and tabs. None of these fields has an initializer,
' so each control field stays Nothing until something assigns it, and any Handles clause tied to a
' control takes effect only from that assignment. Option Explicit On means every variable used in
' the class must be declared first.
Option Explicit On 

Imports System.Data.OleDb
Imports System.Math

Partial Public Class frmSuppliers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are public fields rather than properties, so any code holding the form can read or
    ''' overwrite them at any time without the form being told.
    ''' </summary>
    Public mymum As myPurchasingMenu    'a copy of the calling menu
    ''' <summary>
    ''' mymum2 and myDad share the type frmBellerophon but are separate fields; setting one leaves
    ''' the other unchanged, so code reading either depends on whichever one its caller assigned.
    ''' </summary>
    Public mymum2 As frmBellerophon
    ''' <summary>
    ''' Typed as the base Form, so it can hold any form, but members that belong only to a derived
    ''' form type are reachable only after a cast.
    ''' </summary>
    Public MainForm As System.Windows.Forms.Form
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Because this is WithEvents, any Handles btnNew clause follows whatever button is assigned
    ''' here. Assigning Nothing detaches those handlers, and assigning another button moves them to
    ''' it.
    ''' </summary>
    Friend WithEvents btnNew As System.Windows.Forms.Button

    Friend WithEvents pBtns As System.Windows.Forms.Panel
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' With the default DropDown style a ComboBox accepts typed text that is not in its Items, so
    ''' Text can hold a value outside the list; the same applies to the currency, find-by and title
    ''' combo boxes.
    ''' </summary>
    Friend WithEvents cboxCountryCode As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A ColumnHeader appears only once it is added to a ListView's Columns collection; in Details
    ''' view each item's SubItems are placed under the headers by index, so the order of these three
    ''' decides which value shows under which heading.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' These two splitters are Private, while the other controls are Friend, so other classes in
    ''' the assembly cannot reach them.
    ''' </summary>
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Private WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' System.Windows.Forms timers raise Tick on the UI thread, so their handlers can touch
    ''' controls without Invoke, and no Tick is raised while that thread is busy with other work.
    ''' </summary>
    Friend WithEvents tForward As System.Windows.Forms.Timer
    ''' <summary>
    ''' A Forms timer starts disabled and raises Tick every Interval milliseconds, 100 by default,
    ''' only after Start is called or Enabled is set True; tForward and tBackWard are independent,
    ''' so both can run at once unless code stops one of them.
    ''' </summary>
    Friend WithEvents tBackWard As System.Windows.Forms.Timer
    Friend WithEvents lblSuppCount As System.Windows.Forms.Label
    Friend WithEvents btnFindPCode As System.Windows.Forms.Button
    ''' <summary>
    ''' A TextBox's Text property is a String, so numeric entries such as the minimum order value,
    ''' credit limit, turnover period and turnover figures need parsing, and empty text must be
    ''' handled before any conversion.
    ''' </summary>
    Friend WithEvents txtMinOrdVal As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' Checked gives only True or False; with ThreeState enabled, the Indeterminate state also
    ''' reads as Checked True, so CheckState is needed to tell the two apart.
    ''' </summary>
    Friend WithEvents chkPOCover As System.Windows.Forms.CheckBox
    Friend WithEvents txtCreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtTurnOverPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cboxCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each TabPage holds its own controls, and controls on a page that is not selected keep their
    ''' values and stay reachable through these fields whichever tab is showing.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents chkVatable As System.Windows.Forms.CheckBox
    Friend WithEvents chkBellToBell As System.Windows.Forms.CheckBox
    Friend WithEvents chkInternal As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' Components added to this container are disposed along with it when the form is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike Splitter1 and Splitter2, Splitter4 is Friend. A Splitter resizes the docked control
    ''' just before it in docking order, so its position in the parent's Controls collection decides
    ''' which panel it drags.
    ''' </summary>
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pCustomers As System.Windows.Forms.Panel
    Friend WithEvents lblTime2 As System.Windows.Forms.Label
    Friend WithEvents lblTime1 As System.Windows.Forms.Label
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents lblUpdateBy As System.Windows.Forms.Label
    Friend WithEvents lblAddedBy As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblSYSID As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pRight As System.Windows.Forms.Panel
    Friend WithEvents pCustView As System.Windows.Forms.Panel
    Friend WithEvents lblRecCount As System.Windows.Forms.Label
    Friend WithEvents pOpts As System.Windows.Forms.Panel
    ''' <summary>
    ''' Although its name starts like the combo boxes, cboxFuzzy is a CheckBox, so its state is read
    ''' through Checked and not through SelectedItem.
    ''' </summary>
    Friend WithEvents cboxFuzzy As System.Windows.Forms.CheckBox
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboxFindBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtSuppName As System.Windows.Forms.TextBox
    Friend WithEvents lblSUPPCODE As System.Windows.Forms.Label
    ''' <summary>
    ''' An ImageList refers to its images by index or key, so an item that points at index 2 shows a
    ''' different picture once another image is inserted ahead of it.
    ''' </summary>
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSuppCode As System.Windows.Forms.TextBox
    Friend WithEvents txtTelno As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd5 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtWeb As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFaxno As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedItems can be empty, for example after a click on blank space, so code that takes the
    ''' first selected item must check Count first.
    ''' </summary>
    Friend WithEvents lviewSuppNames As System.Windows.Forms.ListView
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtContact1S As System.Windows.Forms.TextBox
    Friend WithEvents txtContact1F As System.Windows.Forms.TextBox
    Friend WithEvents txtContact1Job As System.Windows.Forms.TextBox
    Friend WithEvents cboxTitle1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtContact2Job As System.Windows.Forms.TextBox
    Friend WithEvents cboxTitle2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtContact2S As System.Windows.Forms.TextBox
    Friend WithEvents txtContact2F As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtTurnOver As System.Windows.Forms.TextBox
    Friend WithEvents txtTurnOverYTD As System.Windows.Forms.TextBox

End Class
