<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHRCorr
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHRCorr))
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.PrintControl1 = New DevExpress.XtraPrinting.Control.PrintControl
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.RichTextBoxLink1 = New DevExpress.XtraPrintingLinks.RichTextBoxLink
        Me.richBox = New System.Windows.Forms.RichTextBox
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.richTemp = New System.Windows.Forms.RichTextBox
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.gridCustCorr = New DevExpress.XtraGrid.GridControl
        Me.gridviewCustCorr = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gridStaffCorr = New DevExpress.XtraGrid.GridControl
        Me.gridviewStaffCorr = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.checkCust = New DevExpress.XtraEditors.CheckEdit
        Me.bttnPrint = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.checkStaff = New DevExpress.XtraEditors.CheckEdit
        Me.bttnEmail = New DevExpress.XtraEditors.SimpleButton
        Me.gridLetters = New DevExpress.XtraGrid.GridControl
        Me.gridviewLetters = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.gridCustCorr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewCustCorr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridStaffCorr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewStaffCorr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkCust.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkStaff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gridLetters)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(850, 500)
        Me.SplitContainerControl1.SplitterPosition = 577
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.PrintControl1)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl3)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl2)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(577, 500)
        Me.XtraScrollableControl1.TabIndex = 14
        '
        'PrintControl1
        '
        Me.PrintControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintControl1.ForeColor = System.Drawing.Color.Transparent
        Me.PrintControl1.IsMetric = True
        Me.PrintControl1.Location = New System.Drawing.Point(0, 36)
        Me.PrintControl1.Name = "PrintControl1"
        Me.PrintControl1.PrintingSystem = Me.PrintingSystem1
        Me.PrintControl1.ShowPageMargins = False
        Me.PrintControl1.Size = New System.Drawing.Size(577, 353)
        Me.PrintControl1.TabIndex = 16
        Me.PrintControl1.Zoom = 0.7!
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.ContinuousPageNumbering = True
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.RichTextBoxLink1})
        '
        'RichTextBoxLink1
        '
        Me.RichTextBoxLink1.ImageStream = CType(resources.GetObject("RichTextBoxLink1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.RichTextBoxLink1.PrintingSystem = Me.PrintingSystem1
        Me.RichTextBoxLink1.RichTextBox = Me.richBox
        '
        'richBox
        '
        Me.richBox.Location = New System.Drawing.Point(226, 3)
        Me.richBox.Name = "richBox"
        Me.richBox.Size = New System.Drawing.Size(100, 23)
        Me.richBox.TabIndex = 14
        Me.richBox.Text = ""
        Me.richBox.Visible = False
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.richTemp)
        Me.PanelControl3.Controls.Add(Me.LabelControl3)
        Me.PanelControl3.Controls.Add(Me.richBox)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(577, 36)
        Me.PanelControl3.TabIndex = 15
        '
        'richTemp
        '
        Me.richTemp.Location = New System.Drawing.Point(332, 2)
        Me.richTemp.Name = "richTemp"
        Me.richTemp.Size = New System.Drawing.Size(100, 24)
        Me.richTemp.TabIndex = 15
        Me.richTemp.Text = ""
        Me.richTemp.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(3, 12)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(115, 14)
        Me.LabelControl3.TabIndex = 12
        Me.LabelControl3.Text = "Document Preview"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.gridCustCorr)
        Me.PanelControl2.Controls.Add(Me.gridStaffCorr)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Controls.Add(Me.checkCust)
        Me.PanelControl2.Controls.Add(Me.bttnPrint)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.checkStaff)
        Me.PanelControl2.Controls.Add(Me.bttnEmail)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 389)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(577, 111)
        Me.PanelControl2.TabIndex = 14
        '
        'gridCustCorr
        '
        Me.gridCustCorr.EmbeddedNavigator.Name = ""
        Me.gridCustCorr.Location = New System.Drawing.Point(235, 21)
        Me.gridCustCorr.MainView = Me.gridviewCustCorr
        Me.gridCustCorr.Name = "gridCustCorr"
        Me.gridCustCorr.Size = New System.Drawing.Size(187, 82)
        Me.gridCustCorr.TabIndex = 15
        Me.gridCustCorr.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewCustCorr})
        '
        'gridviewCustCorr
        '
        Me.gridviewCustCorr.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewCustCorr.GridControl = Me.gridCustCorr
        Me.gridviewCustCorr.Name = "gridviewCustCorr"
        Me.gridviewCustCorr.OptionsBehavior.Editable = False
        Me.gridviewCustCorr.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewCustCorr.OptionsSelection.MultiSelect = True
        Me.gridviewCustCorr.OptionsView.ShowColumnHeaders = False
        Me.gridviewCustCorr.OptionsView.ShowGroupPanel = False
        Me.gridviewCustCorr.OptionsView.ShowIndicator = False
        '
        'gridStaffCorr
        '
        Me.gridStaffCorr.EmbeddedNavigator.Name = ""
        Me.gridStaffCorr.Location = New System.Drawing.Point(3, 21)
        Me.gridStaffCorr.MainView = Me.gridviewStaffCorr
        Me.gridStaffCorr.Name = "gridStaffCorr"
        Me.gridStaffCorr.Size = New System.Drawing.Size(187, 82)
        Me.gridStaffCorr.TabIndex = 14
        Me.gridStaffCorr.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewStaffCorr})
        '
        'gridviewStaffCorr
        '
        Me.gridviewStaffCorr.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewStaffCorr.GridControl = Me.gridStaffCorr
        Me.gridviewStaffCorr.Name = "gridviewStaffCorr"
        Me.gridviewStaffCorr.OptionsBehavior.Editable = False
        Me.gridviewStaffCorr.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewStaffCorr.OptionsSelection.MultiSelect = True
        Me.gridviewStaffCorr.OptionsView.ShowColumnHeaders = False
        Me.gridviewStaffCorr.OptionsView.ShowGroupPanel = False
        Me.gridviewStaffCorr.OptionsView.ShowIndicator = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(84, 14)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "Staff Member"
        '
        'checkCust
        '
        Me.checkCust.Location = New System.Drawing.Point(300, 4)
        Me.checkCust.Name = "checkCust"
        Me.checkCust.Properties.Caption = ""
        Me.checkCust.Size = New System.Drawing.Size(24, 18)
        Me.checkCust.TabIndex = 3
        '
        'bttnPrint
        '
        Me.bttnPrint.ImageIndex = 1
        Me.bttnPrint.ImageList = Me.ImageCollection1
        Me.bttnPrint.Location = New System.Drawing.Point(466, 65)
        Me.bttnPrint.Name = "bttnPrint"
        Me.bttnPrint.Size = New System.Drawing.Size(108, 34)
        Me.bttnPrint.TabIndex = 13
        Me.bttnPrint.Text = "Print As Letter"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(235, 6)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(59, 14)
        Me.LabelControl2.TabIndex = 10
        Me.LabelControl2.Text = "Customer"
        '
        'checkStaff
        '
        Me.checkStaff.EditValue = True
        Me.checkStaff.Location = New System.Drawing.Point(93, 4)
        Me.checkStaff.Name = "checkStaff"
        Me.checkStaff.Properties.Caption = ""
        Me.checkStaff.Size = New System.Drawing.Size(24, 18)
        Me.checkStaff.TabIndex = 2
        '
        'bttnEmail
        '
        Me.bttnEmail.ImageIndex = 0
        Me.bttnEmail.ImageList = Me.ImageCollection1
        Me.bttnEmail.Location = New System.Drawing.Point(466, 25)
        Me.bttnEmail.Name = "bttnEmail"
        Me.bttnEmail.Size = New System.Drawing.Size(108, 34)
        Me.bttnEmail.TabIndex = 12
        Me.bttnEmail.Text = "Send As E-Mail"
        '
        'gridLetters
        '
        Me.gridLetters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridLetters.EmbeddedNavigator.Name = ""
        Me.gridLetters.Location = New System.Drawing.Point(0, 36)
        Me.gridLetters.MainView = Me.gridviewLetters
        Me.gridLetters.Name = "gridLetters"
        Me.gridLetters.Size = New System.Drawing.Size(267, 464)
        Me.gridLetters.TabIndex = 1
        Me.gridLetters.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewLetters})
        '
        'gridviewLetters
        '
        Me.gridviewLetters.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewLetters.GridControl = Me.gridLetters
        Me.gridviewLetters.GroupFormat = "[#image]{1} {2}"
        Me.gridviewLetters.Name = "gridviewLetters"
        Me.gridviewLetters.OptionsBehavior.Editable = False
        Me.gridviewLetters.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewLetters.OptionsView.ShowColumnHeaders = False
        Me.gridviewLetters.OptionsView.ShowGroupPanel = False
        Me.gridviewLetters.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(267, 36)
        Me.PanelControl1.TabIndex = 2
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(3, 12)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(88, 14)
        Me.LabelControl4.TabIndex = 12
        Me.LabelControl4.Text = "All Documents"
        '
        'frmHRCorr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 500)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRCorr"
        Me.Text = "frmHRCorr"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.gridCustCorr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewCustCorr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridStaffCorr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewStaffCorr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkCust.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkStaff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridLetters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewLetters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gridLetters As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewLetters As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents checkStaff As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents checkCust As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bttnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEmail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PrintControl1 As DevExpress.XtraPrinting.Control.PrintControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents richBox As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBoxLink1 As DevExpress.XtraPrintingLinks.RichTextBoxLink
    Friend WithEvents richTemp As System.Windows.Forms.RichTextBox
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents gridStaffCorr As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewStaffCorr As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gridCustCorr As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewCustCorr As DevExpress.XtraGrid.Views.Grid.GridView
End Class
