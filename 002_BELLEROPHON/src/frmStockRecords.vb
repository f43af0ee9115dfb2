' Holds the state and control fields of the frmStockRecords Windows Forms form: two public
' references to frmBellerophon forms, private edit-tracking values, two Long identifiers, and a
' large set of WinForms and DevExpress controls. Every control field is declared Friend
' WithEvents, so any handler written with a Handles clause follows whatever instance the field
' holds. Each of the seven DevExpress GridControl fields is paired with a GridView field of
' matching suffix, such as gcRanges with gvRanges and gcColourFile with gvColourFile. The imports
' of System.Math and the Graphics class bring their shared members into scope, so calls such as
' Round, Abs or FromImage can be written unqualified.
Imports System.Drawing.Imaging
Imports System.Drawing.Graphics
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Imports System.Math


Partial Public Class frmStockRecords
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Public field of the main form type, Nothing until something assigns it; any member access
  ''' through it before that raises a NullReferenceException.
  ''' </summary>
  Public myDad As frmBellerophon
  ''' <summary>
  ''' Second public reference of the same frmBellerophon type, declared separately from myDad, so
  ''' the two can point at the same form or at different ones; it also starts as Nothing.
  ''' </summary>
  Public myMum As frmBellerophon
  ''' <summary>
  ''' Private Boolean that starts False, because Visual Basic gives Boolean fields that default; it
  ''' stays False until the form's own code sets it.
  ''' </summary>
  Private bEdited As Boolean
  ''' <summary>
  ''' Declared As Object, so it can hold any kind of control or value. Through this field only
  ''' Object's members are visible at compile time, so any control-specific use needs a cast or late
  ''' binding.
  ''' </summary>
  Private myEditBox As Object
  ''' <summary>
  ''' String field that starts as Nothing rather than as a string instance, so calling an instance
  ''' member such as Length or Trim on it before assignment throws.
  ''' </summary>
  Private myOldEditVal As String
  ''' <summary>
  ''' Second edit-related Boolean, independent of bEdited; both default to False and neither is tied
  ''' to the other by the declarations.
  ''' </summary>
  Private bEditValChanged As Boolean
  ''' <summary>
  ''' System.Drawing.Color is a structure, so this field never holds Nothing; until assigned it is
  ''' Color.Empty, whose IsEmpty property returns True.
  ''' </summary>
  Private cSwapForeColour As System.Drawing.Color
  ''' <summary>
  ''' Public 64-bit Long that starts at 0. As a plain field rather than a property, other classes
  ''' can read or overwrite it directly, and no event or validation runs when they do.
  ''' </summary>
  Public iStockSYSCODE As Long
  ''' <summary>
  ''' Private Long of the same type as iStockSYSCODE, so a value copied between the two keeps its
  ''' full 64-bit range; it also starts at 0.
  ''' </summary>
  Private iBackStockSYSCODE As Long
  ''' <summary>
  ''' Plain Label reference without WithEvents, so no Handles clause can bind to events of the label
  ''' it points at; it starts as Nothing.
  ''' </summary>
  Private lUpdateLabel As Label
  ''' <summary>
  ''' Private String kept apart from the route-choice controls; like the other String fields it is
  ''' Nothing until assigned.
  ''' </summary>
  Private mysRCID As String

    ''' <summary>
    ''' Because this is WithEvents, assigning a different ListView to the field detaches
    ''' Handles-based handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents lvRoutes As System.Windows.Forms.ListView
    Friend WithEvents rID As System.Windows.Forms.ColumnHeader
    Friend WithEvents rCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents rDateTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvRouteChoices As System.Windows.Forms.ListView
    Friend WithEvents rcCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents rcCost As System.Windows.Forms.ColumnHeader
    Friend WithEvents rcID As System.Windows.Forms.ColumnHeader
    Friend WithEvents rCost As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Button fields raise Click, which a Handles clause in this class can bind through the
    ''' WithEvents declaration.
    ''' </summary>
    Friend WithEvents btnAddChkChoices As System.Windows.Forms.Button
    Friend WithEvents btnRemoveChkRoute As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chkboxTagged As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxMadeIn As System.Windows.Forms.CheckBox
    Friend WithEvents tbUserInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown exposes its Value as Decimal, kept within its Minimum and Maximum, so
    ''' reading it into an Integer or Long needs a conversion.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cPub As System.Windows.Forms.CheckBox
    Friend WithEvents btAddImage As System.Windows.Forms.Button
    Friend WithEvents lNoImage As System.Windows.Forms.Label
    Friend WithEvents btRemoveImage As System.Windows.Forms.Button
    Friend WithEvents lvSupplierPrices As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lSuppDesc As System.Windows.Forms.Label
    Friend WithEvents lSuppCode As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lCommCost As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btAddNewCode As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btClearPrices As System.Windows.Forms.Button
    Friend WithEvents tbNewSuppCode As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents tbNewSuppDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblSuppPriceID As System.Windows.Forms.Label
    ''' <summary>
    ''' A ContextMenuStrip; the two ToolStripMenuItem fields declared after it are separate
    ''' WithEvents fields whose Click events can be handled on their own.
    ''' </summary>
    Friend WithEvents cmAll As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeSelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btGetSuppliers As System.Windows.Forms.Button
    Friend WithEvents btClearSupp As System.Windows.Forms.Button
    Friend WithEvents LeadTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents lLeadTime As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents btRemoveRange As System.Windows.Forms.Button
    Friend WithEvents lCodeInRange As System.Windows.Forms.Label
    Friend WithEvents lvRangeLevels As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    ''' <summary>
    ''' The DevExpress DateEdit offers its value both as EditValue, typed Object and possibly
    ''' Nothing when empty, and as the typed DateTime property.
    ''' </summary>
    Friend WithEvents dePubDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents btnMarkSwapItem As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSetSwapItem As System.Windows.Forms.Button
    Friend WithEvents btnSwapItemSearch As System.Windows.Forms.Button
    Friend WithEvents tbSwapItemSearch As System.Windows.Forms.TextBox
    Friend WithEvents tcDetails As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents btnStartBulkCopy As System.Windows.Forms.Button
    Friend WithEvents btnChooseFile As System.Windows.Forms.Button
    Friend WithEvents gcBulkCopy As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' GridView fields are declared separately from their GridControl fields, so row and column
    ''' work goes through the view while data binding is set on the control.
    ''' </summary>
    Friend WithEvents gvBulkCopy As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnCopyResults As System.Windows.Forms.Button
    Friend WithEvents tcRanges As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents gcRanges As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvRanges As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRemoveRanges As System.Windows.Forms.Button
    ''' <summary>
    ''' A DevExpress RadioGroup reports the chosen item by SelectedIndex, which is -1 when nothing
    ''' is selected, and by EditValue, which holds that item's Value.
    ''' </summary>
    Friend WithEvents rgRangeCopyOpt As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnCopyRanges As System.Windows.Forms.Button
    Friend WithEvents pRangeMatTypes As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' CheckedListBoxControl keeps a check state per item, so a filter built from it reads the
    ''' checked items rather than the selected one.
    ''' </summary>
    Friend WithEvents clboxMatTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents pRangeProdTypes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents clboxProdTypes As DevExpress.XtraEditors.CheckedListBoxControl
    ''' <summary>
    ''' ProgressBarControl shows its Position within the Minimum and Maximum set in its Properties
    ''' object; progress values are expected to fall inside that range.
    ''' </summary>
    Friend WithEvents pbcRanges As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents btnRangeCopyTest As System.Windows.Forms.Button
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' A second RadioGroup of the same kind as rgRangeCopyOpt; each keeps its own SelectedIndex and
    ''' EditValue.
    ''' </summary>
    Friend WithEvents rgRangeCopyOpt1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents tcRangesOpts As System.Windows.Forms.TabControl
    Friend WithEvents tpRangeByFilter As System.Windows.Forms.TabPage
    Friend WithEvents tpRangeByFile As System.Windows.Forms.TabPage
    Friend WithEvents gcRangeFile As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvRangeFile As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnOpenFile As System.Windows.Forms.Button
    Friend WithEvents clboxSubTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents btnCopyRes As System.Windows.Forms.Button
    Friend WithEvents chkboxRepMat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxRepProd As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblRepMat As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRepProd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSetSwapItemAll As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents xtcBOM As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpBOM1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents xtpBOM2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnStartBomRep As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents pbcBomRep As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents btnChooseProdFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcBOMProdFile As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvBOMProdFile As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnChooseBOMFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcBOMBomFile As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvBOMBomFile As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnCopyBomProds As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyBomItems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents xtcColours As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpCol1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents xtpCol2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gcColours As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvColours As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pbcColours As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents btnRemoveColours As System.Windows.Forms.Button
    Friend WithEvents xtcCols As System.Windows.Forms.TabControl
    Friend WithEvents xtpColFilter1 As System.Windows.Forms.TabPage
    Friend WithEvents clboxColSubTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents btnColCopyTest As System.Windows.Forms.Button
    Friend WithEvents rgColCopyOpt As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgColCopyOpt1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents pColMatTypes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents clboxColMatTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pColProdTypes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents clboxColProdTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents xtpColFilter2 As System.Windows.Forms.TabPage
    Friend WithEvents btnCopyColResults As System.Windows.Forms.Button
    Friend WithEvents gcColourFile As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvColourFile As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnOpenColFile As System.Windows.Forms.Button
    Friend WithEvents btnCopyColours As System.Windows.Forms.Button
    ''' <summary>
    ''' These are classic System.Windows.Forms.MenuItem objects, a different menu type from the
    ''' ToolStripMenuItem fields declared earlier.
    ''' </summary>
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ComboBox has SelectedIndex -1 and SelectedItem Nothing when no entry is chosen, so code
    ''' reading it must handle that case.
    ''' </summary>
    Friend WithEvents cboxRangeType As System.Windows.Forms.ComboBox
    Friend WithEvents cboxRangeType1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Private Integer declared among the control fields; unlike the Long identifiers it is 32-bit,
    ''' and it starts at 0.
    ''' </summary>
    Private iTimeOut As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lZDim As System.Windows.Forms.Label
    Friend WithEvents lYDim As System.Windows.Forms.Label
    Friend WithEvents lXdim As System.Windows.Forms.Label
    Friend WithEvents xl14 As System.Windows.Forms.Label
    Friend WithEvents xl13 As System.Windows.Forms.Label
    Friend WithEvents xl12 As System.Windows.Forms.Label
    ''' <summary>
    ''' ImageList images are addressed by zero-based index or by key, so an index stored on a
    ''' control must stay below Images.Count.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents tcStock As System.Windows.Forms.TabControl
    Friend WithEvents tpStockRec As System.Windows.Forms.TabPage
    Friend WithEvents lAvail As System.Windows.Forms.Label
    Friend WithEvents xl15 As System.Windows.Forms.Label
    Friend WithEvents lCurrent As System.Windows.Forms.Label
    Friend WithEvents lAllocated As System.Windows.Forms.Label
    Friend WithEvents lMinLevel As System.Windows.Forms.Label
    Friend WithEvents xl9 As System.Windows.Forms.Label
    Friend WithEvents lMaxLevel As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents lgz2 As System.Windows.Forms.Label
    Friend WithEvents lgy2 As System.Windows.Forms.Label
    Friend WithEvents lgx2 As System.Windows.Forms.Label
    Friend WithEvents lgz1 As System.Windows.Forms.Label
    Friend WithEvents lgy1 As System.Windows.Forms.Label
    Friend WithEvents lgx1 As System.Windows.Forms.Label
    Friend WithEvents pn2 As System.Windows.Forms.Panel
    Friend WithEvents pn1 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PictureBox displays whatever Image is assigned to it; replacing that Image does not
    ''' dispose the previous one.
    ''' </summary>
    Friend WithEvents pbDrawing As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents pn3 As System.Windows.Forms.Panel
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lgz3 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents lgy3 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lgx3 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents pn4 As System.Windows.Forms.Panel
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents lgz4 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents lgy4 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents lgx4 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents lCODECOLOUR As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    ''' <summary>
    ''' Second ImageList, independent of ImageList1; an image index given to a control refers only
    ''' to the list that control is attached to.
    ''' </summary>
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Label67 As System.Windows.Forms.Label
    ''' <summary>
    ''' bPrevS and bNextS are two separate Button fields, each with its own Click event to handle.
    ''' </summary>
    Friend WithEvents bPrevS As System.Windows.Forms.Button
    Friend WithEvents bNextS As System.Windows.Forms.Button
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents lLpInR As System.Windows.Forms.Label
    Friend WithEvents lRetCost As System.Windows.Forms.Label
    Friend WithEvents lRack As System.Windows.Forms.Label
    Friend WithEvents lRow As System.Windows.Forms.Label
    Friend WithEvents Rack As System.Windows.Forms.Label
    ''' <summary>
    ''' A ListBox reports SelectedIndex -1 and SelectedItem Nothing when nothing is selected, so
    ''' reading a result from it needs that check first.
    ''' </summary>
    Friend WithEvents lbSearchResults As System.Windows.Forms.ListBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblResults As System.Windows.Forms.Label
End Class
