Imports BELLEROPHON
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEvents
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
        Me.EventAdminPage = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitterControl1 = New DevExpress.XtraEditors.SplitterControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtEventFind = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cbOrderMonitor = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.ListBoxControl2 = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.cbAction = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbTable = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtTrigName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtEventName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.grdEvents = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.EventAdminPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EventAdminPage.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtEventFind.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOrderMonitor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbTable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrigName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEventName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EventAdminPage
        '
        Me.EventAdminPage.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.EventAdminPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EventAdminPage.Location = New System.Drawing.Point(0, 0)
        Me.EventAdminPage.Name = "EventAdminPage"
        Me.EventAdminPage.SelectedTabPage = Me.XtraTabPage2
        Me.EventAdminPage.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.EventAdminPage.Size = New System.Drawing.Size(795, 618)
        Me.EventAdminPage.TabIndex = 6
        Me.EventAdminPage.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage2})
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(786, 609)
        Me.XtraTabPage2.Text = "XtraTabPage2"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SplitterControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.ComboBoxEdit1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cbOrderMonitor)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SimpleButton4)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SimpleButton3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SimpleButton5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SimpleButton6)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SimpleButton2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TextEdit5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.ListBoxControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl13)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cbAction)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cbType)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cbTable)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl12)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl11)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl10)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtTrigName)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl9)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtEventName)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl8)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdEvents)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(786, 609)
        Me.SplitContainerControl1.SplitterPosition = 172
        Me.SplitContainerControl1.TabIndex = 2
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'SplitterControl1
        '
        Me.SplitterControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitterControl1.Location = New System.Drawing.Point(0, 37)
        Me.SplitterControl1.Name = "SplitterControl1"
        Me.SplitterControl1.Size = New System.Drawing.Size(608, 6)
        Me.SplitterControl1.TabIndex = 120
        Me.SplitterControl1.TabStop = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.SimpleButton1)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.txtEventFind)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(608, 37)
        Me.PanelControl1.TabIndex = 119
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(337, 4)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton1.TabIndex = 2
        Me.SimpleButton1.Text = "Find Event"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(17, 9)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Event Name"
        '
        'txtEventFind
        '
        Me.txtEventFind.Location = New System.Drawing.Point(101, 7)
        Me.txtEventFind.Name = "txtEventFind"
        Me.txtEventFind.Size = New System.Drawing.Size(206, 20)
        Me.txtEventFind.TabIndex = 1
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(426, 278)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(168, 20)
        Me.ComboBoxEdit1.TabIndex = 118
        Me.ComboBoxEdit1.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(327, 281)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl2.TabIndex = 117
        Me.LabelControl2.Text = "Customer Type"
        Me.LabelControl2.Visible = False
        '
        'cbOrderMonitor
        '
        Me.cbOrderMonitor.Location = New System.Drawing.Point(101, 228)
        Me.cbOrderMonitor.Name = "cbOrderMonitor"
        Me.cbOrderMonitor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbOrderMonitor.Properties.Items.AddRange(New Object() {"", "Invoiced", "New Order", "Status Change"})
        Me.cbOrderMonitor.Size = New System.Drawing.Size(206, 20)
        Me.cbOrderMonitor.TabIndex = 116
        Me.cbOrderMonitor.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(17, 231)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl1.TabIndex = 115
        Me.LabelControl1.Text = "Order Monitor"
        Me.LabelControl1.Visible = False
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(111, 543)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton4.TabIndex = 114
        Me.SimpleButton4.Text = "Reset Form"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(18, 543)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton3.TabIndex = 113
        Me.SimpleButton3.Text = "Add"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(204, 543)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton5.TabIndex = 112
        Me.SimpleButton5.Text = "Update"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(293, 544)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton6.TabIndex = 111
        Me.SimpleButton6.Text = "Delete"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(337, 314)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton2.TabIndex = 16
        Me.SimpleButton2.Text = "Find Task"
        '
        'TextEdit5
        '
        Me.TextEdit5.Location = New System.Drawing.Point(101, 317)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(206, 20)
        Me.TextEdit5.TabIndex = 15
        '
        'ListBoxControl2
        '
        Me.ListBoxControl2.Location = New System.Drawing.Point(101, 364)
        Me.ListBoxControl2.Name = "ListBoxControl2"
        Me.ListBoxControl2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBoxControl2.Size = New System.Drawing.Size(206, 131)
        Me.ListBoxControl2.TabIndex = 14
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(20, 520)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl13.TabIndex = 13
        Me.LabelControl13.Text = "LabelControl13"
        Me.LabelControl13.Visible = False
        '
        'cbAction
        '
        Me.cbAction.Location = New System.Drawing.Point(101, 190)
        Me.cbAction.Name = "cbAction"
        Me.cbAction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbAction.Properties.Items.AddRange(New Object() {"Insert", "Delete", "Update"})
        Me.cbAction.Size = New System.Drawing.Size(206, 20)
        Me.cbAction.TabIndex = 12
        '
        'cbType
        '
        Me.cbType.Location = New System.Drawing.Point(101, 278)
        Me.cbType.Name = "cbType"
        Me.cbType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbType.Size = New System.Drawing.Size(206, 20)
        Me.cbType.TabIndex = 11
        '
        'cbTable
        '
        Me.cbTable.Location = New System.Drawing.Point(101, 153)
        Me.cbTable.Name = "cbTable"
        Me.cbTable.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbTable.Size = New System.Drawing.Size(206, 20)
        Me.cbTable.TabIndex = 10
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(18, 281)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl12.TabIndex = 9
        Me.LabelControl12.Text = "Type"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(20, 193)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl11.TabIndex = 8
        Me.LabelControl11.Text = "Action"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(20, 156)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl10.TabIndex = 7
        Me.LabelControl10.Text = "Table Name"
        '
        'txtTrigName
        '
        Me.txtTrigName.Enabled = False
        Me.txtTrigName.Location = New System.Drawing.Point(101, 103)
        Me.txtTrigName.Name = "txtTrigName"
        Me.txtTrigName.Size = New System.Drawing.Size(206, 20)
        Me.txtTrigName.TabIndex = 6
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(20, 106)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl9.TabIndex = 5
        Me.LabelControl9.Text = "Trigger Name"
        '
        'txtEventName
        '
        Me.txtEventName.Location = New System.Drawing.Point(101, 58)
        Me.txtEventName.Name = "txtEventName"
        Me.txtEventName.Size = New System.Drawing.Size(206, 20)
        Me.txtEventName.TabIndex = 4
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(20, 61)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl8.TabIndex = 3
        Me.LabelControl8.Text = "EventName"
        '
        'grdEvents
        '
        Me.grdEvents.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdEvents.EmbeddedNavigator.Name = ""
        Me.grdEvents.Location = New System.Drawing.Point(0, 0)
        Me.grdEvents.MainView = Me.GridView1
        Me.grdEvents.Name = "grdEvents"
        Me.grdEvents.Size = New System.Drawing.Size(172, 361)
        Me.grdEvents.TabIndex = 0
        Me.grdEvents.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.grdEvents
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsSelection.UseIndicatorForSelection = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'frmEvents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(795, 618)
        Me.ControlBox = False
        Me.Controls.Add(Me.EventAdminPage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmEvents"
        Me.ShowInTaskbar = False
        CType(Me.EventAdminPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EventAdminPage.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtEventFind.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOrderMonitor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbTable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrigName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEventName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEvents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EventAdminPage As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEventFind As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grdEvents As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtEventName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTrigName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbAction As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbTable As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ListBoxControl2 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbOrderMonitor As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitterControl1 As DevExpress.XtraEditors.SplitterControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl

End Class
