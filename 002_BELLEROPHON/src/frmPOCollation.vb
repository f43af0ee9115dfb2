' Declares the controls of an order-browsing Windows Forms window as fields of this partial class,
' so code in other parts of the class can reach them by name and wire up their events with Handles
' clauses. The controls include a tab control, panels, a list view with column headers, date
' pickers, a refresh button, labelled text boxes for order details, combo boxes, splitters, an
' image list, a timer and a context menu. Option Strict Off allows implicit narrowing conversions
' and late binding throughout this class.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel

Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Friend makes each field reachable from any code in the same assembly. WithEvents lets
    ''' methods of this class subscribe with Handles clauses, and assigning a new control to the
    ''' field moves those subscriptions to it.
    ''' </summary>
    Friend WithEvents tcFactOrders As System.Windows.Forms.TabControl
    Friend WithEvents pFactOrders As System.Windows.Forms.Panel
    Friend WithEvents lviewFactOrders As System.Windows.Forms.ListView
    Friend WithEvents pList As System.Windows.Forms.Panel
    Friend WithEvents pOpts As System.Windows.Forms.Panel
    ''' <summary>
    ''' Keeping ColumnHeader objects as named fields lets code refer to a column directly instead of
    ''' by its index in a Columns collection.
    ''' </summary>
    Friend WithEvents OrderNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents Customer As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRefreshList As System.Windows.Forms.Button
    Friend WithEvents tpOrderNo As System.Windows.Forms.TabPage
    Friend WithEvents pOrderNo As System.Windows.Forms.Panel
    Friend WithEvents txtOrderLevels As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtTakenBy As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtActDelDate As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtActWkNo As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtDefCarc As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDefRange As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDefHandle As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtOrdDate As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtOrdProgress As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtOrdStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDelName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' An ImageList supplies images by index or key to controls that point at it, such as a
    ''' ListView through its SmallImageList property.
    ''' </summary>
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Unlike the other fields this one is Private, so code outside this class cannot reach
    ''' Splitter1. Handles clauses inside the class still work on it.
    ''' </summary>
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents lblOrderCount As System.Windows.Forms.Label
    Friend WithEvents ActDelDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cboxOrdType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFont As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a Tick handler can update the
    ''' controls declared here without marshalling calls.
    ''' </summary>
    Friend WithEvents tRefresh As System.Windows.Forms.Timer
    Friend WithEvents txtFOC1 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtFOC2 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtLinkOrder As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtSO As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFindOrder As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboxMainType As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents Outlet As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A ContextMenuStrip appears only when it is assigned to a control's ContextMenuStrip property
    ''' or shown explicitly in code.
    ''' </summary>
    Friend WithEvents cmsOrders As System.Windows.Forms.ContextMenuStrip
#End Region

End Class
