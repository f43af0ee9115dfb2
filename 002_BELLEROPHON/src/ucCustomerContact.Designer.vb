<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCustomerContact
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
        Me.txtContactS = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.txtMobile = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.txtContactF = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.txtFaxNo = New DevExpress.XtraEditors.TextEdit
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.txtTelNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.cboxTitle = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnUpdateContact = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelContact = New DevExpress.XtraEditors.SimpleButton
        CType(Me.txtContactS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtContactS
        '
        Me.txtContactS.Location = New System.Drawing.Point(62, 39)
        Me.txtContactS.Name = "txtContactS"
        Me.txtContactS.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactS.Properties.MaxLength = 25
        Me.txtContactS.Size = New System.Drawing.Size(152, 20)
        Me.txtContactS.TabIndex = 2
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.Location = New System.Drawing.Point(24, 1)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(32, 16)
        Me.LabelControl21.TabIndex = 120
        Me.LabelControl21.Text = "Title"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(0, 19)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl13.TabIndex = 121
        Me.LabelControl13.Text = "Forename"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Options.UseTextOptions = True
        Me.LabelControl26.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.Location = New System.Drawing.Point(8, 117)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl26.TabIndex = 126
        Me.LabelControl26.Text = "Email"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(62, 96)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Properties.MaxLength = 15
        Me.txtMobile.Size = New System.Drawing.Size(88, 20)
        Me.txtMobile.TabIndex = 5
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Options.UseTextOptions = True
        Me.LabelControl27.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl27.Location = New System.Drawing.Point(8, 98)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl27.TabIndex = 125
        Me.LabelControl27.Text = "Mobile No"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Options.UseTextOptions = True
        Me.LabelControl24.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.Location = New System.Drawing.Point(8, 60)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl24.TabIndex = 123
        Me.LabelControl24.Text = "Tel No"
        '
        'txtContactF
        '
        Me.txtContactF.Location = New System.Drawing.Point(62, 20)
        Me.txtContactF.Name = "txtContactF"
        Me.txtContactF.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactF.Properties.MaxLength = 25
        Me.txtContactF.Size = New System.Drawing.Size(152, 20)
        Me.txtContactF.TabIndex = 1
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(-8, 38)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl16.TabIndex = 122
        Me.LabelControl16.Text = "Surname"
        '
        'txtFaxNo
        '
        Me.txtFaxNo.Location = New System.Drawing.Point(62, 77)
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.Properties.MaxLength = 15
        Me.txtFaxNo.Size = New System.Drawing.Size(88, 20)
        Me.txtFaxNo.TabIndex = 4
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(62, 115)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.MaxLength = 50
        Me.txtEmail.Size = New System.Drawing.Size(152, 20)
        Me.txtEmail.TabIndex = 6
        '
        'txtTelNo
        '
        Me.txtTelNo.Location = New System.Drawing.Point(62, 58)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Properties.MaxLength = 15
        Me.txtTelNo.Size = New System.Drawing.Size(88, 20)
        Me.txtTelNo.TabIndex = 3
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Options.UseTextOptions = True
        Me.LabelControl23.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.Location = New System.Drawing.Point(8, 79)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl23.TabIndex = 124
        Me.LabelControl23.Text = "Fax No"
        '
        'cboxTitle
        '
        Me.cboxTitle.Location = New System.Drawing.Point(62, 1)
        Me.cboxTitle.Name = "cboxTitle"
        Me.cboxTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxTitle.Properties.MaxLength = 25
        Me.cboxTitle.Size = New System.Drawing.Size(72, 20)
        Me.cboxTitle.TabIndex = 0
        '
        'btnUpdateContact
        '
        Me.btnUpdateContact.Location = New System.Drawing.Point(22, 138)
        Me.btnUpdateContact.Name = "btnUpdateContact"
        Me.btnUpdateContact.Size = New System.Drawing.Size(88, 24)
        Me.btnUpdateContact.TabIndex = 7
        Me.btnUpdateContact.Text = "Update Contact"
        '
        'btnDelContact
        '
        Me.btnDelContact.Location = New System.Drawing.Point(116, 138)
        Me.btnDelContact.Name = "btnDelContact"
        Me.btnDelContact.Size = New System.Drawing.Size(98, 24)
        Me.btnDelContact.TabIndex = 8
        Me.btnDelContact.Text = "Remove Contact"
        '
        'ucCustomerContact
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnDelContact)
        Me.Controls.Add(Me.btnUpdateContact)
        Me.Controls.Add(Me.txtContactS)
        Me.Controls.Add(Me.LabelControl21)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl26)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.LabelControl27)
        Me.Controls.Add(Me.LabelControl24)
        Me.Controls.Add(Me.txtContactF)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.txtFaxNo)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtTelNo)
        Me.Controls.Add(Me.LabelControl23)
        Me.Controls.Add(Me.cboxTitle)
        Me.Name = "ucCustomerContact"
        Me.Size = New System.Drawing.Size(274, 165)
        CType(Me.txtContactS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtContactS As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMobile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtContactF As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFaxNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTelNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxTitle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnUpdateContact As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelContact As DevExpress.XtraEditors.SimpleButton

End Class
