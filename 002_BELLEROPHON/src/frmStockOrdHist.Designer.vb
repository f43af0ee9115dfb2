<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmStockOrdHist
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
        Me.spCMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.spCFilter = New DevExpress.XtraEditors.SplitContainerControl
        Me.chLBCustType = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.chLBRange = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.dtFrom = New DevExpress.XtraEditors.DateEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.dtTo = New DevExpress.XtraEditors.DateEdit
        Me.btnRefreshGrid = New DevExpress.XtraEditors.SimpleButton
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.grdOrders = New DevExpress.XtraGrid.GridControl
        Me.grdViewOrders = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCMain.SuspendLayout()
        CType(Me.spCFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCFilter.SuspendLayout()
        CType(Me.chLBCustType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLBRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spCMain
        '
        Me.spCMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCMain.Location = New System.Drawing.Point(0, 0)
        Me.spCMain.Name = "spCMain"
        '
        'spCMain.Panel1
        '
        Me.spCMain.Panel1.Controls.Add(Me.spCFilter)
        Me.spCMain.Panel1.Controls.Add(Me.TextEdit4)
        Me.spCMain.Panel1.Controls.Add(Me.dtFrom)
        Me.spCMain.Panel1.Controls.Add(Me.TextEdit3)
        Me.spCMain.Panel1.Controls.Add(Me.dtTo)
        Me.spCMain.Panel1.Controls.Add(Me.btnRefreshGrid)
        Me.spCMain.Panel1.Text = "Panel1"
        '
        'spCMain.Panel2
        '
        Me.spCMain.Panel2.Controls.Add(Me.SplitContainerControl1)
        Me.spCMain.Panel2.Text = "Panel2"
        Me.spCMain.Size = New System.Drawing.Size(757, 637)
        Me.spCMain.SplitterPosition = 169
        Me.spCMain.TabIndex = 0
        Me.spCMain.Text = "SplitContainerControl1"
        '
        'spCFilter
        '
        Me.spCFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCFilter.Horizontal = False
        Me.spCFilter.Location = New System.Drawing.Point(0, 0)
        Me.spCFilter.Name = "spCFilter"
        '
        'spCFilter.Panel1
        '
        Me.spCFilter.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCFilter.Panel1.Controls.Add(Me.chLBCustType)
        Me.spCFilter.Panel1.Controls.Add(Me.TextEdit2)
        Me.spCFilter.Panel1.Text = "Panel1"
        '
        'spCFilter.Panel2
        '
        Me.spCFilter.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCFilter.Panel2.Controls.Add(Me.chLBRange)
        Me.spCFilter.Panel2.Controls.Add(Me.TextEdit1)
        Me.spCFilter.Panel2.Text = "Panel2"
        Me.spCFilter.Size = New System.Drawing.Size(165, 534)
        Me.spCFilter.SplitterPosition = 249
        Me.spCFilter.TabIndex = 5
        Me.spCFilter.Text = "SplitContainerControl1"
        '
        'chLBCustType
        '
        Me.chLBCustType.CheckOnClick = True
        Me.chLBCustType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chLBCustType.Location = New System.Drawing.Point(0, 20)
        Me.chLBCustType.Name = "chLBCustType"
        Me.chLBCustType.Size = New System.Drawing.Size(165, 229)
        Me.chLBCustType.TabIndex = 1
        '
        'TextEdit2
        '
        Me.TextEdit2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit2.EditValue = "Filter By Customer Type"
        Me.TextEdit2.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.ReadOnly = True
        Me.TextEdit2.Size = New System.Drawing.Size(165, 20)
        Me.TextEdit2.TabIndex = 3
        '
        'chLBRange
        '
        Me.chLBRange.CheckOnClick = True
        Me.chLBRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chLBRange.Location = New System.Drawing.Point(0, 18)
        Me.chLBRange.Name = "chLBRange"
        Me.chLBRange.Size = New System.Drawing.Size(165, 261)
        Me.chLBRange.TabIndex = 0
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.EditValue = "Filter By Stock Range"
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(165, 18)
        Me.TextEdit1.TabIndex = 2
        '
        'TextEdit4
        '
        Me.TextEdit4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit4.EditValue = "Order From Date"
        Me.TextEdit4.Location = New System.Drawing.Point(0, 534)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit4.Properties.Appearance.Options.UseFont = True
        Me.TextEdit4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit4.Properties.ReadOnly = True
        Me.TextEdit4.Size = New System.Drawing.Size(165, 18)
        Me.TextEdit4.TabIndex = 6
        '
        'dtFrom
        '
        Me.dtFrom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtFrom.EditValue = Nothing
        Me.dtFrom.Location = New System.Drawing.Point(0, 552)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtFrom.Size = New System.Drawing.Size(165, 20)
        Me.dtFrom.TabIndex = 7
        '
        'TextEdit3
        '
        Me.TextEdit3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextEdit3.EditValue = "Order To Date"
        Me.TextEdit3.Location = New System.Drawing.Point(0, 572)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit3.Properties.ReadOnly = True
        Me.TextEdit3.Size = New System.Drawing.Size(165, 18)
        Me.TextEdit3.TabIndex = 3
        '
        'dtTo
        '
        Me.dtTo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtTo.EditValue = Nothing
        Me.dtTo.Location = New System.Drawing.Point(0, 590)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtTo.Size = New System.Drawing.Size(165, 20)
        Me.dtTo.TabIndex = 8
        '
        'btnRefreshGrid
        '
        Me.btnRefreshGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshGrid.Location = New System.Drawing.Point(0, 610)
        Me.btnRefreshGrid.Name = "btnRefreshGrid"
        Me.btnRefreshGrid.Size = New System.Drawing.Size(165, 23)
        Me.btnRefreshGrid.TabIndex = 4
        Me.btnRefreshGrid.Text = "Refresh Grid"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TextEdit6)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TextEdit5)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grdOrders)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(578, 633)
        Me.SplitContainerControl1.SplitterPosition = 40
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'TextEdit6
        '
        Me.TextEdit6.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit6.EditValue = "Total Order Quantity: "
        Me.TextEdit6.Location = New System.Drawing.Point(0, 18)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit6.Properties.ReadOnly = True
        Me.TextEdit6.Size = New System.Drawing.Size(578, 18)
        Me.TextEdit6.TabIndex = 1
        '
        'TextEdit5
        '
        Me.TextEdit5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit5.EditValue = "Orders of"
        Me.TextEdit5.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit5.Properties.ReadOnly = True
        Me.TextEdit5.Size = New System.Drawing.Size(578, 18)
        Me.TextEdit5.TabIndex = 0
        '
        'grdOrders
        '
        Me.grdOrders.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdOrders.EmbeddedNavigator
        '
        Me.grdOrders.EmbeddedNavigator.Name = ""
        Me.grdOrders.Location = New System.Drawing.Point(0, 0)
        Me.grdOrders.MainView = Me.grdViewOrders
        Me.grdOrders.Name = "grdOrders"
        Me.grdOrders.Size = New System.Drawing.Size(578, 587)
        Me.grdOrders.TabIndex = 0
        Me.grdOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewOrders})
        '
        'grdViewOrders
        '
        Me.grdViewOrders.GridControl = Me.grdOrders
        Me.grdViewOrders.Name = "grdViewOrders"
        Me.grdViewOrders.OptionsBehavior.Editable = False
        Me.grdViewOrders.OptionsView.ShowGroupPanel = False
        '
        'frmStockOrdHist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 637)
        Me.ControlBox = False
        Me.Controls.Add(Me.spCMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockOrdHist"
        Me.Text = "frmStockOrdHist"
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCMain.ResumeLayout(False)
        CType(Me.spCFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCFilter.ResumeLayout(False)
        CType(Me.chLBCustType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLBRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spCMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chLBCustType As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents chLBRange As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents btnRefreshGrid As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grdOrders As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewOrders As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents spCFilter As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
End Class
