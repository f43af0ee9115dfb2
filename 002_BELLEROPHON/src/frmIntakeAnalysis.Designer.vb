<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIntakeAnalysis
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIntakeAnalysis))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.cbFinYear = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbPerTo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cbPerFrom = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.chUsePeriodNum = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGrandTotStatDiff = New DevExpress.XtraEditors.TextEdit()
        Me.txtGrandTotLYStat = New DevExpress.XtraEditors.TextEdit()
        Me.txtGrandTotStat = New DevExpress.XtraEditors.TextEdit()
        Me.txtGrandTotFinDiff = New DevExpress.XtraEditors.TextEdit()
        Me.txtGrandTotLYFin = New DevExpress.XtraEditors.TextEdit()
        Me.txtGrandTotFin = New DevExpress.XtraEditors.TextEdit()
        Me.chUseThisYear = New DevExpress.XtraEditors.CheckEdit()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.chWeekNo = New DevExpress.XtraEditors.CheckEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.cbWeek = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        CType(Me.cbFinYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbPerTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbPerFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chUsePeriodNum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandTotStatDiff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandTotLYStat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandTotStat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandTotFinDiff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandTotLYFin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandTotFin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chUseThisYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chWeekNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(9, 26)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Financial Year"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(128, 25)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(113, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Accounting Period From"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(263, 25)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Accounting Period To"
        '
        'cbFinYear
        '
        Me.cbFinYear.Location = New System.Drawing.Point(9, 42)
        Me.cbFinYear.Name = "cbFinYear"
        Me.cbFinYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbFinYear.Size = New System.Drawing.Size(113, 20)
        Me.cbFinYear.TabIndex = 3
        '
        'cbPerTo
        '
        Me.cbPerTo.Location = New System.Drawing.Point(263, 42)
        Me.cbPerTo.Name = "cbPerTo"
        Me.cbPerTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbPerTo.Size = New System.Drawing.Size(113, 20)
        Me.cbPerTo.TabIndex = 4
        '
        'cbPerFrom
        '
        Me.cbPerFrom.Location = New System.Drawing.Point(128, 42)
        Me.cbPerFrom.Name = "cbPerFrom"
        Me.cbPerFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbPerFrom.Size = New System.Drawing.Size(113, 20)
        Me.cbPerFrom.TabIndex = 5
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.chUsePeriodNum)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.SimpleButton2)
        Me.PanelControl1.Controls.Add(Me.ProgressBarControl1)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.txtGrandTotStatDiff)
        Me.PanelControl1.Controls.Add(Me.txtGrandTotLYStat)
        Me.PanelControl1.Controls.Add(Me.txtGrandTotStat)
        Me.PanelControl1.Controls.Add(Me.txtGrandTotFinDiff)
        Me.PanelControl1.Controls.Add(Me.txtGrandTotLYFin)
        Me.PanelControl1.Controls.Add(Me.txtGrandTotFin)
        Me.PanelControl1.Controls.Add(Me.chUseThisYear)
        Me.PanelControl1.Controls.Add(Me.RadioGroup1)
        Me.PanelControl1.Controls.Add(Me.chWeekNo)
        Me.PanelControl1.Controls.Add(Me.TextEdit1)
        Me.PanelControl1.Controls.Add(Me.cbWeek)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.SimpleButton1)
        Me.PanelControl1.Controls.Add(Me.cbPerFrom)
        Me.PanelControl1.Controls.Add(Me.cbPerTo)
        Me.PanelControl1.Controls.Add(Me.cbFinYear)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1247, 113)
        Me.PanelControl1.TabIndex = 6
        '
        'chUsePeriodNum
        '
        Me.chUsePeriodNum.EditValue = True
        Me.chUsePeriodNum.Location = New System.Drawing.Point(502, 36)
        Me.chUsePeriodNum.Name = "chUsePeriodNum"
        Me.chUsePeriodNum.Properties.Appearance.Options.UseTextOptions = True
        Me.chUsePeriodNum.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chUsePeriodNum.Properties.Caption = "Use period no for LY totals"
        Me.chUsePeriodNum.Size = New System.Drawing.Size(127, 31)
        Me.chUsePeriodNum.TabIndex = 23
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(975, 65)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl8.TabIndex = 22
        Me.LabelControl8.Text = "Progress..."
        Me.LabelControl8.Visible = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(975, 29)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(107, 23)
        Me.SimpleButton2.TabIndex = 21
        Me.SimpleButton2.Text = "Print Screen"
        Me.SimpleButton2.ToolTipTitle = "Print"
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(975, 84)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Size = New System.Drawing.Size(266, 23)
        Me.ProgressBarControl1.TabIndex = 11
        Me.ProgressBarControl1.Visible = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(635, 91)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl7.TabIndex = 20
        Me.LabelControl7.Text = "Difference %"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(635, 65)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl6.TabIndex = 19
        Me.LabelControl6.Text = "Grand Total Last Year"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(635, 39)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl5.TabIndex = 18
        Me.LabelControl5.Text = "Grand Total"
        '
        'txtGrandTotStatDiff
        '
        Me.txtGrandTotStatDiff.Location = New System.Drawing.Point(870, 88)
        Me.txtGrandTotStatDiff.Name = "txtGrandTotStatDiff"
        Me.txtGrandTotStatDiff.Properties.Appearance.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtGrandTotStatDiff.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtGrandTotStatDiff.Properties.Appearance.ForeColor = System.Drawing.Color.DarkRed
        Me.txtGrandTotStatDiff.Properties.Appearance.Options.UseBackColor = True
        Me.txtGrandTotStatDiff.Properties.Appearance.Options.UseFont = True
        Me.txtGrandTotStatDiff.Properties.Appearance.Options.UseForeColor = True
        Me.txtGrandTotStatDiff.Size = New System.Drawing.Size(100, 20)
        Me.txtGrandTotStatDiff.TabIndex = 17
        '
        'txtGrandTotLYStat
        '
        Me.txtGrandTotLYStat.Location = New System.Drawing.Point(870, 62)
        Me.txtGrandTotLYStat.Name = "txtGrandTotLYStat"
        Me.txtGrandTotLYStat.Properties.Appearance.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtGrandTotLYStat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtGrandTotLYStat.Properties.Appearance.ForeColor = System.Drawing.Color.DarkRed
        Me.txtGrandTotLYStat.Properties.Appearance.Options.UseBackColor = True
        Me.txtGrandTotLYStat.Properties.Appearance.Options.UseFont = True
        Me.txtGrandTotLYStat.Properties.Appearance.Options.UseForeColor = True
        Me.txtGrandTotLYStat.Size = New System.Drawing.Size(100, 20)
        Me.txtGrandTotLYStat.TabIndex = 16
        '
        'txtGrandTotStat
        '
        Me.txtGrandTotStat.Location = New System.Drawing.Point(870, 36)
        Me.txtGrandTotStat.Name = "txtGrandTotStat"
        Me.txtGrandTotStat.Properties.Appearance.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtGrandTotStat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtGrandTotStat.Properties.Appearance.ForeColor = System.Drawing.Color.DarkRed
        Me.txtGrandTotStat.Properties.Appearance.Options.UseBackColor = True
        Me.txtGrandTotStat.Properties.Appearance.Options.UseFont = True
        Me.txtGrandTotStat.Properties.Appearance.Options.UseForeColor = True
        Me.txtGrandTotStat.Size = New System.Drawing.Size(100, 20)
        Me.txtGrandTotStat.TabIndex = 15
        '
        'txtGrandTotFinDiff
        '
        Me.txtGrandTotFinDiff.Location = New System.Drawing.Point(764, 88)
        Me.txtGrandTotFinDiff.Name = "txtGrandTotFinDiff"
        Me.txtGrandTotFinDiff.Properties.Appearance.BackColor = System.Drawing.Color.SteelBlue
        Me.txtGrandTotFinDiff.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtGrandTotFinDiff.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtGrandTotFinDiff.Properties.Appearance.Options.UseBackColor = True
        Me.txtGrandTotFinDiff.Properties.Appearance.Options.UseFont = True
        Me.txtGrandTotFinDiff.Properties.Appearance.Options.UseForeColor = True
        Me.txtGrandTotFinDiff.Size = New System.Drawing.Size(100, 20)
        Me.txtGrandTotFinDiff.TabIndex = 14
        '
        'txtGrandTotLYFin
        '
        Me.txtGrandTotLYFin.Location = New System.Drawing.Point(764, 62)
        Me.txtGrandTotLYFin.Name = "txtGrandTotLYFin"
        Me.txtGrandTotLYFin.Properties.Appearance.BackColor = System.Drawing.Color.SteelBlue
        Me.txtGrandTotLYFin.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtGrandTotLYFin.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtGrandTotLYFin.Properties.Appearance.Options.UseBackColor = True
        Me.txtGrandTotLYFin.Properties.Appearance.Options.UseFont = True
        Me.txtGrandTotLYFin.Properties.Appearance.Options.UseForeColor = True
        Me.txtGrandTotLYFin.Size = New System.Drawing.Size(100, 20)
        Me.txtGrandTotLYFin.TabIndex = 13
        '
        'txtGrandTotFin
        '
        Me.txtGrandTotFin.Location = New System.Drawing.Point(764, 36)
        Me.txtGrandTotFin.Name = "txtGrandTotFin"
        Me.txtGrandTotFin.Properties.Appearance.BackColor = System.Drawing.Color.SteelBlue
        Me.txtGrandTotFin.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtGrandTotFin.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtGrandTotFin.Properties.Appearance.Options.UseBackColor = True
        Me.txtGrandTotFin.Properties.Appearance.Options.UseFont = True
        Me.txtGrandTotFin.Properties.Appearance.Options.UseForeColor = True
        Me.txtGrandTotFin.Size = New System.Drawing.Size(100, 20)
        Me.txtGrandTotFin.TabIndex = 12
        '
        'chUseThisYear
        '
        Me.chUseThisYear.EditValue = True
        Me.chUseThisYear.Location = New System.Drawing.Point(421, 91)
        Me.chUseThisYear.Name = "chUseThisYear"
        Me.chUseThisYear.Properties.Caption = "This Year"
        Me.chUseThisYear.Size = New System.Drawing.Size(75, 18)
        Me.chUseThisYear.TabIndex = 11
        '
        'RadioGroup1
        '
        Me.RadioGroup1.EditValue = "Intake"
        Me.RadioGroup1.Location = New System.Drawing.Point(282, 71)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadioGroup1.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroup1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Intake", "Intake"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Output", "Output")})
        Me.RadioGroup1.Size = New System.Drawing.Size(111, 31)
        Me.RadioGroup1.TabIndex = 10
        '
        'chWeekNo
        '
        Me.chWeekNo.Location = New System.Drawing.Point(421, 71)
        Me.chWeekNo.Name = "chWeekNo"
        Me.chWeekNo.Properties.Caption = "Week No"
        Me.chWeekNo.Size = New System.Drawing.Size(75, 18)
        Me.chWeekNo.TabIndex = 9
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.EditValue = "INTAKE SUMMARY REPORT"
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(1247, 20)
        Me.TextEdit1.TabIndex = 0
        '
        'cbWeek
        '
        Me.cbWeek.Location = New System.Drawing.Point(504, 70)
        Me.cbWeek.Name = "cbWeek"
        Me.cbWeek.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbWeek.Size = New System.Drawing.Size(39, 20)
        Me.cbWeek.TabIndex = 8
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl4.Location = New System.Drawing.Point(9, 71)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "LabelControl4"
        Me.LabelControl4.Visible = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(382, 39)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(114, 23)
        Me.SimpleButton1.TabIndex = 6
        Me.SimpleButton1.Text = "Generate Totals"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(1256, 662)
        Me.XtraTabControl1.TabIndex = 8
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.XtraScrollableControl1)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1247, 632)
        Me.XtraTabPage1.Text = "New Screen"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 113)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1247, 519)
        Me.XtraScrollableControl1.TabIndex = 8
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(1247, 632)
        Me.XtraTabPage2.Text = "Current Intake Screen"
        '
        'frmIntakeAnalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1256, 662)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmIntakeAnalysis"
        CType(Me.cbFinYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbPerTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbPerFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chUsePeriodNum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandTotStatDiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandTotLYStat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandTotStat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandTotFinDiff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandTotLYFin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandTotFin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chUseThisYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chWeekNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbFinYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbPerTo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbPerFrom As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbWeek As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chWeekNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents chUseThisYear As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtGrandTotStatDiff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGrandTotLYStat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGrandTotStat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGrandTotFinDiff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGrandTotLYFin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGrandTotFin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chUsePeriodNum As DevExpress.XtraEditors.CheckEdit

End Class
