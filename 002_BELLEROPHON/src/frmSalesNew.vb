' Holds the form's controls as Friend WithEvents fields of a partial Windows Forms class, so other
' parts of the same class can create them, lay them out and handle their events; each field stays
' Nothing until a control is assigned to it.
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because each field is WithEvents, assigning a new control to it moves every Handles-bound
    ''' handler of this class from the old instance to the new one, and setting it to Nothing
    ''' detaches them; Friend lets any code in the same assembly read or replace the control.
    ''' </summary>
    Friend WithEvents cboxSOutlets As System.Windows.Forms.ComboBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents cboxSMainOrdType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The ColumnHeader fields are declared apart from the ListView; a header shows as a column
    ''' only once it is added to a list view's Columns collection.
    ''' </summary>
    Friend WithEvents lviewSOSummary As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents cboxSOCustType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The context menu and its menu item are separate fields; the item appears in that menu only
    ''' when it is added to the strip's Items collection.
    ''' </summary>
    Friend WithEvents cmsSOFilter As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ResetFilterToDefaultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents cboxSOColour As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtLastModBy As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents txtAddedBy As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtLastModByDate As System.Windows.Forms.TextBox
    Friend WithEvents txtAddedByDate As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLinkOrder As System.Windows.Forms.TextBox
    Friend WithEvents btnLinkOrder As System.Windows.Forms.Button
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents txtOutlet As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents btnUpdateCust As System.Windows.Forms.Button
    Friend WithEvents btnUpdateDel As System.Windows.Forms.Button
    Friend WithEvents btnUpdateInfo As System.Windows.Forms.Button
    Friend WithEvents lblOutletDisc As System.Windows.Forms.Label
    Friend WithEvents tpPricing As System.Windows.Forms.TabPage
    Friend WithEvents lblDELADDID As System.Windows.Forms.Label
    Friend WithEvents btnLUSalesPerson As System.Windows.Forms.Button
    Friend WithEvents txtSalesPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents btnLUContactPerson As System.Windows.Forms.Button
    Friend WithEvents btnLUDefRange As System.Windows.Forms.Button
    Friend WithEvents txtDefRange As System.Windows.Forms.TextBox
    Friend WithEvents btnLUDefCarcass As System.Windows.Forms.Button
    Friend WithEvents txtDefCarcass As System.Windows.Forms.TextBox
    Friend WithEvents btnLUDefHandle As System.Windows.Forms.Button
    Friend WithEvents txtDefHandle As System.Windows.Forms.TextBox
    Friend WithEvents btnLUSourceMaster As System.Windows.Forms.Button
    Friend WithEvents txtSourceMaster As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Reading any of these fields before assignment yields Nothing, so calling a member on one at
    ''' that point throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents btnLUSourceDetail As System.Windows.Forms.Button
End Class
