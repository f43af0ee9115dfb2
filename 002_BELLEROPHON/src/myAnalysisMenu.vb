' Declares the state and controls of a Windows form: two public frmBellerophon references, flags,
' period dates and a large set of designer-style controls, including three list views, each with
' its own cluster of subtotal, LY and Diff text boxes. The period is picked through year,
' period-from, period-to and week-number selectors, and the resolved dates live in private fields
' beside them. For printing, the form holds a gdi32 BitBlt import and its pixel-copy constant, a
' bitmap field and a PrintDocument. The Imports line is what lets PrintDocument be named without
' its namespace.
Imports System.Drawing.Printing

Partial Public Class myAnalysisMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and typed as frmBellerophon, so any code holding this form can read or replace it; it
    ''' is Nothing until something assigns it.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Same type and visibility as myDad, and also Nothing until assigned, so code using it must
    ''' not run before it is set.
    ''' </summary>
    Public myMum As frmBellerophon
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' As a Boolean field it starts out False, so until code sets it True it reads as the disabled
    ''' state the comment describes.
    ''' </summary>
    Private gbupdate As Boolean 'gbupdate is a flag that is set false when disabling event triggers.
    ''' <summary>
    ''' Public, so code outside the form can set it before the form is used; it starts False.
    ''' </summary>
    Public bCustAnalysis As Boolean
    ''' <summary>
    ''' A String field starts as Nothing rather than text, so code that calls methods on it before
    ''' assigning it will throw.
    ''' </summary>
    Private myOutText As String

    ''' <summary>
    ''' A Date field defaults to DateTime.MinValue, midnight on 1 January of year 1, so an unset
    ''' period shows that value rather than raising an error.
    ''' </summary>
    Private myPeriodStartDate As Date ' These 3 are the same for all screens.
    Private myPeriodEndDate As Date
    ''' <summary>
    ''' Unlike its neighbours this is a String, so the year is kept as text and starts as Nothing.
    ''' </summary>
    Private myPeriodYear As String
    ''' <summary>
    ''' Also defaults to DateTime.MinValue until set.
    ''' </summary>
    Private myPeriodOneStartDate As Date ' Need this for the month/week/day/LY selector, i.e. if LY chosen the this changes - screen specific.

    ''' <summary>
    ''' Friend gives access anywhere in the assembly, and WithEvents lets methods bind this
    ''' control's events through a Handles clause; the same holds for every control field declared
    ''' this way.
    ''' </summary>
    Friend WithEvents cmStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToClip As System.Windows.Forms.ToolStripMenuItem


    ''' <summary>
    ''' The total boxes come in parallel sets: a plain box, an LY box and a Diff box, repeated with
    ''' a U suffix. Changing one figure usually means touching its siblings too.
    ''' </summary>
    Friend WithEvents tbGTLY As System.Windows.Forms.TextBox
    Friend WithEvents tbGT As System.Windows.Forms.TextBox
    ''' <summary>
    ''' One of three list views, with lvRet and lvMan; each has its own SubTot, SubTotLy, Diff and U
    ''' text boxes, named with a C, R or M infix.
    ''' </summary>
    Friend WithEvents lvComm As System.Windows.Forms.ListView
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbIntake As System.Windows.Forms.RadioButton
    Friend WithEvents cbPeriodFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cbYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbDiffU As System.Windows.Forms.TextBox
    Friend WithEvents tbGTLYU As System.Windows.Forms.TextBox
    Friend WithEvents tbDiff As System.Windows.Forms.TextBox
    Friend WithEvents tbGTu As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' Column headers are declared here only. Which list view owns each header is not fixed by
    ''' these declarations.
    ''' </summary>
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbCSubTotU As System.Windows.Forms.TextBox
    Friend WithEvents tbCSubTotUly As System.Windows.Forms.TextBox
    Friend WithEvents tbCUnitDiff As System.Windows.Forms.TextBox
    Friend WithEvents tbCDiff As System.Windows.Forms.TextBox
    Friend WithEvents tbCSubTotLy As System.Windows.Forms.TextBox
    Friend WithEvents tbCSubTot As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents tbRUnitsDiff As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbRSubTotU As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbRSubTotUly As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbRDiff As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbRSubTotly As System.Windows.Forms.TextBox
    Friend WithEvents tbRSubTot As System.Windows.Forms.TextBox
    Friend WithEvents lvRet As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents tbMUnitsDiff As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbMSubTotU As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbMSubTotUly As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbmTotDiff As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tbMSubTotly As System.Windows.Forms.TextBox
    Friend WithEvents tbMSubTot As System.Windows.Forms.TextBox
    Friend WithEvents lvMan As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lDateFrom As System.Windows.Forms.Label
    Friend WithEvents lDateTo As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cbPeriodTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' The cb prefix is shared by check boxes and combo boxes: cbWeekNo and cbUseThisYear are
    ''' CheckBox, while cbWeekNos, cbYear and the period boxes are ComboBox, so check the declared
    ''' type before using Checked or SelectedItem.
    ''' </summary>
    Friend WithEvents cbWeekNo As System.Windows.Forms.CheckBox
    Friend WithEvents cbWeekNos As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbUseThisYear As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Private and Nothing until an mDates instance is assigned.
    ''' </summary>
    Private DoDates As mDates
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents ilTopBtns As System.Windows.Forms.ImageList
    Friend WithEvents ilTCAnalysisMain As System.Windows.Forms.ImageList
    Friend WithEvents btnCustAnalysis As System.Windows.Forms.Button
#Region " Print Stuff "

#Region " API functions + declarations "
    ''' <summary>
    ''' BitBlt copies an nWidth by nHeight block of pixels from hdcSrc at (nXSrc, nYSrc) to hdcDest
    ''' at (nXDest, nYDest), combining them by the dwRop code. For example, a 300 by 200 copy to
    ''' (10, 10) fills destination x 10 to 309 and y 10 to 209. The device-context handles are raw
    ''' IntPtr values; when they come from Graphics.GetHdc, each one must be given back with
    ''' ReleaseHdc before that Graphics is used again. The call returns False on failure.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" ( _
    ByVal hdcDest As IntPtr, ByVal nXDest As Integer, _
    ByVal nYDest As Integer, ByVal nWidth As Integer, _
    ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, _
    ByVal nXSrc As Integer, ByVal nYSrc As Integer, _
    ByVal dwRop As Integer) As Boolean
    ''' <summary>
    ''' This is the standard GDI raster operation that writes the source pixels to the destination
    ''' unchanged. A Const in a class with no modifier is Private.
    ''' </summary>
    Const SRCCOPY As Integer = &HCC0020
#End Region

#Region " My Global Variables "
    ' create a Bitmap Object to hold the image
    Private m_PrintBitmap As Bitmap
    ''' <summary>
    ''' Declared WithEvents so its BeginPrint, PrintPage and EndPrint events can be bound with
    ''' Handles clauses. Nothing prints until its Print method is called, and each PrintPage call
    ''' draws on the Graphics that the event arguments supply.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument
#End Region
#End Region

End Class
