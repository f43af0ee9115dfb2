''' <summary>
''' The customers screen that the navigation bar, frmCRM, frmTaskAdmin, frmSalesOrders and the task
''' screens open as frmCusts. It is the CRM customer form, frmCRMCustomers (details, discounts,
''' tasks, roles and contact notes), with the few members those callers add.
''' </summary>
Public Class frmCusts
    Inherits frmCRMCustomers

    ''' <summary>
    ''' The main form, when the navigation bar opens the screen.
    ''' </summary>
    Public Shadows mymum As frmBellerophon
    ''' <summary>
    ''' Set by the CRM screens that embed this form in one of their tabs, with the customer's SYSID.
    ''' </summary>
    Public bCRMMod As Boolean = False
    Public iCustID As Integer = 0
    ''' <summary>
    ''' Cleared by frmAssignTasks when it takes its "AssignTask" page off the tabs.
    ''' </summary>
    Public bTaskTabLoaded As Boolean = False
    ''' <summary>
    ''' The task and document screens write their counts into these captions.
    ''' </summary>
    Friend xtpTasks As New TabPage("Customer Tasks")
    Friend xtpCustDocs As New TabPage("Customer Documents")

    ''' <summary>
    ''' The tab control holding the customer's pages.
    ''' </summary>
    Friend ReadOnly Property xtcCustomers() As TabControl
        Get
            Return tcCustomers
        End Get
    End Property

    ''' <summary>
    ''' Sets back the main window's flag when the screen is closed, so that its Customers link opens
    ''' it again.
    ''' </summary>
    Private Sub frmCusts_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If mymum IsNot Nothing Then mymum.bCustomerNew = False
    End Sub
End Class
