' Declares the fields of a Windows Forms form: references to other forms and WithEvents control
' fields, which let Handles clauses elsewhere in the partial class attach event handlers and
' rebind them whenever a field is reassigned.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This field and the next are both typed as frmBellerophon, and being Public, any code holding
    ''' this form can set them.
    ''' </summary>
    Public myDad As frmBellerophon
    Public mymum As frmBellerophon
    ''' <summary>
    ''' Typed as the base Form class, so it can hold any form type, unlike the two fields above.
    ''' </summary>
    Public MainForm As Windows.Forms.Form


    'Required by the Windows Form Designer

    Friend WithEvents pLeft As System.Windows.Forms.Panel

    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents rbDelDate As System.Windows.Forms.RadioButton
    Friend WithEvents rbOrdDate As System.Windows.Forms.RadioButton
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents pFilter As System.Windows.Forms.Panel
    Friend WithEvents tvOrds As System.Windows.Forms.TreeView
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents tcInvoice As System.Windows.Forms.TabControl

    Friend WithEvents txtSO As System.Windows.Forms.TextBox
    Friend WithEvents btnFindSO As System.Windows.Forms.Button
    Friend WithEvents txtFindSO As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents lblSOOrderCount As System.Windows.Forms.Label
    Friend WithEvents btnShowInv As System.Windows.Forms.Button
    Friend WithEvents btnShowInvDates As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Context menu holding the three close items declared below.
    ''' </summary>
    Friend WithEvents cmsTabPage As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseAllTabsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllButThisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem


End Class
