Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'txtDefColSearch
        '
        Me.txtDefColSearch.Location = New System.Drawing.Point(295, 130)
        Me.txtDefColSearch.Name = "txtDefColSearch"
        Me.txtDefColSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Search By Code", -1, True, True, False, CType(3, DevExpress.XtraEditors.ImageLocation), Nothing)})
        Me.txtDefColSearch.Properties.MaxLength = 5
        Me.txtDefColSearch.Size = New System.Drawing.Size(155, 20)
        Me.txtDefColSearch.TabIndex = 103
        Me.txtDefColSearch.TabStop = False
        '
        'btnUpdateNotes
        '
        Me.btnUpdateNotes.Location = New System.Drawing.Point(472, 216)
        Me.btnUpdateNotes.Name = "btnUpdateNotes"
        Me.btnUpdateNotes.Size = New System.Drawing.Size(56, 68)
        Me.btnUpdateNotes.TabIndex = 98
        Me.btnUpdateNotes.TabStop = False
        Me.btnUpdateNotes.Text = "Update"
        '
        'pCollection
        '
        Me.pCollection.Controls.Add(Me.rgCollDel)
        Me.pCollection.Controls.Add(Me.LabelControl62)
        Me.pCollection.Controls.Add(Me.LabelControl61)
        Me.pCollection.Controls.Add(Me.txtCollectRef)
        Me.pCollection.Controls.Add(Me.pCollectionOther)
        Me.pCollection.Location = New System.Drawing.Point(544, 314)
        Me.pCollection.Name = "pCollection"
        Me.pCollection.Size = New System.Drawing.Size(296, 104)
        Me.pCollection.TabIndex = 97
        Me.pCollection.Visible = False
        '
        'rgCollDel
        '
        Me.rgCollDel.Location = New System.Drawing.Point(104, 32)
        Me.rgCollDel.Name = "rgCollDel"
        Me.rgCollDel.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Use Delivery"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Use Other")})
        Me.rgCollDel.Size = New System.Drawing.Size(184, 24)
        Me.rgCollDel.TabIndex = 102
        '
        'LabelControl62
        '
        Me.LabelControl62.Location = New System.Drawing.Point(17, 43)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl62.TabIndex = 101
        Me.LabelControl62.Text = "Collection Address"
        '
        'LabelControl61
        '
        Me.LabelControl61.Location = New System.Drawing.Point(37, 18)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl61.TabIndex = 100
        Me.LabelControl61.Text = "Collection Ref"
        '
        'txtCollectRef
        '
        Me.txtCollectRef.Location = New System.Drawing.Point(104, 8)
        Me.txtCollectRef.Name = "txtCollectRef"
        Me.txtCollectRef.Properties.MaxLength = 30
        Me.txtCollectRef.Size = New System.Drawing.Size(184, 20)
        Me.txtCollectRef.TabIndex = 99
        '
        'pCollectionOther
        '
        Me.pCollectionOther.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pCollectionOther.Controls.Add(Me.lblCOLLDELID)
        Me.pCollectionOther.Controls.Add(Me.txtCustCollection)
        Me.pCollectionOther.Controls.Add(Me.LabelControl63)
        Me.pCollectionOther.Location = New System.Drawing.Point(2, 64)
        Me.pCollectionOther.Name = "pCollectionOther"
        Me.pCollectionOther.Size = New System.Drawing.Size(289, 39)
        Me.pCollectionOther.TabIndex = 98
        Me.pCollectionOther.Visible = False
        '
        'lblCOLLDELID
        '
        Me.lblCOLLDELID.Location = New System.Drawing.Point(30, 23)
        Me.lblCOLLDELID.Name = "lblCOLLDELID"
        Me.lblCOLLDELID.Size = New System.Drawing.Size(6, 13)
        Me.lblCOLLDELID.TabIndex = 103
        Me.lblCOLLDELID.Text = "0"
        Me.lblCOLLDELID.Visible = False
        '
        'txtCustCollection
        '
        Me.txtCustCollection.Location = New System.Drawing.Point(112, 8)
        Me.txtCustCollection.Name = "txtCustCollection"
        Me.txtCustCollection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCustCollection.Size = New System.Drawing.Size(176, 20)
        Me.txtCustCollection.TabIndex = 102
        '
        'LabelControl63
        '
        Me.LabelControl63.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl63.TabIndex = 101
        Me.LabelControl63.Text = "Search for Customer"
        '
        'chkCollection
        '
        Me.chkCollection.Location = New System.Drawing.Point(544, 290)
        Me.chkCollection.Name = "chkCollection"
        Me.chkCollection.Properties.Caption = "Collection Required (Valid Link Order SO No required)"
        Me.chkCollection.Size = New System.Drawing.Size(296, 19)
        Me.chkCollection.TabIndex = 96
        Me.chkCollection.TabStop = False
        '
        'btnAddIntNote
        '
        Me.btnAddIntNote.Location = New System.Drawing.Point(784, 162)
        Me.btnAddIntNote.Name = "btnAddIntNote"
        Me.btnAddIntNote.Size = New System.Drawing.Size(56, 34)
        Me.btnAddIntNote.TabIndex = 95
        Me.btnAddIntNote.TabStop = False
        Me.btnAddIntNote.Text = "Update"
        '
        'LabelControl60
        '
        Me.LabelControl60.Location = New System.Drawing.Point(544, 146)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl60.TabIndex = 94
        Me.LabelControl60.Text = "Add to Internal Notes"
        '
        'LabelControl59
        '
        Me.LabelControl59.Location = New System.Drawing.Point(544, 202)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl59.TabIndex = 93
        Me.LabelControl59.Text = "Internal Notes"
        '
        'txtAddIntNote
        '
        Me.txtAddIntNote.Location = New System.Drawing.Point(544, 162)
        Me.txtAddIntNote.Name = "txtAddIntNote"
        Me.txtAddIntNote.Size = New System.Drawing.Size(240, 36)
        Me.txtAddIntNote.TabIndex = 92
        Me.txtAddIntNote.TabStop = False
        '
        'txtIntNote
        '
        Me.txtIntNote.Location = New System.Drawing.Point(544, 218)
        Me.txtIntNote.Name = "txtIntNote"
        Me.txtIntNote.Properties.ReadOnly = True
        Me.txtIntNote.Size = New System.Drawing.Size(240, 68)
        Me.txtIntNote.TabIndex = 91
        Me.txtIntNote.TabStop = False
        '
        'txtReqAppTime
        '
        Me.txtReqAppTime.Location = New System.Drawing.Point(544, 106)
        Me.txtReqAppTime.Name = "txtReqAppTime"
        Me.txtReqAppTime.Properties.MaxLength = 50
        Me.txtReqAppTime.Size = New System.Drawing.Size(240, 20)
        Me.txtReqAppTime.TabIndex = 90
        Me.txtReqAppTime.TabStop = False
        '
        'LabelControl58
        '
        Me.LabelControl58.Location = New System.Drawing.Point(430, 109)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(108, 13)
        Me.LabelControl58.TabIndex = 89
        Me.LabelControl58.Text = "Req Appointment Time"
        '
        'dtpReqAppDate
        '
        Me.dtpReqAppDate.EditValue = Nothing
        Me.dtpReqAppDate.Location = New System.Drawing.Point(544, 82)
        Me.dtpReqAppDate.Name = "dtpReqAppDate"
        Me.dtpReqAppDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpReqAppDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpReqAppDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpReqAppDate.Size = New System.Drawing.Size(96, 20)
        Me.dtpReqAppDate.TabIndex = 87
        Me.dtpReqAppDate.TabStop = False
        '
        'LabelControl57
        '
        Me.LabelControl57.Location = New System.Drawing.Point(430, 85)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl57.TabIndex = 84
        Me.LabelControl57.Text = "Req Appointment Date"
        '
        'LabelControl55
        '
        Me.LabelControl55.Location = New System.Drawing.Point(256, 339)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl55.TabIndex = 82
        Me.LabelControl55.Text = "Link Order No SO"
        '
        'txtLinkOrder
        '
        Me.txtLinkOrder.Location = New System.Drawing.Point(344, 336)
        Me.txtLinkOrder.Name = "txtLinkOrder"
        Me.txtLinkOrder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtLinkOrder.Size = New System.Drawing.Size(128, 20)
        Me.txtLinkOrder.TabIndex = 81
        Me.txtLinkOrder.TabStop = False
        '
        'LabelControl54
        '
        Me.LabelControl54.Location = New System.Drawing.Point(280, 315)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl54.TabIndex = 80
        Me.LabelControl54.Text = "FOC Reason"
        '
        'LabelControl53
        '
        Me.LabelControl53.Location = New System.Drawing.Point(280, 292)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl53.TabIndex = 79
        Me.LabelControl53.Text = "FOC Reason"
        '
        'txtFOC2
        '
        Me.txtFOC2.EditValue = ""
        Me.txtFOC2.Location = New System.Drawing.Point(344, 312)
        Me.txtFOC2.Name = "txtFOC2"
        Me.txtFOC2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtFOC2.Size = New System.Drawing.Size(128, 20)
        Me.txtFOC2.TabIndex = 78
        Me.txtFOC2.TabStop = False
        '
        'txtFOC1
        '
        Me.txtFOC1.EditValue = ""
        Me.txtFOC1.Location = New System.Drawing.Point(344, 289)
        Me.txtFOC1.Name = "txtFOC1"
        Me.txtFOC1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtFOC1.Size = New System.Drawing.Size(128, 20)
        Me.txtFOC1.TabIndex = 77
        Me.txtFOC1.TabStop = False
        '
        'LabelControl52
        '
        Me.LabelControl52.Location = New System.Drawing.Point(256, 200)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl52.TabIndex = 76
        Me.LabelControl52.Text = "Order Notes"
        '
        'LabelControl51
        '
        Me.LabelControl51.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl51.Appearance.Options.UseFont = True
        Me.LabelControl51.Location = New System.Drawing.Point(114, 202)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl51.TabIndex = 75
        Me.LabelControl51.Text = "Order Levels"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(256, 216)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(216, 68)
        Me.txtNotes.TabIndex = 16
        '
        'btnUpdateInfo
        '
        Me.btnUpdateInfo.Appearance.Options.UseTextOptions = True
        Me.btnUpdateInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateInfo.Location = New System.Drawing.Point(114, 390)
        Me.btnUpdateInfo.Name = "btnUpdateInfo"
        Me.btnUpdateInfo.Size = New System.Drawing.Size(136, 28)
        Me.btnUpdateInfo.TabIndex = 17
        Me.btnUpdateInfo.Text = "Update Order Info"
        '
        'LabelControl50
        '
        Me.LabelControl50.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl50.Appearance.Options.UseFont = True
        Me.LabelControl50.Appearance.Options.UseTextOptions = True
        Me.LabelControl50.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl50.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl50.Location = New System.Drawing.Point(9, 364)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl50.TabIndex = 72
        Me.LabelControl50.Text = "Full/Sundry(7)"
        '
        'txtLevel7
        '
        Me.txtLevel7.EditValue = ""
        Me.txtLevel7.Location = New System.Drawing.Point(114, 361)
        Me.txtLevel7.Name = "txtLevel7"
        Me.txtLevel7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtLevel7.Size = New System.Drawing.Size(136, 20)
        Me.txtLevel7.TabIndex = 15
        '
        'LabelControl49
        '
        Me.LabelControl49.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl49.Appearance.Options.UseFont = True
        Me.LabelControl49.Appearance.Options.UseTextOptions = True
        Me.LabelControl49.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl49.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl49.Location = New System.Drawing.Point(-1, 340)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(112, 13)
        Me.LabelControl49.TabIndex = 70
        Me.LabelControl49.Text = "New/Additional(6)"
        '
        'txtLevel6
        '
        Me.txtLevel6.EditValue = ""
        Me.txtLevel6.Location = New System.Drawing.Point(114, 337)
        Me.txtLevel6.Name = "txtLevel6"
        Me.txtLevel6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtLevel6.Size = New System.Drawing.Size(136, 20)
        Me.txtLevel6.TabIndex = 14
        '
        'LabelControl48
        '
        Me.LabelControl48.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl48.Appearance.Options.UseFont = True
        Me.LabelControl48.Appearance.Options.UseTextOptions = True
        Me.LabelControl48.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl48.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl48.Location = New System.Drawing.Point(7, 316)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl48.TabIndex = 68
        Me.LabelControl48.Text = "Cross Charge(5)"
        '
        'txtLevel5
        '
        Me.txtLevel5.EditValue = ""
        Me.txtLevel5.Location = New System.Drawing.Point(114, 313)
        Me.txtLevel5.Name = "txtLevel5"
        Me.txtLevel5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtLevel5.Size = New System.Drawing.Size(136, 20)
        Me.txtLevel5.TabIndex = 13
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Appearance.Options.UseTextOptions = True
        Me.LabelControl47.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl47.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl47.Location = New System.Drawing.Point(8, 292)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl47.TabIndex = 66
        Me.LabelControl47.Text = "Charge Type(4)"
        '
        'txtLevel4
        '
        Me.txtLevel4.EditValue = ""
        Me.txtLevel4.Location = New System.Drawing.Point(114, 289)
        Me.txtLevel4.Name = "txtLevel4"
        Me.txtLevel4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtLevel4.Size = New System.Drawing.Size(136, 20)
        Me.txtLevel4.TabIndex = 12
        '
        'LabelControl46
        '
        Me.LabelControl46.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl46.Appearance.Options.UseFont = True
        Me.LabelControl46.Appearance.Options.UseTextOptions = True
        Me.LabelControl46.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl46.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl46.Location = New System.Drawing.Point(9, 268)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl46.TabIndex = 64
        Me.LabelControl46.Text = "Schedule Type(3)"
        '
        'txtLevel3
        '
        Me.txtLevel3.EditValue = ""
        Me.txtLevel3.Location = New System.Drawing.Point(114, 265)
        Me.txtLevel3.Name = "txtLevel3"
        Me.txtLevel3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtLevel3.Size = New System.Drawing.Size(136, 20)
        Me.txtLevel3.TabIndex = 11
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl45.Appearance.Options.UseFont = True
        Me.LabelControl45.Appearance.Options.UseTextOptions = True
        Me.LabelControl45.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl45.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl45.Location = New System.Drawing.Point(9, 244)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl45.TabIndex = 62
        Me.LabelControl45.Text = "Type(2)"
        '
        'txtLevel2
        '
        Me.txtLevel2.EditValue = ""
        Me.txtLevel2.Location = New System.Drawing.Point(114, 241)
        Me.txtLevel2.Name = "txtLevel2"
        Me.txtLevel2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtLevel2.Size = New System.Drawing.Size(136, 20)
        Me.txtLevel2.TabIndex = 10
        '
        'LabelControl44
        '
        Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl44.Appearance.Options.UseFont = True
        Me.LabelControl44.Appearance.Options.UseTextOptions = True
        Me.LabelControl44.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl44.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl44.Location = New System.Drawing.Point(9, 220)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl44.TabIndex = 60
        Me.LabelControl44.Text = "Category(1)"
        '
        'txtLevel1
        '
        Me.txtLevel1.EditValue = ""
        Me.txtLevel1.Location = New System.Drawing.Point(114, 217)
        Me.txtLevel1.Name = "txtLevel1"
        Me.txtLevel1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtLevel1.Size = New System.Drawing.Size(136, 20)
        Me.txtLevel1.TabIndex = 9
        '
        'LabelControl43
        '
        Me.LabelControl43.Appearance.Options.UseTextOptions = True
        Me.LabelControl43.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl43.Location = New System.Drawing.Point(207, 181)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl43.TabIndex = 58
        Me.LabelControl43.Text = "Drawer Handle"
        '
        'txtDefDrawerHandle
        '
        Me.txtDefDrawerHandle.EditValue = ""
        Me.txtDefDrawerHandle.Location = New System.Drawing.Point(289, 178)
        Me.txtDefDrawerHandle.Name = "txtDefDrawerHandle"
        Me.txtDefDrawerHandle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtDefDrawerHandle.Size = New System.Drawing.Size(88, 20)
        Me.txtDefDrawerHandle.TabIndex = 8
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(9, 181)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl42.TabIndex = 56
        Me.LabelControl42.Text = "Door Handle"
        '
        'txtDefHandle
        '
        Me.txtDefHandle.EditValue = ""
        Me.txtDefHandle.Location = New System.Drawing.Point(113, 178)
        Me.txtDefHandle.Name = "txtDefHandle"
        Me.txtDefHandle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtDefHandle.Size = New System.Drawing.Size(88, 20)
        Me.txtDefHandle.TabIndex = 7
        '
        'LabelControl41
        '
        Me.LabelControl41.Location = New System.Drawing.Point(9, 157)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl41.TabIndex = 54
        Me.LabelControl41.Text = "Default Worktop"
        '
        'txtDefWorktop
        '
        Me.txtDefWorktop.EditValue = ""
        Me.txtDefWorktop.Location = New System.Drawing.Point(113, 154)
        Me.txtDefWorktop.Name = "txtDefWorktop"
        Me.txtDefWorktop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtDefWorktop.Size = New System.Drawing.Size(176, 20)
        Me.txtDefWorktop.TabIndex = 6
        '
        'LabelControl40
        '
        Me.LabelControl40.Location = New System.Drawing.Point(9, 133)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl40.TabIndex = 52
        Me.LabelControl40.Text = "Default Colour"
        '
        'txtDefCarcass
        '
        Me.txtDefCarcass.EditValue = ""
        Me.txtDefCarcass.Location = New System.Drawing.Point(113, 130)
        Me.txtDefCarcass.Name = "txtDefCarcass"
        Me.txtDefCarcass.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtDefCarcass.Size = New System.Drawing.Size(176, 20)
        Me.txtDefCarcass.TabIndex = 5
        '
        'LabelControl39
        '
        Me.LabelControl39.Location = New System.Drawing.Point(9, 109)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl39.TabIndex = 50
        Me.LabelControl39.Text = "Default Range"
        '
        'txtDefRange
        '
        Me.txtDefRange.EditValue = ""
        Me.txtDefRange.Location = New System.Drawing.Point(113, 106)
        Me.txtDefRange.Name = "txtDefRange"
        Me.txtDefRange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtDefRange.Size = New System.Drawing.Size(176, 20)
        Me.txtDefRange.TabIndex = 4
        '
        'btnUpdateCustRef
        '
        Me.btnUpdateCustRef.Location = New System.Drawing.Point(295, 80)
        Me.btnUpdateCustRef.Name = "btnUpdateCustRef"
        Me.btnUpdateCustRef.Size = New System.Drawing.Size(64, 21)
        Me.btnUpdateCustRef.TabIndex = 48
        Me.btnUpdateCustRef.TabStop = False
        Me.btnUpdateCustRef.Text = "Update"
        '
        'txtCustRef
        '
        Me.txtCustRef.Location = New System.Drawing.Point(113, 82)
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustRef.Properties.MaxLength = 50
        Me.txtCustRef.Size = New System.Drawing.Size(176, 20)
        Me.txtCustRef.TabIndex = 3
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.Location = New System.Drawing.Point(9, 85)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl38.TabIndex = 46
        Me.LabelControl38.Text = "Customer Ref"
        '
        'dtpDelDate
        '
        Me.dtpDelDate.EditValue = Nothing
        Me.dtpDelDate.Location = New System.Drawing.Point(113, 58)
        Me.dtpDelDate.Name = "dtpDelDate"
        Me.dtpDelDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.dtpDelDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpDelDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDelDate.Size = New System.Drawing.Size(96, 20)
        Me.dtpDelDate.TabIndex = 2
        '
        'LabelControl35
        '
        Me.LabelControl35.Location = New System.Drawing.Point(9, 61)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl35.TabIndex = 41
        Me.LabelControl35.Text = "Req Del Date"
        '
        'txtCustBudget
        '
        Me.txtCustBudget.Location = New System.Drawing.Point(752, 32)
        Me.txtCustBudget.Name = "txtCustBudget"
        Me.txtCustBudget.Size = New System.Drawing.Size(72, 20)
        Me.txtCustBudget.TabIndex = 39
        Me.txtCustBudget.TabStop = False
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(688, 35)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl34.TabIndex = 38
        Me.LabelControl34.Text = "Budget"
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(688, 11)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl33.TabIndex = 37
        Me.LabelControl33.Text = "Age Bracket"
        '
        'txtCustAge
        '
        Me.txtCustAge.EditValue = ""
        Me.txtCustAge.Location = New System.Drawing.Point(752, 8)
        Me.txtCustAge.Name = "txtCustAge"
        Me.txtCustAge.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtCustAge.Size = New System.Drawing.Size(88, 20)
        Me.txtCustAge.TabIndex = 36
        Me.txtCustAge.TabStop = False
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(458, 59)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl32.TabIndex = 35
        Me.LabelControl32.Text = "Payment Method"
        '
        'txtPaymentMethod
        '
        Me.txtPaymentMethod.EditValue = ""
        Me.txtPaymentMethod.Location = New System.Drawing.Point(544, 56)
        Me.txtPaymentMethod.Name = "txtPaymentMethod"
        Me.txtPaymentMethod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtPaymentMethod.Size = New System.Drawing.Size(136, 20)
        Me.txtPaymentMethod.TabIndex = 34
        Me.txtPaymentMethod.TabStop = False
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(458, 35)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl30.TabIndex = 33
        Me.LabelControl30.Text = "Source Detail"
        '
        'txtSourceDetail
        '
        Me.txtSourceDetail.EditValue = ""
        Me.txtSourceDetail.Location = New System.Drawing.Point(544, 32)
        Me.txtSourceDetail.Name = "txtSourceDetail"
        Me.txtSourceDetail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtSourceDetail.Size = New System.Drawing.Size(136, 20)
        Me.txtSourceDetail.TabIndex = 32
        Me.txtSourceDetail.TabStop = False
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(459, 11)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Source Master"
        '
        'txtSourceMaster
        '
        Me.txtSourceMaster.EditValue = ""
        Me.txtSourceMaster.Location = New System.Drawing.Point(544, 8)
        Me.txtSourceMaster.Name = "txtSourceMaster"
        Me.txtSourceMaster.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtSourceMaster.Size = New System.Drawing.Size(136, 20)
        Me.txtSourceMaster.TabIndex = 30
        Me.txtSourceMaster.TabStop = False
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(8, 35)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl28.TabIndex = 29
        Me.LabelControl28.Text = "Contact Person"
        '
        'txtContactPerson
        '
        Me.txtContactPerson.EditValue = ""
        Me.txtContactPerson.Location = New System.Drawing.Point(112, 32)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtContactPerson.Size = New System.Drawing.Size(136, 20)
        Me.txtContactPerson.TabIndex = 1
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl27.TabIndex = 27
        Me.LabelControl27.Text = "Sales Person"
        '
        'txtSalesPerson
        '
        Me.txtSalesPerson.EditValue = ""
        Me.txtSalesPerson.Location = New System.Drawing.Point(112, 8)
        Me.txtSalesPerson.Name = "txtSalesPerson"
        Me.txtSalesPerson.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType((-5), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.txtSalesPerson.Size = New System.Drawing.Size(136, 20)
        Me.txtSalesPerson.TabIndex = 0
        '
        'xtpOrderVers
        '
        Me.xtpOrderVers.Controls.Add(Me.GroupControl1)
        Me.xtpOrderVers.Name = "xtpOrderVers"
        Me.xtpOrderVers.Size = New System.Drawing.Size(948, 560)
        Me.xtpOrderVers.Text = "Order Revisions"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.pRevisionDetails)
        Me.GroupControl1.Controls.Add(Me.PanelControl18)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(948, 560)
        Me.GroupControl1.TabIndex = 108
        Me.GroupControl1.Text = "Order Versions"
    End Sub

End Class
