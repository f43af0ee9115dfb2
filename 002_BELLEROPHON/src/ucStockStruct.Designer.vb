<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucStockStruct
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.xScrollMain = New DevExpress.XtraEditors.XtraScrollableControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.txtCurrWorkLoad = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.workSize = New DevExpress.XtraEditors.ZoomTrackBarControl
        Me.btnSaveDimensions = New DevExpress.XtraEditors.SimpleButton
        Me.cbWorkType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnCoOrdGuide = New DevExpress.XtraEditors.SimpleButton
        Me.spCMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.xScKey = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pnlPopup = New DevExpress.XtraEditors.PanelControl
        Me.memSideKey = New DevExpress.XtraEditors.MemoEdit
        Me.btnRemSide = New DevExpress.XtraEditors.SimpleButton
        Me.btnNewSide = New DevExpress.XtraEditors.SimpleButton
        Me.grdStructure = New DevExpress.XtraGrid.GridControl
        Me.grdViewStructure = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.xScrollMain.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.txtCurrWorkLoad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.workSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.workSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbWorkType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCMain.SuspendLayout()
        Me.xScKey.SuspendLayout()
        CType(Me.pnlPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memSideKey.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdStructure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewStructure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xScrollMain
        '
        Me.xScrollMain.Controls.Add(Me.SplitContainerControl1)
        Me.xScrollMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xScrollMain.Location = New System.Drawing.Point(0, 0)
        Me.xScrollMain.Name = "xScrollMain"
        Me.xScrollMain.Size = New System.Drawing.Size(933, 307)
        Me.xScrollMain.TabIndex = 0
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtCurrWorkLoad)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.workSize)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnSaveDimensions)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cbWorkType)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnCoOrdGuide)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.spCMain)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(933, 307)
        Me.SplitContainerControl1.SplitterPosition = 26
        Me.SplitContainerControl1.TabIndex = 2
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'txtCurrWorkLoad
        '
        Me.txtCurrWorkLoad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCurrWorkLoad.Location = New System.Drawing.Point(262, 0)
        Me.txtCurrWorkLoad.Name = "txtCurrWorkLoad"
        Me.txtCurrWorkLoad.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.txtCurrWorkLoad.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCurrWorkLoad.Properties.Appearance.Options.UseBackColor = True
        Me.txtCurrWorkLoad.Properties.Appearance.Options.UseFont = True
        Me.txtCurrWorkLoad.Properties.ReadOnly = True
        Me.txtCurrWorkLoad.Size = New System.Drawing.Size(339, 20)
        Me.txtCurrWorkLoad.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Right
        Me.LabelControl1.Location = New System.Drawing.Point(601, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl1.TabIndex = 6
        Me.LabelControl1.Text = "Line Thickness     "
        Me.LabelControl1.Visible = False
        '
        'workSize
        '
        Me.workSize.Dock = System.Windows.Forms.DockStyle.Right
        Me.workSize.EditValue = 2
        Me.workSize.Location = New System.Drawing.Point(698, 0)
        Me.workSize.Name = "workSize"
        Me.workSize.Properties.LargeChange = 1
        Me.workSize.Properties.Minimum = 2
        Me.workSize.Properties.ScrollThumbStyle = DevExpress.XtraEditors.Repository.ScrollThumbStyle.ArrowDownRight
        Me.workSize.Size = New System.Drawing.Size(104, 18)
        Me.workSize.TabIndex = 5
        Me.workSize.Value = 2
        Me.workSize.Visible = False
        '
        'btnSaveDimensions
        '
        Me.btnSaveDimensions.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSaveDimensions.Location = New System.Drawing.Point(131, 0)
        Me.btnSaveDimensions.Name = "btnSaveDimensions"
        Me.btnSaveDimensions.Size = New System.Drawing.Size(131, 26)
        Me.btnSaveDimensions.TabIndex = 2
        Me.btnSaveDimensions.Text = "Set Dimensions"
        '
        'cbWorkType
        '
        Me.cbWorkType.Dock = System.Windows.Forms.DockStyle.Left
        Me.cbWorkType.Location = New System.Drawing.Point(0, 0)
        Me.cbWorkType.Name = "cbWorkType"
        Me.cbWorkType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbWorkType.Size = New System.Drawing.Size(131, 20)
        Me.cbWorkType.TabIndex = 0
        '
        'btnCoOrdGuide
        '
        Me.btnCoOrdGuide.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCoOrdGuide.Location = New System.Drawing.Point(802, 0)
        Me.btnCoOrdGuide.Name = "btnCoOrdGuide"
        Me.btnCoOrdGuide.Size = New System.Drawing.Size(131, 26)
        Me.btnCoOrdGuide.TabIndex = 4
        Me.btnCoOrdGuide.Text = "CoOrdinate Guidance"
        '
        'spCMain
        '
        Me.spCMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCMain.Location = New System.Drawing.Point(0, 0)
        Me.spCMain.Name = "spCMain"
        '
        'spCMain.Panel1
        '
        Me.spCMain.Panel1.Controls.Add(Me.xScKey)
        Me.spCMain.Panel1.Controls.Add(Me.btnRemSide)
        Me.spCMain.Panel1.Controls.Add(Me.btnNewSide)
        Me.spCMain.Panel1.Text = "Panel1"
        '
        'spCMain.Panel2
        '
        Me.spCMain.Panel2.Controls.Add(Me.grdStructure)
        Me.spCMain.Panel2.Text = "Panel2"
        Me.spCMain.Size = New System.Drawing.Size(933, 275)
        Me.spCMain.SplitterPosition = 137
        Me.spCMain.TabIndex = 1
        Me.spCMain.Text = "SplitContainerControl1"
        '
        'xScKey
        '
        Me.xScKey.Controls.Add(Me.pnlPopup)
        Me.xScKey.Controls.Add(Me.memSideKey)
        Me.xScKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xScKey.Location = New System.Drawing.Point(0, 46)
        Me.xScKey.Name = "xScKey"
        Me.xScKey.Size = New System.Drawing.Size(137, 229)
        Me.xScKey.TabIndex = 3
        Me.xScKey.Visible = False
        '
        'pnlPopup
        '
        Me.pnlPopup.Location = New System.Drawing.Point(86, 121)
        Me.pnlPopup.Name = "pnlPopup"
        Me.pnlPopup.Size = New System.Drawing.Size(29, 14)
        Me.pnlPopup.TabIndex = 2
        Me.pnlPopup.Visible = False
        '
        'memSideKey
        '
        Me.memSideKey.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.memSideKey.EditValue = "Side 1 - Left" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Side 2 - Front" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Side 3 - Right" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Side 4" & _
            " - Back" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Side 5 - Base" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Side 6 - Top"
        Me.memSideKey.Location = New System.Drawing.Point(0, 150)
        Me.memSideKey.Name = "memSideKey"
        Me.memSideKey.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.memSideKey.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.memSideKey.Properties.Appearance.Options.UseBackColor = True
        Me.memSideKey.Properties.Appearance.Options.UseFont = True
        Me.memSideKey.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.memSideKey.Properties.ReadOnly = True
        Me.memSideKey.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.memSideKey.Size = New System.Drawing.Size(137, 79)
        Me.memSideKey.TabIndex = 0
        '
        'btnRemSide
        '
        Me.btnRemSide.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRemSide.Enabled = False
        Me.btnRemSide.Location = New System.Drawing.Point(0, 23)
        Me.btnRemSide.Name = "btnRemSide"
        Me.btnRemSide.Size = New System.Drawing.Size(137, 23)
        Me.btnRemSide.TabIndex = 1
        Me.btnRemSide.Text = "Remove Selected Side"
        '
        'btnNewSide
        '
        Me.btnNewSide.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnNewSide.Enabled = False
        Me.btnNewSide.Location = New System.Drawing.Point(0, 0)
        Me.btnNewSide.Name = "btnNewSide"
        Me.btnNewSide.Size = New System.Drawing.Size(137, 23)
        Me.btnNewSide.TabIndex = 0
        Me.btnNewSide.Text = "Add New Side"
        '
        'grdStructure
        '
        Me.grdStructure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStructure.Enabled = False
        Me.grdStructure.Location = New System.Drawing.Point(0, 0)
        Me.grdStructure.MainView = Me.grdViewStructure
        Me.grdStructure.Name = "grdStructure"
        Me.grdStructure.Size = New System.Drawing.Size(790, 275)
        Me.grdStructure.TabIndex = 0
        Me.grdStructure.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewStructure})
        '
        'grdViewStructure
        '
        Me.grdViewStructure.GridControl = Me.grdStructure
        Me.grdViewStructure.Name = "grdViewStructure"
        Me.grdViewStructure.OptionsCustomization.AllowColumnMoving = False
        Me.grdViewStructure.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grdViewStructure.OptionsView.ShowGroupPanel = False
        '
        'ucStockStruct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xScrollMain)
        Me.Name = "ucStockStruct"
        Me.Size = New System.Drawing.Size(933, 307)
        Me.xScrollMain.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.txtCurrWorkLoad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.workSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.workSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbWorkType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCMain.ResumeLayout(False)
        Me.xScKey.ResumeLayout(False)
        CType(Me.pnlPopup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memSideKey.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdStructure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewStructure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xScrollMain As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents grdStructure As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewStructure As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnNewSide As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemSide As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents cbWorkType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnSaveDimensions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCurrWorkLoad As DevExpress.XtraEditors.TextEdit
    Friend WithEvents xScKey As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents memSideKey As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents spCMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents pnlPopup As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnCoOrdGuide As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents workSize As DevExpress.XtraEditors.ZoomTrackBarControl

End Class
