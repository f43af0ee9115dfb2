Partial Class frmIntakeAnalysisAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.colTextCol = New DevExpress.XtraEditors.ColorEdit()
        Me.colBGCol = New DevExpress.XtraEditors.ColorEdit()
        Me.CheckEdit5 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtCostType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.lbLvl1 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.chEditLvl7 = New DevExpress.XtraEditors.CheckEdit()
        Me.lbLvl2 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.chEditLvl6 = New DevExpress.XtraEditors.CheckEdit()
        Me.chEditLvl5 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chEditLvl4 = New DevExpress.XtraEditors.CheckEdit()
        Me.lbLvl3 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.chEditLvl3 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.chEditLvl2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chEditLvl1 = New DevExpress.XtraEditors.CheckEdit()
        Me.lbLvl4 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.CheckedListBoxControl1 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtColName = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.txtColType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.lbLvl5 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lbLvl6 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.chLBInvField = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton()
        Me.lbLvl7 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.btnDel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cbOperator = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.chBOwn = New DevExpress.XtraEditors.CheckEdit()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lbCustTypes = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.cbDivision = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnUpdateGroup = New DevExpress.XtraEditors.SimpleButton()
        Me.cbGrouping = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnAddGroup = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.grdDivisions = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tbReportFields = New DevExpress.XtraTab.XtraTabPage()
        Me.tbFieldOrder = New DevExpress.XtraTab.XtraTabPage()
        Me.lbDivisionOrder = New DevExpress.XtraEditors.ListBoxControl()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl3 = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.colTextCol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colBGCol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCostType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbLvl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chEditLvl7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbLvl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chEditLvl6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chEditLvl5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chEditLvl4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbLvl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chEditLvl3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chEditLvl2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chEditLvl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbLvl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbLvl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.lbLvl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLBInvField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbLvl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOperator.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chBOwn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbDivision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbGrouping.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDivisions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tbReportFields.SuspendLayout()
        Me.tbFieldOrder.SuspendLayout()
        CType(Me.lbDivisionOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 105)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl9)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl8)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.colTextCol)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.colBGCol)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.CheckEdit5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtCostType)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.CheckEdit4)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.CheckEdit3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lbLvl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SimpleButton4)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chEditLvl7)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lbLvl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chEditLvl6)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chEditLvl5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.CheckEdit2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chEditLvl4)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lbLvl3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chEditLvl3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.CheckEdit1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chEditLvl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chEditLvl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lbLvl4)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl16)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.CheckedListBoxControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl4)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtColName)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SimpleButton3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtColType)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SimpleButton2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl7)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lbLvl5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SimpleButton1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lbLvl6)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.chLBInvField)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnClear)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lbLvl7)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnDel)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnUpdate)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnAdd)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl6)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cbOperator)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.TextEdit3)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(816, 575)
        Me.SplitContainerControl1.SplitterPosition = 693
        Me.SplitContainerControl1.TabIndex = 12
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(242, 477)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl9.TabIndex = 53
        Me.LabelControl9.Text = "Column Text Colour"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(2, 477)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(128, 13)
        Me.LabelControl8.TabIndex = 52
        Me.LabelControl8.Text = "Column Background Colour"
        '
        'colTextCol
        '
        Me.colTextCol.EditValue = System.Drawing.Color.Empty
        Me.colTextCol.Location = New System.Drawing.Point(341, 474)
        Me.colTextCol.Name = "colTextCol"
        Me.colTextCol.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.colTextCol.Size = New System.Drawing.Size(100, 20)
        Me.colTextCol.TabIndex = 51
        '
        'colBGCol
        '
        Me.colBGCol.EditValue = System.Drawing.Color.Empty
        Me.colBGCol.Location = New System.Drawing.Point(134, 474)
        Me.colBGCol.Name = "colBGCol"
        Me.colBGCol.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.colBGCol.Size = New System.Drawing.Size(100, 20)
        Me.colBGCol.TabIndex = 50
        '
        'CheckEdit5
        '
        Me.CheckEdit5.Location = New System.Drawing.Point(310, 432)
        Me.CheckEdit5.Name = "CheckEdit5"
        Me.CheckEdit5.Properties.Caption = "Add column total to overall total box"
        Me.CheckEdit5.Size = New System.Drawing.Size(212, 19)
        Me.CheckEdit5.TabIndex = 49
        '
        'txtCostType
        '
        Me.txtCostType.Location = New System.Drawing.Point(323, 51)
        Me.txtCostType.Name = "txtCostType"
        Me.txtCostType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCostType.Properties.Items.AddRange(New Object() {"", "Cost", "Discount", "List Price"})
        Me.txtCostType.Size = New System.Drawing.Size(199, 20)
        Me.txtCostType.TabIndex = 48
        Me.txtCostType.Visible = False
        '
        'CheckEdit4
        '
        Me.CheckEdit4.Location = New System.Drawing.Point(310, 408)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Caption = "Add Difference Column"
        Me.CheckEdit4.Size = New System.Drawing.Size(131, 19)
        Me.CheckEdit4.TabIndex = 47
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(564, 100)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Caption = "Order Status"
        Me.CheckEdit3.Size = New System.Drawing.Size(90, 19)
        Me.CheckEdit3.TabIndex = 46
        '
        'lbLvl1
        '
        Me.lbLvl1.CheckOnClick = True
        Me.lbLvl1.Location = New System.Drawing.Point(-1, 132)
        Me.lbLvl1.Name = "lbLvl1"
        Me.lbLvl1.Size = New System.Drawing.Size(75, 149)
        Me.lbLvl1.TabIndex = 37
        Me.lbLvl1.Visible = False
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(404, 500)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(87, 23)
        Me.SimpleButton4.TabIndex = 19
        Me.SimpleButton4.Text = "Generate SQL"
        '
        'chEditLvl7
        '
        Me.chEditLvl7.Location = New System.Drawing.Point(483, 100)
        Me.chEditLvl7.Name = "chEditLvl7"
        Me.chEditLvl7.Properties.Caption = "7"
        Me.chEditLvl7.Size = New System.Drawing.Size(75, 19)
        Me.chEditLvl7.TabIndex = 45
        '
        'lbLvl2
        '
        Me.lbLvl2.CheckOnClick = True
        Me.lbLvl2.Location = New System.Drawing.Point(80, 132)
        Me.lbLvl2.Name = "lbLvl2"
        Me.lbLvl2.Size = New System.Drawing.Size(75, 149)
        Me.lbLvl2.TabIndex = 36
        Me.lbLvl2.Visible = False
        '
        'chEditLvl6
        '
        Me.chEditLvl6.Location = New System.Drawing.Point(402, 100)
        Me.chEditLvl6.Name = "chEditLvl6"
        Me.chEditLvl6.Properties.Caption = "6"
        Me.chEditLvl6.Size = New System.Drawing.Size(75, 19)
        Me.chEditLvl6.TabIndex = 44
        '
        'chEditLvl5
        '
        Me.chEditLvl5.Location = New System.Drawing.Point(321, 100)
        Me.chEditLvl5.Name = "chEditLvl5"
        Me.chEditLvl5.Properties.Caption = "5"
        Me.chEditLvl5.Size = New System.Drawing.Size(75, 19)
        Me.chEditLvl5.TabIndex = 43
        '
        'CheckEdit2
        '
        Me.CheckEdit2.Location = New System.Drawing.Point(310, 384)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Caption = "Add Last Year's Results"
        Me.CheckEdit2.Size = New System.Drawing.Size(149, 19)
        Me.CheckEdit2.TabIndex = 21
        '
        'chEditLvl4
        '
        Me.chEditLvl4.Location = New System.Drawing.Point(240, 100)
        Me.chEditLvl4.Name = "chEditLvl4"
        Me.chEditLvl4.Properties.Caption = "4"
        Me.chEditLvl4.Size = New System.Drawing.Size(75, 19)
        Me.chEditLvl4.TabIndex = 42
        '
        'lbLvl3
        '
        Me.lbLvl3.CheckOnClick = True
        Me.lbLvl3.Location = New System.Drawing.Point(161, 132)
        Me.lbLvl3.Name = "lbLvl3"
        Me.lbLvl3.Size = New System.Drawing.Size(75, 149)
        Me.lbLvl3.TabIndex = 35
        Me.lbLvl3.Visible = False
        '
        'chEditLvl3
        '
        Me.chEditLvl3.Location = New System.Drawing.Point(159, 100)
        Me.chEditLvl3.Name = "chEditLvl3"
        Me.chEditLvl3.Properties.Caption = "3"
        Me.chEditLvl3.Size = New System.Drawing.Size(75, 19)
        Me.chEditLvl3.TabIndex = 41
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(310, 360)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = "Total Field"
        Me.CheckEdit1.Size = New System.Drawing.Size(75, 19)
        Me.CheckEdit1.TabIndex = 20
        '
        'chEditLvl2
        '
        Me.chEditLvl2.Location = New System.Drawing.Point(78, 100)
        Me.chEditLvl2.Name = "chEditLvl2"
        Me.chEditLvl2.Properties.Caption = "2"
        Me.chEditLvl2.Size = New System.Drawing.Size(75, 19)
        Me.chEditLvl2.TabIndex = 40
        '
        'chEditLvl1
        '
        Me.chEditLvl1.Location = New System.Drawing.Point(-1, 100)
        Me.chEditLvl1.Name = "chEditLvl1"
        Me.chEditLvl1.Properties.Caption = "1"
        Me.chEditLvl1.Size = New System.Drawing.Size(75, 19)
        Me.chEditLvl1.TabIndex = 39
        '
        'lbLvl4
        '
        Me.lbLvl4.CheckOnClick = True
        Me.lbLvl4.Location = New System.Drawing.Point(242, 132)
        Me.lbLvl4.Name = "lbLvl4"
        Me.lbLvl4.Size = New System.Drawing.Size(75, 149)
        Me.lbLvl4.TabIndex = 34
        Me.lbLvl4.Visible = False
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(1, 81)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(130, 13)
        Me.LabelControl16.TabIndex = 38
        Me.LabelControl16.Text = "Order Type Levels Filter By"
        '
        'CheckedListBoxControl1
        '
        Me.CheckedListBoxControl1.CheckOnClick = True
        Me.CheckedListBoxControl1.Location = New System.Drawing.Point(566, 132)
        Me.CheckedListBoxControl1.Name = "CheckedListBoxControl1"
        Me.CheckedListBoxControl1.Size = New System.Drawing.Size(103, 149)
        Me.CheckedListBoxControl1.TabIndex = 30
        Me.CheckedListBoxControl1.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(1, 20)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Column Name"
        '
        'txtColName
        '
        Me.txtColName.Location = New System.Drawing.Point(95, 17)
        Me.txtColName.Name = "txtColName"
        Me.txtColName.Size = New System.Drawing.Size(199, 20)
        Me.txtColName.TabIndex = 1
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(242, 500)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton3.TabIndex = 18
        Me.SimpleButton3.Text = "Clear Formula"
        '
        'txtColType
        '
        Me.txtColType.Location = New System.Drawing.Point(95, 51)
        Me.txtColType.Name = "txtColType"
        Me.txtColType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtColType.Properties.Items.AddRange(New Object() {"", "COST OF SALE", "FINANCIAL", "STATISTICAL"})
        Me.txtColType.Size = New System.Drawing.Size(200, 20)
        Me.txtColType.TabIndex = 7
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(577, 298)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton2.TabIndex = 17
        Me.SimpleButton2.Text = "Add Operator"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(1, 54)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl7.TabIndex = 6
        Me.LabelControl7.Text = "Column Type"
        '
        'lbLvl5
        '
        Me.lbLvl5.CheckOnClick = True
        Me.lbLvl5.Location = New System.Drawing.Point(323, 132)
        Me.lbLvl5.Name = "lbLvl5"
        Me.lbLvl5.Size = New System.Drawing.Size(75, 149)
        Me.lbLvl5.TabIndex = 33
        Me.lbLvl5.Visible = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(312, 298)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton1.TabIndex = 16
        Me.SimpleButton1.Text = "Add Field"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 534)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(693, 41)
        Me.XtraScrollableControl1.TabIndex = 15
        '
        'LabelControl3
        '
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "LabelControl3"
        Me.LabelControl3.Visible = False
        '
        'lbLvl6
        '
        Me.lbLvl6.CheckOnClick = True
        Me.lbLvl6.Location = New System.Drawing.Point(404, 132)
        Me.lbLvl6.Name = "lbLvl6"
        Me.lbLvl6.Size = New System.Drawing.Size(75, 149)
        Me.lbLvl6.TabIndex = 32
        Me.lbLvl6.Visible = False
        '
        'chLBInvField
        '
        Me.chLBInvField.Location = New System.Drawing.Point(99, 298)
        Me.chLBInvField.Name = "chLBInvField"
        Me.chLBInvField.Size = New System.Drawing.Size(198, 152)
        Me.chLBInvField.TabIndex = 14
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(323, 500)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 13
        Me.btnClear.Text = "Reset Screen"
        '
        'lbLvl7
        '
        Me.lbLvl7.CheckOnClick = True
        Me.lbLvl7.Location = New System.Drawing.Point(485, 132)
        Me.lbLvl7.Name = "lbLvl7"
        Me.lbLvl7.Size = New System.Drawing.Size(75, 149)
        Me.lbLvl7.TabIndex = 31
        Me.lbLvl7.Visible = False
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(161, 500)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(75, 23)
        Me.btnDel.TabIndex = 11
        Me.btnDel.Text = "Delete"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(80, 500)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 10
        Me.btnUpdate.Text = "Update"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(-1, 501)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 9
        Me.btnAdd.Text = "Add"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(1, 298)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "Invoice Field"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(414, 304)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "Operator"
        '
        'cbOperator
        '
        Me.cbOperator.Location = New System.Drawing.Point(468, 301)
        Me.cbOperator.Name = "cbOperator"
        Me.cbOperator.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbOperator.Properties.Items.AddRange(New Object() {"", "ADD", "SUBTRACT", "MULTIPLY", "DIVIDE", "PERCENTAGE"})
        Me.cbOperator.Size = New System.Drawing.Size(93, 20)
        Me.cbOperator.TabIndex = 5
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 20)
        Me.GridControl1.MainView = Me.GridView2
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(117, 555)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControl1
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'TextEdit3
        '
        Me.TextEdit3.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit3.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(117, 20)
        Me.TextEdit3.TabIndex = 1
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GridControl2)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(816, 105)
        Me.SplitContainerControl2.SplitterPosition = 693
        Me.SplitContainerControl2.TabIndex = 17
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.chBOwn)
        Me.PanelControl1.Controls.Add(Me.SimpleButton5)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.lbCustTypes)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.cbDivision)
        Me.PanelControl1.Controls.Add(Me.btnUpdateGroup)
        Me.PanelControl1.Controls.Add(Me.cbGrouping)
        Me.PanelControl1.Controls.Add(Me.btnAddGroup)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(693, 105)
        Me.PanelControl1.TabIndex = 20
        '
        'chBOwn
        '
        Me.chBOwn.Location = New System.Drawing.Point(4, 86)
        Me.chBOwn.Name = "chBOwn"
        Me.chBOwn.Properties.Caption = "Create own field formulae"
        Me.chBOwn.Size = New System.Drawing.Size(175, 19)
        Me.chBOwn.TabIndex = 20
        Me.chBOwn.Visible = False
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(167, 63)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(98, 23)
        Me.SimpleButton5.TabIndex = 19
        Me.SimpleButton5.Text = "Copy Fields From"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(14, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl1.TabIndex = 13
        Me.LabelControl1.Text = "Division"
        '
        'lbCustTypes
        '
        Me.lbCustTypes.Location = New System.Drawing.Point(337, 6)
        Me.lbCustTypes.Name = "lbCustTypes"
        Me.lbCustTypes.Size = New System.Drawing.Size(324, 81)
        Me.lbCustTypes.TabIndex = 18
        Me.lbCustTypes.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(14, 38)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl2.TabIndex = 15
        Me.LabelControl2.Text = "Associate By"
        '
        'cbDivision
        '
        Me.cbDivision.Location = New System.Drawing.Point(103, 9)
        Me.cbDivision.Name = "cbDivision"
        Me.cbDivision.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbDivision.Size = New System.Drawing.Size(198, 20)
        Me.cbDivision.TabIndex = 14
        '
        'btnUpdateGroup
        '
        Me.btnUpdateGroup.Location = New System.Drawing.Point(85, 64)
        Me.btnUpdateGroup.Name = "btnUpdateGroup"
        Me.btnUpdateGroup.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdateGroup.TabIndex = 17
        Me.btnUpdateGroup.Text = "Update"
        '
        'cbGrouping
        '
        Me.cbGrouping.Location = New System.Drawing.Point(103, 38)
        Me.cbGrouping.Name = "cbGrouping"
        Me.cbGrouping.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbGrouping.Properties.Items.AddRange(New Object() {"", "Customer Type", "Sales Outlet"})
        Me.cbGrouping.Size = New System.Drawing.Size(198, 20)
        Me.cbGrouping.TabIndex = 16
        '
        'btnAddGroup
        '
        Me.btnAddGroup.Location = New System.Drawing.Point(4, 64)
        Me.btnAddGroup.Name = "btnAddGroup"
        Me.btnAddGroup.Size = New System.Drawing.Size(75, 23)
        Me.btnAddGroup.TabIndex = 14
        Me.btnAddGroup.Text = "Add"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.grdDivisions
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(117, 105)
        Me.GridControl2.TabIndex = 0
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdDivisions})
        '
        'grdDivisions
        '
        Me.grdDivisions.GridControl = Me.GridControl2
        Me.grdDivisions.Name = "grdDivisions"
        Me.grdDivisions.OptionsBehavior.Editable = False
        Me.grdDivisions.OptionsView.ColumnAutoWidth = False
        Me.grdDivisions.OptionsView.ShowGroupPanel = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.SplitContainerControl2)
        Me.PanelControl2.Controls.Add(Me.SplitContainerControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(816, 680)
        Me.PanelControl2.TabIndex = 18
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.LookAndFeel.SkinName = "Money Twins"
        Me.XtraTabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tbReportFields
        Me.XtraTabControl1.Size = New System.Drawing.Size(825, 710)
        Me.XtraTabControl1.TabIndex = 19
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbReportFields, Me.tbFieldOrder})
        '
        'tbReportFields
        '
        Me.tbReportFields.Controls.Add(Me.PanelControl2)
        Me.tbReportFields.Name = "tbReportFields"
        Me.tbReportFields.Size = New System.Drawing.Size(816, 680)
        Me.tbReportFields.Text = "Report Fields"
        '
        'tbFieldOrder
        '
        Me.tbFieldOrder.Controls.Add(Me.lbDivisionOrder)
        Me.tbFieldOrder.Controls.Add(Me.TextEdit2)
        Me.tbFieldOrder.Controls.Add(Me.SimpleButton8)
        Me.tbFieldOrder.Controls.Add(Me.SimpleButton7)
        Me.tbFieldOrder.Controls.Add(Me.SimpleButton6)
        Me.tbFieldOrder.Controls.Add(Me.GridControl3)
        Me.tbFieldOrder.Controls.Add(Me.TextEdit1)
        Me.tbFieldOrder.Name = "tbFieldOrder"
        Me.tbFieldOrder.Size = New System.Drawing.Size(816, 680)
        Me.tbFieldOrder.Text = "Field Order"
        '
        'lbDivisionOrder
        '
        Me.lbDivisionOrder.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbDivisionOrder.Location = New System.Drawing.Point(0, 179)
        Me.lbDivisionOrder.Name = "lbDivisionOrder"
        Me.lbDivisionOrder.Size = New System.Drawing.Size(816, 244)
        Me.lbDivisionOrder.TabIndex = 3
        '
        'TextEdit2
        '
        Me.TextEdit2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit2.EditValue = "Click on a division to move it up and down by using the buttons below."
        Me.TextEdit2.Location = New System.Drawing.Point(0, 159)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit2.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.White
        Me.TextEdit2.Properties.AppearanceReadOnly.BackColor2 = System.Drawing.Color.White
        Me.TextEdit2.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.TextEdit2.Properties.ReadOnly = True
        Me.TextEdit2.Size = New System.Drawing.Size(816, 20)
        Me.TextEdit2.TabIndex = 7
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Location = New System.Drawing.Point(0, 429)
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton8.TabIndex = 6
        Me.SimpleButton8.Text = "Move Up"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Location = New System.Drawing.Point(81, 429)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton7.TabIndex = 5
        Me.SimpleButton7.Text = "Move Down"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(162, 429)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton6.TabIndex = 4
        Me.SimpleButton6.Text = "Save Order"
        '
        'GridControl3
        '
        Me.GridControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridControl3.Location = New System.Drawing.Point(0, 20)
        Me.GridControl3.LookAndFeel.SkinName = "Money Twins"
        Me.GridControl3.MainView = Me.GridView3
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.Size = New System.Drawing.Size(816, 139)
        Me.GridControl3.TabIndex = 0
        Me.GridControl3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridControl3
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.EditValue = "Drag the fields into the order you wish to view them."
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.White
        Me.TextEdit1.Properties.AppearanceReadOnly.BackColor2 = System.Drawing.Color.White
        Me.TextEdit1.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(816, 20)
        Me.TextEdit1.TabIndex = 1
        '
        'frmIntakeAnalysisAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 710)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmIntakeAnalysisAdmin"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.colTextCol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colBGCol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCostType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbLvl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chEditLvl7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbLvl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chEditLvl6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chEditLvl5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chEditLvl4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbLvl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chEditLvl3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chEditLvl2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chEditLvl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbLvl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbLvl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.lbLvl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLBInvField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbLvl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOperator.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chBOwn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbDivision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbGrouping.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDivisions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tbReportFields.ResumeLayout(False)
        Me.tbFieldOrder.ResumeLayout(False)
        CType(Me.lbDivisionOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
