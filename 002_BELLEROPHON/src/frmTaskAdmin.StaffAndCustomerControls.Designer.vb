Imports DevExpress.XtraBars

Partial Public Class frmTaskAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BarButtonItem12 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CustAdminPage As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents BarButtonItem13 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem14 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem15 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem16 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem19 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem20 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents lbCustID As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents tbAssignStaffTask As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlAssignStaffTask As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnStaffSearch As System.Windows.Forms.Button
    Friend WithEvents txtStaffSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblAssignTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lsbStaff As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl1 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnStaffAssignTask As System.Windows.Forms.Button
    Friend WithEvents lsbAssignChildTasks As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents tbCustViewTask As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BarButtonItem21 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup11 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents lsbCustFoundID As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtCustTaskSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lsbCustFound As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl2 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl3 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl4 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListBoxControl5 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents ListBoxControl7 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BarButtonItem22 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem18 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem17 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup12 As DevExpress.XtraBars.Ribbon.RibbonPageGroup

End Class
