<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Me.btnUpdateHelp = New DevExpress.XtraEditors.SimpleButton
        Me.txtHelpMsg = New DevExpress.XtraEditors.MemoEdit
        Me.lblHelpTitle = New DevExpress.XtraEditors.LabelControl
        Me.tHelp = New System.Windows.Forms.Timer(Me.components)
        Me.BtnAddHelp = New DevExpress.XtraEditors.SimpleButton
        Me.TitleTxt = New DevExpress.XtraEditors.TextEdit
        Me.deletebtn = New DevExpress.XtraEditors.SimpleButton
        Me.BtnDisableHelp = New DevExpress.XtraEditors.SimpleButton
        Me.PtHelpGirl1 = New BELLEROPHON.ptHelpGirl
        Me.pTimer = New System.Windows.Forms.Timer(Me.components)
        Me.chkboxSpeak = New DevExpress.XtraEditors.CheckEdit
        CType(Me.txtHelpMsg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxSpeak.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnUpdateHelp
        '
        Me.btnUpdateHelp.Location = New System.Drawing.Point(221, 151)
        Me.btnUpdateHelp.Name = "btnUpdateHelp"
        Me.btnUpdateHelp.Size = New System.Drawing.Size(144, 24)
        Me.btnUpdateHelp.TabIndex = 4
        Me.btnUpdateHelp.Text = "Update the Help Message"
        Me.btnUpdateHelp.Visible = False
        '
        'txtHelpMsg
        '
        Me.txtHelpMsg.EditValue = ""
        Me.txtHelpMsg.Location = New System.Drawing.Point(159, 22)
        Me.txtHelpMsg.Name = "txtHelpMsg"
        Me.txtHelpMsg.Properties.ReadOnly = True
        Me.txtHelpMsg.Size = New System.Drawing.Size(274, 123)
        Me.txtHelpMsg.TabIndex = 2
        '
        'lblHelpTitle
        '
        Me.lblHelpTitle.Appearance.Options.UseTextOptions = True
        Me.lblHelpTitle.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblHelpTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblHelpTitle.Location = New System.Drawing.Point(8, 4)
        Me.lblHelpTitle.Name = "lblHelpTitle"
        Me.lblHelpTitle.Size = New System.Drawing.Size(272, 12)
        Me.lblHelpTitle.TabIndex = 10
        Me.lblHelpTitle.Text = "LabelControl1"
        '
        'tHelp
        '
        Me.tHelp.Enabled = True
        Me.tHelp.Interval = 250
        '
        'BtnAddHelp
        '
        Me.BtnAddHelp.Location = New System.Drawing.Point(159, 151)
        Me.BtnAddHelp.Name = "BtnAddHelp"
        Me.BtnAddHelp.Size = New System.Drawing.Size(56, 24)
        Me.BtnAddHelp.TabIndex = 3
        Me.BtnAddHelp.Text = "Add Help"
        Me.BtnAddHelp.Visible = False
        '
        'TitleTxt
        '
        Me.TitleTxt.Location = New System.Drawing.Point(6, 1)
        Me.TitleTxt.Name = "TitleTxt"
        Me.TitleTxt.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.TitleTxt.Properties.Appearance.Options.UseFont = True
        Me.TitleTxt.Size = New System.Drawing.Size(147, 18)
        Me.TitleTxt.TabIndex = 1
        '
        'deletebtn
        '
        Me.deletebtn.Location = New System.Drawing.Point(371, 151)
        Me.deletebtn.Name = "deletebtn"
        Me.deletebtn.Size = New System.Drawing.Size(62, 24)
        Me.deletebtn.TabIndex = 5
        Me.deletebtn.Text = "Delete"
        Me.deletebtn.Visible = False
        '
        'BtnDisableHelp
        '
        Me.BtnDisableHelp.Appearance.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.BtnDisableHelp.Appearance.Options.UseFont = True
        Me.BtnDisableHelp.Location = New System.Drawing.Point(342, 2)
        Me.BtnDisableHelp.Name = "BtnDisableHelp"
        Me.BtnDisableHelp.Size = New System.Drawing.Size(91, 17)
        Me.BtnDisableHelp.TabIndex = 12
        Me.BtnDisableHelp.Text = "Disable Show Help"
        '
        'PtHelpGirl1
        '
        Me.PtHelpGirl1.Location = New System.Drawing.Point(6, 22)
        Me.PtHelpGirl1.Name = "PtHelpGirl1"
        Me.PtHelpGirl1.Size = New System.Drawing.Size(147, 123)
        Me.PtHelpGirl1.TabIndex = 13
        '
        'pTimer
        '
        Me.pTimer.Enabled = True
        '
        'chkboxSpeak
        '
        Me.chkboxSpeak.EditValue = True
        Me.chkboxSpeak.Location = New System.Drawing.Point(159, 2)
        Me.chkboxSpeak.Name = "chkboxSpeak"
        Me.chkboxSpeak.Properties.Caption = "Disable Speech"
        Me.chkboxSpeak.Size = New System.Drawing.Size(110, 19)
        Me.chkboxSpeak.TabIndex = 14
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(439, 178)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkboxSpeak)
        Me.Controls.Add(Me.PtHelpGirl1)
        Me.Controls.Add(Me.BtnDisableHelp)
        Me.Controls.Add(Me.deletebtn)
        Me.Controls.Add(Me.TitleTxt)
        Me.Controls.Add(Me.BtnAddHelp)
        Me.Controls.Add(Me.btnUpdateHelp)
        Me.Controls.Add(Me.txtHelpMsg)
        Me.Controls.Add(Me.lblHelpTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHelp"
        Me.ShowInTaskbar = False
        CType(Me.txtHelpMsg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxSpeak.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tHelp As System.Windows.Forms.Timer
    Friend WithEvents lblHelpTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtHelpMsg As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnUpdateHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnAddHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TitleTxt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents deletebtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnDisableHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PtHelpGirl1 As BELLEROPHON.ptHelpGirl
    Friend WithEvents pTimer As System.Windows.Forms.Timer
    Friend WithEvents chkboxSpeak As DevExpress.XtraEditors.CheckEdit
End Class
