<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockCosting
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.chMaterialEq = New DevExpress.XtraEditors.CheckEdit
        Me.chLabourEq = New DevExpress.XtraEditors.CheckEdit
        Me.chOverHeadsEq = New DevExpress.XtraEditors.CheckEdit
        Me.chRoutingEq = New DevExpress.XtraEditors.CheckEdit
        Me.chUseBInPrice = New DevExpress.XtraEditors.CheckEdit
        Me.rgPricing = New DevExpress.XtraEditors.RadioGroup
        Me.btnCurrentCosting = New DevExpress.XtraEditors.SimpleButton
        Me.btnBatchCosting = New DevExpress.XtraEditors.SimpleButton
        Me.rgProducts = New DevExpress.XtraEditors.RadioGroup
        Me.clbProdTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.pbBatch = New DevExpress.XtraEditors.ProgressBarControl
        Me.tbLabour = New DevExpress.XtraEditors.TextEdit
        Me.tbTotAv = New DevExpress.XtraEditors.TextEdit
        Me.tbTot = New DevExpress.XtraEditors.TextEdit
        Me.tbOver = New DevExpress.XtraEditors.TextEdit
        Me.btnLabour = New DevExpress.XtraEditors.SimpleButton
        Me.btnOverheads = New DevExpress.XtraEditors.SimpleButton
        Me.btnNumParts = New DevExpress.XtraEditors.SimpleButton
        CType(Me.chMaterialEq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLabourEq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chOverHeadsEq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chRoutingEq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chUseBInPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgPricing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgProducts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clbProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBatch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLabour.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTotAv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbOver.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(24, 22)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(182, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Equation Rules for Stock Costing"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(452, 22)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(131, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Bought in Items in BOM"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(310, 231)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(184, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Manufacturing Costs for all Parts"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(24, 275)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Annual Labour Cost"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(24, 305)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(131, 13)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "Annual Overheads Cost"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(24, 331)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(271, 13)
        Me.LabelControl6.TabIndex = 5
        Me.LabelControl6.Text = "Total Number of Parts produced over 12 months"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(24, 357)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(241, 13)
        Me.LabelControl7.TabIndex = 6
        Me.LabelControl7.Text = "Average Total Labour + Overhead per part"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(452, 198)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl8.TabIndex = 7
        Me.LabelControl8.Text = "Last costing run: "
        '
        'chMaterialEq
        '
        Me.chMaterialEq.EditValue = True
        Me.chMaterialEq.Location = New System.Drawing.Point(24, 61)
        Me.chMaterialEq.Name = "chMaterialEq"
        Me.chMaterialEq.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chMaterialEq.Properties.Appearance.Options.UseFont = True
        Me.chMaterialEq.Properties.Caption = "Use material equations"
        Me.chMaterialEq.Size = New System.Drawing.Size(182, 19)
        Me.chMaterialEq.TabIndex = 0
        '
        'chLabourEq
        '
        Me.chLabourEq.EditValue = True
        Me.chLabourEq.Location = New System.Drawing.Point(24, 86)
        Me.chLabourEq.Name = "chLabourEq"
        Me.chLabourEq.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chLabourEq.Properties.Appearance.Options.UseFont = True
        Me.chLabourEq.Properties.Caption = "Use labour equations"
        Me.chLabourEq.Size = New System.Drawing.Size(182, 19)
        Me.chLabourEq.TabIndex = 1
        '
        'chOverHeadsEq
        '
        Me.chOverHeadsEq.EditValue = True
        Me.chOverHeadsEq.Location = New System.Drawing.Point(24, 111)
        Me.chOverHeadsEq.Name = "chOverHeadsEq"
        Me.chOverHeadsEq.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chOverHeadsEq.Properties.Appearance.Options.UseFont = True
        Me.chOverHeadsEq.Properties.Caption = "Use overheads equations"
        Me.chOverHeadsEq.Size = New System.Drawing.Size(182, 19)
        Me.chOverHeadsEq.TabIndex = 2
        '
        'chRoutingEq
        '
        Me.chRoutingEq.EditValue = True
        Me.chRoutingEq.Location = New System.Drawing.Point(24, 136)
        Me.chRoutingEq.Name = "chRoutingEq"
        Me.chRoutingEq.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chRoutingEq.Properties.Appearance.Options.UseFont = True
        Me.chRoutingEq.Properties.Caption = "Use routing equations"
        Me.chRoutingEq.Size = New System.Drawing.Size(182, 19)
        Me.chRoutingEq.TabIndex = 3
        '
        'chUseBInPrice
        '
        Me.chUseBInPrice.Location = New System.Drawing.Point(450, 61)
        Me.chUseBInPrice.Name = "chUseBInPrice"
        Me.chUseBInPrice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chUseBInPrice.Properties.Appearance.Options.UseFont = True
        Me.chUseBInPrice.Properties.Caption = "Use bought in items price"
        Me.chUseBInPrice.Size = New System.Drawing.Size(182, 19)
        Me.chUseBInPrice.TabIndex = 4
        '
        'rgPricing
        '
        Me.rgPricing.Location = New System.Drawing.Point(452, 86)
        Me.rgPricing.Name = "rgPricing"
        Me.rgPricing.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgPricing.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rgPricing.Properties.Appearance.Options.UseBackColor = True
        Me.rgPricing.Properties.Appearance.Options.UseFont = True
        Me.rgPricing.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgPricing.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("average", "Use Average Price"), New DevExpress.XtraEditors.Controls.RadioGroupItem("best", "Use Best Price"), New DevExpress.XtraEditors.Controls.RadioGroupItem("worst", "Use Worst Price")})
        Me.rgPricing.Size = New System.Drawing.Size(170, 96)
        Me.rgPricing.TabIndex = 5
        '
        'btnCurrentCosting
        '
        Me.btnCurrentCosting.Location = New System.Drawing.Point(26, 429)
        Me.btnCurrentCosting.Name = "btnCurrentCosting"
        Me.btnCurrentCosting.Size = New System.Drawing.Size(756, 23)
        Me.btnCurrentCosting.TabIndex = 13
        Me.btnCurrentCosting.Text = "Run Costing for Current Product Based On Selected Costing Rules"
        '
        'btnBatchCosting
        '
        Me.btnBatchCosting.Location = New System.Drawing.Point(26, 458)
        Me.btnBatchCosting.Name = "btnBatchCosting"
        Me.btnBatchCosting.Size = New System.Drawing.Size(756, 23)
        Me.btnBatchCosting.TabIndex = 14
        Me.btnBatchCosting.Text = "Batch Run Costing Based On Selected Costing Rules"
        '
        'rgProducts
        '
        Me.rgProducts.Location = New System.Drawing.Point(26, 491)
        Me.rgProducts.Name = "rgProducts"
        Me.rgProducts.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgProducts.Properties.Appearance.Options.UseBackColor = True
        Me.rgProducts.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgProducts.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("All", "All Products"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Types", "Product Types")})
        Me.rgProducts.Size = New System.Drawing.Size(188, 96)
        Me.rgProducts.TabIndex = 15
        '
        'clbProdTypes
        '
        Me.clbProdTypes.CheckOnClick = True
        Me.clbProdTypes.Enabled = False
        Me.clbProdTypes.Location = New System.Drawing.Point(232, 492)
        Me.clbProdTypes.Name = "clbProdTypes"
        Me.clbProdTypes.Size = New System.Drawing.Size(550, 95)
        Me.clbProdTypes.TabIndex = 16
        '
        'pbBatch
        '
        Me.pbBatch.Location = New System.Drawing.Point(24, 405)
        Me.pbBatch.Name = "pbBatch"
        Me.pbBatch.Size = New System.Drawing.Size(758, 18)
        Me.pbBatch.TabIndex = 62
        '
        'tbLabour
        '
        Me.tbLabour.Location = New System.Drawing.Point(310, 276)
        Me.tbLabour.Name = "tbLabour"
        Me.tbLabour.Size = New System.Drawing.Size(184, 20)
        Me.tbLabour.TabIndex = 6
        '
        'tbTotAv
        '
        Me.tbTotAv.Location = New System.Drawing.Point(310, 354)
        Me.tbTotAv.Name = "tbTotAv"
        Me.tbTotAv.Size = New System.Drawing.Size(184, 20)
        Me.tbTotAv.TabIndex = 9
        '
        'tbTot
        '
        Me.tbTot.Location = New System.Drawing.Point(310, 328)
        Me.tbTot.Name = "tbTot"
        Me.tbTot.Size = New System.Drawing.Size(184, 20)
        Me.tbTot.TabIndex = 8
        '
        'tbOver
        '
        Me.tbOver.Location = New System.Drawing.Point(310, 302)
        Me.tbOver.Name = "tbOver"
        Me.tbOver.Size = New System.Drawing.Size(184, 20)
        Me.tbOver.TabIndex = 7
        '
        'btnLabour
        '
        Me.btnLabour.Location = New System.Drawing.Point(501, 279)
        Me.btnLabour.Name = "btnLabour"
        Me.btnLabour.Size = New System.Drawing.Size(82, 23)
        Me.btnLabour.TabIndex = 10
        Me.btnLabour.Text = "Calculate"
        '
        'btnOverheads
        '
        Me.btnOverheads.Location = New System.Drawing.Point(501, 304)
        Me.btnOverheads.Name = "btnOverheads"
        Me.btnOverheads.Size = New System.Drawing.Size(82, 23)
        Me.btnOverheads.TabIndex = 11
        Me.btnOverheads.Text = "Calculate"
        '
        'btnNumParts
        '
        Me.btnNumParts.Location = New System.Drawing.Point(500, 328)
        Me.btnNumParts.Name = "btnNumParts"
        Me.btnNumParts.Size = New System.Drawing.Size(82, 23)
        Me.btnNumParts.TabIndex = 12
        Me.btnNumParts.Text = "Calculate"
        '
        'frmStockCosting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(808, 636)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNumParts)
        Me.Controls.Add(Me.btnOverheads)
        Me.Controls.Add(Me.btnLabour)
        Me.Controls.Add(Me.tbOver)
        Me.Controls.Add(Me.tbTot)
        Me.Controls.Add(Me.tbTotAv)
        Me.Controls.Add(Me.tbLabour)
        Me.Controls.Add(Me.pbBatch)
        Me.Controls.Add(Me.clbProdTypes)
        Me.Controls.Add(Me.rgProducts)
        Me.Controls.Add(Me.btnBatchCosting)
        Me.Controls.Add(Me.btnCurrentCosting)
        Me.Controls.Add(Me.rgPricing)
        Me.Controls.Add(Me.chUseBInPrice)
        Me.Controls.Add(Me.chRoutingEq)
        Me.Controls.Add(Me.chOverHeadsEq)
        Me.Controls.Add(Me.chLabourEq)
        Me.Controls.Add(Me.chMaterialEq)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockCosting"
        Me.ShowIcon = False
        Me.Text = "frmStockCosting"
        CType(Me.chMaterialEq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLabourEq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chOverHeadsEq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chRoutingEq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chUseBInPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgPricing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgProducts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clbProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBatch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLabour.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTotAv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbOver.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chMaterialEq As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chLabourEq As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chOverHeadsEq As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chRoutingEq As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chUseBInPrice As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rgPricing As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnCurrentCosting As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBatchCosting As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgProducts As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents clbProdTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents pbBatch As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents tbLabour As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTotAv As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbTot As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbOver As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnLabour As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOverheads As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNumParts As DevExpress.XtraEditors.SimpleButton
End Class
