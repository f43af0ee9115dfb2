' Defines the designer-managed half of a DevExpress XtraForm for staff and user records, with
' grids, tab pages, combo boxes, text editors, popup menus, a bar manager and a barcode control.
' Every control is held in a Friend WithEvents field, so assigning it also hooks any Handles
' clauses for it in the class. The constructor calls InitializeComponent to build and assign these
' controls, and Dispose releases the shared component container when the form closes. A few
' private flags and a counter, plus two public references to other windows, carry form state
' across handlers.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStaffAndUser
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not on finalization, so managed
        ' components are released only then; components stays Nothing when no designer item needed
        ' a container, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's handle and child controls are released
        ' even when there is no component container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields can be reached anywhere in the assembly, and assigning one attaches
    ''' or detaches its Handles-clause event handlers automatically.
    ''' </summary>
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gcStaff As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvStaff As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents rgOpts As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents xtcStaffNew As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpStaff As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpJobRoles As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpCustRole As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRole As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtForename As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pStaffDetails As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cboxDept As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboxDivision As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents pbStaffImage As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents pOutlets As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtSurname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxOutlet As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents clboxOpts As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents gcOutlets As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvOutlets As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnAddOutlet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUpdateStaff As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSaveNewStaff As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents pUserDetails As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PopupMenu3 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents bbiReset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiEnable As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiDisable As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiKick As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCreateUser As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblUserName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxCustType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxAccess As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnSaveUser As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateUser As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearAlerts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPDALogin As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' This linear barcode control comes from the IDAutomation library rather than DevExpress, and
    ''' it is declared and disposed like the other controls.
    ''' </summary>
    Friend WithEvents Barcode1 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents chkUserEnabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents clbFilterOpts As DevExpress.XtraEditors.CheckedListBoxControl

    ''' <summary>
    ''' These public fields start as Nothing, and other code must assign them after construction
    ''' before anything here relies on them.
    ''' </summary>
    Public myMum As mySysMenu
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Class-level Dim fields are Private, and their initializers run after the base constructor
    ''' and before InitializeComponent, so False, True and 1 are already set when designer-raised
    ''' events fire.
    ''' </summary>
    Dim bLoadDetails As Boolean = False
    Dim bCont As Boolean = True
    ''' <summary>
    ''' The counter starts at 1, not 0, and code that resets it should keep that same starting
    ''' value.
    ''' </summary>
    Dim myUsernameExistsCount As Integer = 1

    '''sub new 
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

End Class
