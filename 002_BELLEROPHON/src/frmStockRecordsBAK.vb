' Holds the state and the control references for a stock-record form that inherits the Windows
' Forms Form. The state covers edit tracking, remembered original values, record codes for
' browsing, highlight colours and a timeout pair. The controls include labels, text boxes, list
' views with their column headers, buttons, tab pages, picture boxes, radio buttons, progress
' bars, a timer and context menus. Controls are Friend WithEvents fields, so other code in the
' assembly can reach them, and Handles clauses on these names follow whatever instance is
' assigned. Class-level Dim fields are private to the class and start at their type defaults:
' False, 0, Nothing or Color.Empty.
Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' myDad and myMum are both public and typed as frmBellerophon, so another form can store a
    ''' reference here. They hold Nothing until something assigns them, so any use must come after
    ''' that assignment or be guarded with IsNot Nothing.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    ''' <summary>
    ''' myPage is a DevExpress XtraTab page, not a Windows Forms TabPage, so it cannot go into
    ''' tcStock's TabPages collection. It is Nothing until assigned.
    ''' </summary>
    Public myPage As DevExpress.XtraTab.XtraTabPage

    ''' <summary>
    ''' bEdited starts as False, so a new instance counts as unedited until code sets the flag.
    ''' </summary>
    Dim bEdited As Boolean                      'set if record has been edited
    ''' <summary>
    ''' myEditBox is typed Object so it can refer to any kind of edit control. Reading Text or other
    ''' members from it needs a cast or late binding, and fails at run time while it is still
    ''' Nothing.
    ''' </summary>
    Dim myEditBox As Object                     'current editbox
    ''' <summary>
    ''' myOldEditVal is a String that starts as Nothing, so calling Trim or Length on it before it
    ''' is assigned throws NullReferenceException.
    ''' </summary>
    Dim myOldEditVal As String                  'original text box value
    Dim bEditValChanged As Boolean              'edited text box value is different to original
    ''' <summary>
    ''' cSwapForeColour starts as Color.Empty. Assigning Color.Empty to a control's ForeColor makes
    ''' the control take its parent's colour again, so swapping back before any record was ever
    ''' selected restores the inherited colour.
    ''' </summary>
    Dim cSwapForeColour As System.Drawing.Color 'remember last record forecolour to swap back when new one selected
    'index controls are for browsing records at current level
    'sub records may have resulted in a search at a lower level being set off so these variables
    'are provided for this purpose
    Dim iStockSYSCODE As Long
    ''' <summary>
    ''' iStockSYSCODE and iBackStockSYSCODE are 64-bit Long values that start at 0. Copying either
    ''' one into an Integer raises an overflow once a code passes 2,147,483,647.
    ''' </summary>
    Dim iBackStockSYSCODE As Long

    ''' <summary>
    ''' lUpdateLabel holds Nothing until a label is stored in it, so calling Focus on it before then
    ''' raises NullReferenceException.
    ''' </summary>
    Dim lUpdateLabel As Label                   'holder to be able to set focus back - drag and drop
    Dim SaveChanges As Boolean                  'decide if we need to save current material before leaving
    ''' <summary>
    ''' myHighLightColor defaults to Color.Empty. If it is applied to a BackColor before being set,
    ''' the control shows its parent's background and no highlight appears.
    ''' </summary>
    Dim myHighLightColor As System.Drawing.Color 'colour used to notify changes
    ''' <summary>
    ''' mysRCID is a String that starts as Nothing, so members such as Length or Trim throw if they
    ''' are used on it before it is assigned.
    ''' </summary>
    Dim mysRCID As String

    ''' <summary>
    ''' myImgList is a private ImageList, separate from ImageList1 and not declared WithEvents, so
    ''' no Handles clause can attach to it. It is Nothing until created.
    ''' </summary>
    Dim myImgList As ImageList
    Dim globEdit As Boolean
    Dim bSwitchBack As Boolean

    ''' <summary>
    ''' iTimeOutInterval sits beside iTimeOut and the tTimeOut timer. A Windows Forms Timer Interval
    ''' is in milliseconds and must be at least 1, so this field's starting value of 0 cannot be
    ''' copied into Interval without an ArgumentOutOfRangeException.
    ''' </summary>
    Dim iTimeOutInterval As Integer
    ''' <summary>
    ''' A ListView row's SubItems index follows the order of the ColumnHeader objects in that list's
    ''' Columns collection. Reordering rID, rCode, rDateTime and rCost, or rcCode, rcCost and rcID,
    ''' therefore changes which SubItems slot each value lands in.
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
    Friend WithEvents btnAddChkChoices As System.Windows.Forms.Button
    Friend WithEvents btnRemoveChkRoute As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, including changes made from code. Setting
    ''' these boxes while loading a record therefore runs the same handlers as a user click.
    ''' </summary>
    Friend WithEvents chkboxTagged As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxMadeIn As System.Windows.Forms.CheckBox
    Friend WithEvents tbUserInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal that must lie within Minimum and Maximum. Assigning a value
    ''' outside that range throws ArgumentOutOfRangeException rather than clamping it.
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
    ''' cmAll and cmsDefSupp are ContextMenuStrip menus, while ContextMenu2 uses the older
    ''' ContextMenu class. A control has a separate property for each kind, so each menu must be
    ''' attached through the property that matches its type.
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
    Friend WithEvents lrLocLev As System.Windows.Forms.Label
    Friend WithEvents btNextRLoc As System.Windows.Forms.Button
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents btPrevRLoc As System.Windows.Forms.Button
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents lrLocTot As System.Windows.Forms.Label
    Friend WithEvents lrLocN As System.Windows.Forms.Label
    Friend WithEvents lrRack As System.Windows.Forms.Label
    Friend WithEvents lrBay As System.Windows.Forms.Label
    Friend WithEvents lrRow As System.Windows.Forms.Label
    Friend WithEvents lrBase As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents lrCur As System.Windows.Forms.Label
    Friend WithEvents lrAlloc As System.Windows.Forms.Label
    Friend WithEvents lrMin As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents lrMax As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents lrLOCSYSID As System.Windows.Forms.Label
    Friend WithEvents btnAddNewLoc As System.Windows.Forms.Button
    Friend WithEvents btGetLocations As System.Windows.Forms.Button
    Friend WithEvents btrGetLocations As System.Windows.Forms.Button
    Friend WithEvents lrAvail As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lcCost As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents btrAddNewLoc As System.Windows.Forms.Button
    Friend WithEvents btCostCurrent As System.Windows.Forms.Button
    ''' <summary>
    ''' A ProgressBar Value must stay between Minimum and Maximum, or it throws
    ''' ArgumentOutOfRangeException. With the default range of 0 to 100, a 150-item run that raises
    ''' Value by one per item fails on item 101 unless Maximum is set first.
    ''' </summary>
    Friend WithEvents pbBatch As System.Windows.Forms.ProgressBar
    Friend WithEvents btLabour As System.Windows.Forms.Button
    Friend WithEvents tbLabour As System.Windows.Forms.TextBox
    Friend WithEvents btOverhead As System.Windows.Forms.Button
    Friend WithEvents tbOver As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents btGetParts As System.Windows.Forms.Button
    Friend WithEvents tbTot As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents btBack As System.Windows.Forms.Button
    Friend WithEvents tbTotAv As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons only clear each other when they share a parent container. rbAv, rbBest and
    ''' rbWorst act as a single choice only while they sit in the same parent, whatever their
    ''' declaration order.
    ''' </summary>
    Friend WithEvents rbAv As System.Windows.Forms.RadioButton
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents rbBest As System.Windows.Forms.RadioButton
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents rbWorst As System.Windows.Forms.RadioButton
    Friend WithEvents cbBIN As System.Windows.Forms.CheckBox
    Friend WithEvents lMCP As System.Windows.Forms.Label
    Friend WithEvents lMRP As System.Windows.Forms.Label
    Friend WithEvents lMCM As System.Windows.Forms.Label
    Friend WithEvents lMRm As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents lComDiscM As System.Windows.Forms.Label
    Friend WithEvents lRetDiscM As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents lComDiscP As System.Windows.Forms.Label
    Friend WithEvents lRetDiscP As System.Windows.Forms.Label
    Friend WithEvents btJHCode As System.Windows.Forms.Button
    Friend WithEvents lShortDescBOM As System.Windows.Forms.Label
    Friend WithEvents lvBOMSearch As System.Windows.Forms.ListView
    Friend WithEvents tbBOMCodeSearch As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents bBOMCodeSearch As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbBOMX As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents lBOMMatType As System.Windows.Forms.Label
    Friend WithEvents lBOMMatTypeID As System.Windows.Forms.Label
    Friend WithEvents bClearBOMMatType As System.Windows.Forms.Button
    Friend WithEvents lblBOMSearchResults As System.Windows.Forms.Label
    Friend WithEvents tbBOMY As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents btSuppSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' rbEach, rbArea and rbLengths are declared next to GroupBox1, but whether they exclude one
    ''' another depends on their actual Parent control, not on where they are declared.
    ''' </summary>
    Friend WithEvents rbEach As System.Windows.Forms.RadioButton
    Friend WithEvents rbArea As System.Windows.Forms.RadioButton
    Friend WithEvents rbLengths As System.Windows.Forms.RadioButton
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents cmsDefSupp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtFindRangeR As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents txtFindRangeLvl As System.Windows.Forms.TextBox
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents lPackSize As System.Windows.Forms.Label
    Friend WithEvents lMinOrdQty As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents lPackType As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its name, ToolStripMenuItem2 holds a ToolStripSeparator, which draws a divider line
    ''' in the menu rather than offering a command.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveCheckedSuppliersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btGetPackTypes As System.Windows.Forms.Button
    Friend WithEvents lrOnOrd As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A ComboBox SelectedIndex is -1 when nothing is chosen, so reading Items(SelectedIndex) from
    ''' cbSYSHAND or cbHand without checking for that throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents cbSYSHAND As System.Windows.Forms.ComboBox
    Friend WithEvents cbHand As System.Windows.Forms.ComboBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents btUpdate As System.Windows.Forms.Button
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents lHanding As System.Windows.Forms.Label
    Friend WithEvents lvSupps As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' iTimeOut is an Integer that starts at 0. With VB's default overflow checking, incrementing
    ''' it past 2,147,483,647 raises OverflowException instead of wrapping.
    ''' </summary>
    Dim iTimeOut As Integer

    ''' <summary>
    ''' components uses the IContainer pattern: disposing the container disposes every component
    ''' that was added to it, such as a timer or an image list.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' tcStock is a Windows Forms TabControl. A TabPage field such as tpStockRec or tTDetails is
    ''' shown only while it sits in some TabControl's TabPages collection, and removing it there
    ''' hides it without destroying the fields that point to it.
    ''' </summary>
    Friend WithEvents tcStock As System.Windows.Forms.TabControl
    Friend WithEvents tpStockRec As System.Windows.Forms.TabPage
    Friend WithEvents lAvail As System.Windows.Forms.Label
    Friend WithEvents xl15 As System.Windows.Forms.Label
    Friend WithEvents lCurrent As System.Windows.Forms.Label
    Friend WithEvents lAllocated As System.Windows.Forms.Label
    Friend WithEvents lMinLevel As System.Windows.Forms.Label
    Friend WithEvents xl9 As System.Windows.Forms.Label
    Friend WithEvents lMaxLevel As System.Windows.Forms.Label
    Friend WithEvents lBay As System.Windows.Forms.Label
    Friend WithEvents lLocation As System.Windows.Forms.Label
    Friend WithEvents lListPrice As System.Windows.Forms.Label
    Friend WithEvents lCostPrice As System.Windows.Forms.Label
    Friend WithEvents xl1 As System.Windows.Forms.Label
    Friend WithEvents xl11 As System.Windows.Forms.Label
    Friend WithEvents xl10 As System.Windows.Forms.Label
    Friend WithEvents xl8 As System.Windows.Forms.Label
    Friend WithEvents xl3 As System.Windows.Forms.Label
    Friend WithEvents xl7 As System.Windows.Forms.Label
    Friend WithEvents xl5 As System.Windows.Forms.Label
    Friend WithEvents xl4 As System.Windows.Forms.Label
    Friend WithEvents xl2 As System.Windows.Forms.Label
    Friend WithEvents lLongDesc As System.Windows.Forms.Label
    Friend WithEvents lShortDesc As System.Windows.Forms.Label
    Friend WithEvents tpColour As System.Windows.Forms.TabPage
    Friend WithEvents lcAvail As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lcCurr As System.Windows.Forms.Label
    Friend WithEvents lcAllo As System.Windows.Forms.Label
    Friend WithEvents lcMin As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lcMax As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tpRange As System.Windows.Forms.TabPage
    Friend WithEvents tpBOM As System.Windows.Forms.TabPage
    Friend WithEvents tpSuppliers As System.Windows.Forms.TabPage
    Friend WithEvents tpRoute As System.Windows.Forms.TabPage
    Friend WithEvents tpStruct As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the previous Image. Whatever loads
    ''' images into these edge and groove boxes is responsible for disposing the ones it replaces.
    ''' </summary>
    Friend WithEvents pbEdge As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents pbEdgeWood As System.Windows.Forms.PictureBox
    Friend WithEvents pbTopEdge As System.Windows.Forms.PictureBox
    Friend WithEvents pbBottomEdge As System.Windows.Forms.PictureBox
    Friend WithEvents pbLeftEdge As System.Windows.Forms.PictureBox
    Friend WithEvents pbRightEdge As System.Windows.Forms.PictureBox
    Friend WithEvents pbGroove As System.Windows.Forms.PictureBox
    Friend WithEvents pbRightGroove As System.Windows.Forms.PictureBox
    Friend WithEvents pbLeftGroove As System.Windows.Forms.PictureBox
    Friend WithEvents pbBottomGroove As System.Windows.Forms.PictureBox
    Friend WithEvents pbTopGroove As System.Windows.Forms.PictureBox
    Friend WithEvents pbGrooveWood As System.Windows.Forms.PictureBox
    Friend WithEvents pZTabHolder As System.Windows.Forms.Panel
    Friend WithEvents tpCosting As System.Windows.Forms.TabPage
    Friend WithEvents lxm As System.Windows.Forms.Label
    Friend WithEvents lMarkUp As System.Windows.Forms.Label
    Friend WithEvents lMarkUpPerc As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lXCode As System.Windows.Forms.Label
    Friend WithEvents lProductCode As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents bPrev As System.Windows.Forms.Button
    Friend WithEvents bNext As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbMode As System.Windows.Forms.Label
    Friend WithEvents btEdit As System.Windows.Forms.Button
    Friend WithEvents btView As System.Windows.Forms.Button
    Friend WithEvents bDescSearch As System.Windows.Forms.Button
    Friend WithEvents btCopyCosttoAllRanges As System.Windows.Forms.Button
    Friend WithEvents btUpdateFromColours As System.Windows.Forms.Button
    Friend WithEvents btRemoveSelectedRanges As System.Windows.Forms.Button
    Friend WithEvents btAddRange As System.Windows.Forms.Button
    Friend WithEvents btCopyPricetoAllRanges As System.Windows.Forms.Button
    Friend WithEvents btLinks As System.Windows.Forms.Button
    Friend WithEvents btUpdateColFromRanges As System.Windows.Forms.Button
    Friend WithEvents btRemoveSelCol As System.Windows.Forms.Button
    Friend WithEvents btAddColourSelection As System.Windows.Forms.Button
    Friend WithEvents btAddSubFromCode As System.Windows.Forms.Button
    Friend WithEvents btCopySubFromProduct As System.Windows.Forms.Button
    Friend WithEvents btRemoveSelSub As System.Windows.Forms.Button
    Friend WithEvents btBatchRunCosting As System.Windows.Forms.Button
    Friend WithEvents cbMatE As System.Windows.Forms.CheckBox
    Friend WithEvents cbLE As System.Windows.Forms.CheckBox
    Friend WithEvents cbOE As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lLeadT As System.Windows.Forms.Label
    Friend WithEvents lTYPECODE As System.Windows.Forms.Label
    Friend WithEvents lMATTYPECODE As System.Windows.Forms.Label
    ''' <summary>
    ''' tTimeOut is a Windows Forms Timer, so its Tick runs on the UI thread and a handler may
    ''' update these controls directly. It raises no Tick until Enabled is set to True or Start is
    ''' called.
    ''' </summary>
    Friend WithEvents tTimeOut As System.Windows.Forms.Timer
    Friend WithEvents RangeID As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbUpdateCode As System.Windows.Forms.TextBox
    Friend WithEvents btLiftCost As System.Windows.Forms.Button
    Friend WithEvents btLiftList As System.Windows.Forms.Button
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' rbLift and rbDrop follow the same rule: they only clear each other while they share one
    ''' parent container.
    ''' </summary>
    Friend WithEvents rbLift As System.Windows.Forms.RadioButton
    Friend WithEvents rbDrop As System.Windows.Forms.RadioButton
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvRangeSel As System.Windows.Forms.ListView
    Friend WithEvents btClearRangeSel As System.Windows.Forms.Button
    Friend WithEvents btSelectRanges As System.Windows.Forms.Button
    Friend WithEvents lLocSYSID As System.Windows.Forms.Label
    ''' <summary>
    ''' tbAddCode and tbQTY hold only strings, so a quantity read from tbQTY has to be parsed. For
    ''' example, Integer.TryParse on "2.5" returns False and yields 0, not 2.
    ''' </summary>
    Friend WithEvents tbAddCode As System.Windows.Forms.TextBox
    Friend WithEvents tbQTY As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ContextMenu2 with MenuItem3 and MenuItem4 uses the older menu classes, whose items raise
    ''' Click through MenuItem rather than through ToolStripMenuItem.
    ''' </summary>
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvBOM As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btFindComp As System.Windows.Forms.Button
    Friend WithEvents tTDetails As System.Windows.Forms.TabPage
    Friend WithEvents tTSuppliers As System.Windows.Forms.TabPage
    Friend WithEvents tTBOM As System.Windows.Forms.TabPage
    Friend WithEvents tTRanges As System.Windows.Forms.TabPage
End Class
