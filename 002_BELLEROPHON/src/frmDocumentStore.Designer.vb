<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDocumentStore
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdDocHist = New DevExpress.XtraGrid.GridControl
        Me.grdDocsHistView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnView = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton
        Me.btnSearchCust = New DevExpress.XtraEditors.SimpleButton
        Me.btnSearchAll = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtRefNum = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.splCDocGrids = New DevExpress.XtraEditors.SplitContainerControl
        Me.grdDocs = New DevExpress.XtraGrid.GridControl
        Me.grdDocsView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.grdDocHist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDocsHistView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtRefNum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splCDocGrids, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splCDocGrids.SuspendLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDocsView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdDocHist
        '
        Me.grdDocHist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDocHist.Location = New System.Drawing.Point(0, 0)
        Me.grdDocHist.MainView = Me.grdDocsHistView
        Me.grdDocHist.Name = "grdDocHist"
        Me.grdDocHist.Size = New System.Drawing.Size(515, 355)
        Me.grdDocHist.TabIndex = 0
        Me.grdDocHist.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdDocsHistView})
        '
        'grdDocsHistView
        '
        Me.grdDocsHistView.GridControl = Me.grdDocHist
        Me.grdDocsHistView.Name = "grdDocsHistView"
        Me.grdDocsHistView.OptionsView.ShowGroupPanel = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnView)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnRemove)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnUpdate)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnAdd)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnSearchCust)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnSearchAll)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.splCDocGrids)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(729, 675)
        Me.SplitContainerControl1.SplitterPosition = 208
        Me.SplitContainerControl1.TabIndex = 2
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'btnView
        '
        Me.btnView.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnView.Location = New System.Drawing.Point(0, 137)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(208, 23)
        Me.btnView.TabIndex = 5
        Me.btnView.Text = "Save Copy Of Document"
        '
        'btnRemove
        '
        Me.btnRemove.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRemove.Location = New System.Drawing.Point(0, 114)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(208, 23)
        Me.btnRemove.TabIndex = 2
        Me.btnRemove.Text = "Remove Verison"
        '
        'btnUpdate
        '
        Me.btnUpdate.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnUpdate.Location = New System.Drawing.Point(0, 91)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(208, 23)
        Me.btnUpdate.TabIndex = 1
        Me.btnUpdate.Text = "Update"
        '
        'btnAdd
        '
        Me.btnAdd.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAdd.Location = New System.Drawing.Point(0, 68)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(208, 23)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Add"
        '
        'btnSearchCust
        '
        Me.btnSearchCust.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSearchCust.Location = New System.Drawing.Point(0, 45)
        Me.btnSearchCust.Name = "btnSearchCust"
        Me.btnSearchCust.Size = New System.Drawing.Size(208, 23)
        Me.btnSearchCust.TabIndex = 7
        Me.btnSearchCust.Text = "Document Cust Search"
        '
        'btnSearchAll
        '
        Me.btnSearchAll.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSearchAll.Location = New System.Drawing.Point(0, 22)
        Me.btnSearchAll.Name = "btnSearchAll"
        Me.btnSearchAll.Size = New System.Drawing.Size(208, 23)
        Me.btnSearchAll.TabIndex = 6
        Me.btnSearchAll.Text = "Document Search All"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.txtRefNum)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(208, 22)
        Me.PanelControl1.TabIndex = 8
        '
        'txtRefNum
        '
        Me.txtRefNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRefNum.Location = New System.Drawing.Point(54, 0)
        Me.txtRefNum.Name = "txtRefNum"
        Me.txtRefNum.Size = New System.Drawing.Size(154, 20)
        Me.txtRefNum.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(54, 22)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Ref Code"
        '
        'splCDocGrids
        '
        Me.splCDocGrids.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splCDocGrids.Horizontal = False
        Me.splCDocGrids.Location = New System.Drawing.Point(0, 0)
        Me.splCDocGrids.Name = "splCDocGrids"
        '
        'splCDocGrids.Panel1
        '
        Me.splCDocGrids.Panel1.Controls.Add(Me.grdDocs)
        Me.splCDocGrids.Panel1.Text = "Panel1"
        '
        'splCDocGrids.Panel2
        '
        Me.splCDocGrids.Panel2.Controls.Add(Me.grdDocHist)
        Me.splCDocGrids.Panel2.Text = "Panel2"
        Me.splCDocGrids.Size = New System.Drawing.Size(515, 675)
        Me.splCDocGrids.SplitterPosition = 314
        Me.splCDocGrids.TabIndex = 9
        Me.splCDocGrids.Text = "SplitContainerControl2"
        '
        'grdDocs
        '
        Me.grdDocs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDocs.Location = New System.Drawing.Point(0, 0)
        Me.grdDocs.MainView = Me.grdDocsView
        Me.grdDocs.Name = "grdDocs"
        Me.grdDocs.Size = New System.Drawing.Size(515, 314)
        Me.grdDocs.TabIndex = 0
        Me.grdDocs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdDocsView, Me.GridView1})
        '
        'grdDocsView
        '
        Me.grdDocsView.GridControl = Me.grdDocs
        Me.grdDocsView.Name = "grdDocsView"
        Me.grdDocsView.OptionsBehavior.Editable = False
        Me.grdDocsView.OptionsMenu.EnableGroupPanelMenu = False
        Me.grdDocsView.OptionsView.ShowGroupPanel = False
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.grdDocs
        Me.GridView1.Name = "GridView1"
        '
        'frmDocumentStore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 675)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDocumentStore"
        CType(Me.grdDocHist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDocsHistView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtRefNum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splCDocGrids, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splCDocGrids.ResumeLayout(False)
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDocsView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdDocHist As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdDocsHistView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRefNum As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSearchAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSearchCust As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents grdDocs As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdDocsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents splCDocGrids As DevExpress.XtraEditors.SplitContainerControl


End Class
