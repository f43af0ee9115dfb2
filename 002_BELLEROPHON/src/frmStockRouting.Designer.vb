<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockRouting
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
        Me.tcMain = New DevExpress.XtraTab.XtraTabControl
        Me.tbRouting = New DevExpress.XtraTab.XtraTabPage
        Me.spCRouting = New DevExpress.XtraEditors.SplitContainerControl
        Me.spCRoutes = New DevExpress.XtraEditors.SplitContainerControl
        Me.grdRouting = New DevExpress.XtraGrid.GridControl
        Me.grdViewRouting = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btRouteRemItemRoute = New DevExpress.XtraEditors.SimpleButton
        Me.spCRouteOrder = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnRouteUp = New DevExpress.XtraEditors.SimpleButton
        Me.btnRouteDown = New DevExpress.XtraEditors.SimpleButton
        Me.txtRouteHeader = New DevExpress.XtraEditors.TextEdit
        Me.grdRouting2 = New DevExpress.XtraGrid.GridControl
        Me.grdViewRouting2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnRouteAddItemRoute = New DevExpress.XtraEditors.SimpleButton
        CType(Me.tcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcMain.SuspendLayout()
        Me.tbRouting.SuspendLayout()
        CType(Me.spCRouting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCRouting.SuspendLayout()
        CType(Me.spCRoutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCRoutes.SuspendLayout()
        CType(Me.grdRouting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewRouting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCRouteOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCRouteOrder.SuspendLayout()
        CType(Me.txtRouteHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRouting2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewRouting2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedTabPage = Me.tbRouting
        Me.tcMain.Size = New System.Drawing.Size(841, 718)
        Me.tcMain.TabIndex = 15
        Me.tcMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbRouting})
        '
        'tbRouting
        '
        Me.tbRouting.Controls.Add(Me.spCRouting)
        Me.tbRouting.Name = "tbRouting"
        Me.tbRouting.Size = New System.Drawing.Size(832, 687)
        Me.tbRouting.Text = "Routing"
        '
        'spCRouting
        '
        Me.spCRouting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCRouting.Horizontal = False
        Me.spCRouting.Location = New System.Drawing.Point(0, 0)
        Me.spCRouting.Name = "spCRouting"
        '
        'spCRouting.Panel1
        '
        Me.spCRouting.Panel1.Controls.Add(Me.spCRoutes)
        Me.spCRouting.Panel1.Controls.Add(Me.txtRouteHeader)
        Me.spCRouting.Panel1.Text = "Panel1"
        '
        'spCRouting.Panel2
        '
        Me.spCRouting.Panel2.Controls.Add(Me.grdRouting2)
        Me.spCRouting.Panel2.Controls.Add(Me.btnRouteAddItemRoute)
        Me.spCRouting.Panel2.Text = "Panel2"
        Me.spCRouting.Size = New System.Drawing.Size(832, 687)
        Me.spCRouting.SplitterPosition = 292
        Me.spCRouting.TabIndex = 0
        Me.spCRouting.Text = "SplitContainerControl2"
        '
        'spCRoutes
        '
        Me.spCRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCRoutes.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.spCRoutes.Location = New System.Drawing.Point(0, 20)
        Me.spCRoutes.Name = "spCRoutes"
        '
        'spCRoutes.Panel1
        '
        Me.spCRoutes.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCRoutes.Panel1.Controls.Add(Me.grdRouting)
        Me.spCRoutes.Panel1.Controls.Add(Me.btRouteRemItemRoute)
        Me.spCRoutes.Panel1.Text = "Panel1"
        '
        'spCRoutes.Panel2
        '
        Me.spCRoutes.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCRoutes.Panel2.Controls.Add(Me.spCRouteOrder)
        Me.spCRoutes.Panel2.Text = "Panel2"
        Me.spCRoutes.Size = New System.Drawing.Size(828, 268)
        Me.spCRoutes.SplitterPosition = 797
        Me.spCRoutes.TabIndex = 3
        Me.spCRoutes.Text = "SplitContainerControl2"
        '
        'grdRouting
        '
        Me.grdRouting.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.grdRouting.EmbeddedNavigator.Name = ""
        Me.grdRouting.Location = New System.Drawing.Point(0, 0)
        Me.grdRouting.MainView = Me.grdViewRouting
        Me.grdRouting.Name = "grdRouting"
        Me.grdRouting.Size = New System.Drawing.Size(797, 245)
        Me.grdRouting.TabIndex = 1
        Me.grdRouting.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewRouting, Me.GridView2})
        '
        'grdViewRouting
        '
        Me.grdViewRouting.GridControl = Me.grdRouting
        Me.grdViewRouting.Name = "grdViewRouting"
        Me.grdViewRouting.OptionsCustomization.AllowColumnMoving = False
        Me.grdViewRouting.OptionsCustomization.AllowFilter = False
        Me.grdViewRouting.OptionsCustomization.AllowGroup = False
        Me.grdViewRouting.OptionsCustomization.AllowSort = False
        Me.grdViewRouting.OptionsView.ShowGroupPanel = False
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.grdRouting
        Me.GridView2.Name = "GridView2"
        '
        'btRouteRemItemRoute
        '
        Me.btRouteRemItemRoute.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btRouteRemItemRoute.Location = New System.Drawing.Point(0, 245)
        Me.btRouteRemItemRoute.Name = "btRouteRemItemRoute"
        Me.btRouteRemItemRoute.Size = New System.Drawing.Size(797, 23)
        Me.btRouteRemItemRoute.TabIndex = 2
        Me.btRouteRemItemRoute.Text = "Remove Checked Routing For Item"
        '
        'spCRouteOrder
        '
        Me.spCRouteOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCRouteOrder.Horizontal = False
        Me.spCRouteOrder.Location = New System.Drawing.Point(0, 0)
        Me.spCRouteOrder.Name = "spCRouteOrder"
        '
        'spCRouteOrder.Panel1
        '
        Me.spCRouteOrder.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCRouteOrder.Panel1.Controls.Add(Me.btnRouteUp)
        Me.spCRouteOrder.Panel1.Text = "Panel1"
        '
        'spCRouteOrder.Panel2
        '
        Me.spCRouteOrder.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.spCRouteOrder.Panel2.Controls.Add(Me.btnRouteDown)
        Me.spCRouteOrder.Panel2.Text = "Panel2"
        Me.spCRouteOrder.Size = New System.Drawing.Size(25, 268)
        Me.spCRouteOrder.SplitterPosition = 134
        Me.spCRouteOrder.TabIndex = 0
        Me.spCRouteOrder.Text = "SplitContainerControl3"
        '
        'btnRouteUp
        '
        Me.btnRouteUp.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!)
        Me.btnRouteUp.Appearance.Options.UseFont = True
        Me.btnRouteUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRouteUp.Location = New System.Drawing.Point(0, 0)
        Me.btnRouteUp.Name = "btnRouteUp"
        Me.btnRouteUp.Size = New System.Drawing.Size(25, 134)
        Me.btnRouteUp.TabIndex = 0
        Me.btnRouteUp.Text = "á"
        '
        'btnRouteDown
        '
        Me.btnRouteDown.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!)
        Me.btnRouteDown.Appearance.Options.UseFont = True
        Me.btnRouteDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRouteDown.Location = New System.Drawing.Point(0, 0)
        Me.btnRouteDown.Name = "btnRouteDown"
        Me.btnRouteDown.Size = New System.Drawing.Size(25, 128)
        Me.btnRouteDown.TabIndex = 0
        Me.btnRouteDown.Text = "â"
        '
        'txtRouteHeader
        '
        Me.txtRouteHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtRouteHeader.Location = New System.Drawing.Point(0, 0)
        Me.txtRouteHeader.Name = "txtRouteHeader"
        Me.txtRouteHeader.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRouteHeader.Properties.Appearance.Options.UseBackColor = True
        Me.txtRouteHeader.Properties.Appearance.Options.UseTextOptions = True
        Me.txtRouteHeader.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtRouteHeader.Properties.ReadOnly = True
        Me.txtRouteHeader.Size = New System.Drawing.Size(828, 20)
        Me.txtRouteHeader.TabIndex = 0
        '
        'grdRouting2
        '
        Me.grdRouting2.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.grdRouting2.EmbeddedNavigator.Name = ""
        Me.grdRouting2.Location = New System.Drawing.Point(0, 0)
        Me.grdRouting2.MainView = Me.grdViewRouting2
        Me.grdRouting2.Name = "grdRouting2"
        Me.grdRouting2.Size = New System.Drawing.Size(828, 362)
        Me.grdRouting2.TabIndex = 0
        Me.grdRouting2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewRouting2})
        '
        'grdViewRouting2
        '
        Me.grdViewRouting2.GridControl = Me.grdRouting2
        Me.grdViewRouting2.Name = "grdViewRouting2"
        Me.grdViewRouting2.OptionsView.ShowGroupPanel = False
        '
        'btnRouteAddItemRoute
        '
        Me.btnRouteAddItemRoute.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRouteAddItemRoute.Location = New System.Drawing.Point(0, 362)
        Me.btnRouteAddItemRoute.Name = "btnRouteAddItemRoute"
        Me.btnRouteAddItemRoute.Size = New System.Drawing.Size(828, 23)
        Me.btnRouteAddItemRoute.TabIndex = 1
        Me.btnRouteAddItemRoute.Text = "Add Selected Route to Item"
        '
        'frmStockRouting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(841, 718)
        Me.ControlBox = False
        Me.Controls.Add(Me.tcMain)
        Me.Name = "frmStockRouting"
        CType(Me.tcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcMain.ResumeLayout(False)
        Me.tbRouting.ResumeLayout(False)
        CType(Me.spCRouting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCRouting.ResumeLayout(False)
        CType(Me.spCRoutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCRoutes.ResumeLayout(False)
        CType(Me.grdRouting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewRouting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spCRouteOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCRouteOrder.ResumeLayout(False)
        CType(Me.txtRouteHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRouting2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewRouting2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbRouting As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents spCRouting As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents spCRoutes As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grdRouting As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewRouting As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btRouteRemItemRoute As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents spCRouteOrder As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnRouteUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRouteDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtRouteHeader As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grdRouting2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewRouting2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRouteAddItemRoute As DevExpress.XtraEditors.SimpleButton
End Class
