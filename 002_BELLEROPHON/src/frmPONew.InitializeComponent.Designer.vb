Partial Public Class frmPONew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPONew))
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.lviewItems = New System.Windows.Forms.ListView()
        Me.iAuth = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iQty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iDesc = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iNR = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iIE = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iValue = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iVatable = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iVAT = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iTot = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iOurCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iEmpName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iDept = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iRef = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iCustName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iCustRef = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iJobNo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iEmpID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iAddBy = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iAddTime = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iAddDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iLUPDBy = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iLUPDTime = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iLUPDDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iCostCentre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iCostCentreID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iQtyRec = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iItemSYSID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iCollated = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iAccCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iAccCodeID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.iPackSize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lblAccCodeID = New System.Windows.Forms.Label()
        Me.lblCostCentreID = New System.Windows.Forms.Label()
        Me.btnCopyPO = New System.Windows.Forms.Button()
        Me.ilistSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.btnUpdatePO = New System.Windows.Forms.Button()
        Me.btnDelItem = New System.Windows.Forms.Button()
        Me.btnClearAll = New System.Windows.Forms.Button()
        Me.btnSavePO = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtAmendPO = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.btnAmend = New System.Windows.Forms.Button()
        Me.btnNewPO = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkboxOveridePOQty = New System.Windows.Forms.CheckBox()
        Me.txtPackSize = New System.Windows.Forms.TextBox()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.btnLUAccCode = New System.Windows.Forms.Button()
        Me.txtAccCode = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.btnLUCostCentre = New System.Windows.Forms.Button()
        Me.txtCostCentre = New System.Windows.Forms.TextBox()
        Me.lblItemID = New System.Windows.Forms.Label()
        Me.btnCodeSearch = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnClearItem = New System.Windows.Forms.Button()
        Me.btnUpdateItem = New System.Windows.Forms.Button()
        Me.btnAddItem = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtOurCode = New System.Windows.Forms.TextBox()
        Me.txtVatable = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtIntorExt = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNeworRep = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtItemValue = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.pInternal = New System.Windows.Forms.Panel()
        Me.btnClearInt = New System.Windows.Forms.Button()
        Me.txtRef = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblDept = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboxEmpName = New System.Windows.Forms.ComboBox()
        Me.pExternal = New System.Windows.Forms.Panel()
        Me.btnClearExt = New System.Windows.Forms.Button()
        Me.txtJobNo = New System.Windows.Forms.TextBox()
        Me.txtCustRef = New System.Windows.Forms.TextBox()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pDel = New System.Windows.Forms.Panel()
        Me.btnCloseDel = New System.Windows.Forms.Button()
        Me.btnUseDel = New System.Windows.Forms.Button()
        Me.btnFindDel = New System.Windows.Forms.Button()
        Me.chkboxDD = New System.Windows.Forms.CheckBox()
        Me.txtDelSearch = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lvDelAdds = New System.Windows.Forms.ListView()
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblDELADDID = New System.Windows.Forms.Label()
        Me.txtDelAddress = New System.Windows.Forms.TextBox()
        Me.btnChangeDate = New System.Windows.Forms.Button()
        Me.lblOrderNo = New System.Windows.Forms.Label()
        Me.lblSUPID = New System.Windows.Forms.Label()
        Me.btnChangeDel = New System.Windows.Forms.Button()
        Me.chkReqDelDate = New System.Windows.Forms.CheckBox()
        Me.dtpReqDelDate = New System.Windows.Forms.DateTimePicker()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtSuppRef = New System.Windows.Forms.TextBox()
        Me.lblAvailToSpend = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblYourStatus = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblPeriodNo = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblCreditLimit = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblCustNo = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSupAddress = New System.Windows.Forms.TextBox()
        Me.btnAddCust = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboxCustName = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtVAT = New System.Windows.Forms.TextBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblTotalExVAT = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblOrderedBy = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSuppCode = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAddSupp = New System.Windows.Forms.Button()
        Me.cboxSuppName = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tCheckUserStatus = New System.Windows.Forms.Timer(Me.components)
        Me.pTop.SuspendLayout
        Me.pMain.SuspendLayout
        Me.Panel3.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.pInternal.SuspendLayout
        Me.pExternal.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.pDel.SuspendLayout
        Me.SuspendLayout
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(928, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(926, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "New/Amend P.O.'s"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(928, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = false
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.Controls.Add(Me.lviewItems)
        Me.pMain.Controls.Add(Me.Panel3)
        Me.pMain.Controls.Add(Me.Panel2)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'lviewItems
        '
        Me.lviewItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.iAuth, Me.iCode, Me.iQty, Me.iDesc, Me.iNR, Me.iIE, Me.iValue, Me.iVatable, Me.iVAT, Me.iTot, Me.iOurCode, Me.iEmpName, Me.iDept, Me.iRef, Me.iCustName, Me.iCustRef, Me.iJobNo, Me.iEmpID, Me.iAddBy, Me.iAddTime, Me.iAddDate, Me.iLUPDBy, Me.iLUPDTime, Me.iLUPDDate, Me.iCostCentre, Me.iCostCentreID, Me.iStatus, Me.iQtyRec, Me.iItemSYSID, Me.iCollated, Me.iAccCode, Me.iAccCodeID, Me.iPackSize})
        Me.lviewItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lviewItems.FullRowSelect = true
        Me.lviewItems.GridLines = true
        Me.lviewItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewItems.HideSelection = false
        Me.lviewItems.Location = New System.Drawing.Point(0, 264)
        Me.lviewItems.MultiSelect = false
        Me.lviewItems.Name = "lviewItems"
        Me.lviewItems.Size = New System.Drawing.Size(664, 300)
        Me.lviewItems.TabIndex = 17
        Me.lviewItems.TabStop = false
        Me.lviewItems.UseCompatibleStateImageBehavior = false
        Me.lviewItems.View = System.Windows.Forms.View.Details
        '
        'iAuth
        '
        Me.iAuth.Text = "Auth"
        Me.iAuth.Width = 35
        '
        'iCode
        '
        Me.iCode.Text = "Code"
        Me.iCode.Width = 80
        '
        'iQty
        '
        Me.iQty.Text = "Qty"
        Me.iQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.iQty.Width = 50
        '
        'iDesc
        '
        Me.iDesc.Text = "Description"
        Me.iDesc.Width = 200
        '
        'iNR
        '
        Me.iNR.Text = "N/R"
        Me.iNR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.iNR.Width = 35
        '
        'iIE
        '
        Me.iIE.Text = "I/E"
        Me.iIE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.iIE.Width = 35
        '
        'iValue
        '
        Me.iValue.Text = "Value"
        Me.iValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.iValue.Width = 70
        '
        'iVatable
        '
        Me.iVatable.Text = "Vatable"
        Me.iVatable.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.iVatable.Width = 50
        '
        'iVAT
        '
        Me.iVAT.Text = "VAT"
        Me.iVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.iVAT.Width = 50
        '
        'iTot
        '
        Me.iTot.Text = "Total"
        Me.iTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'iOurCode
        '
        Me.iOurCode.Text = "Our Code"
        '
        'iEmpName
        '
        Me.iEmpName.Text = "Employee Name"
        Me.iEmpName.Width = 90
        '
        'iDept
        '
        Me.iDept.Text = "Dept"
        Me.iDept.Width = 50
        '
        'iRef
        '
        Me.iRef.Text = "Ref"
        Me.iRef.Width = 50
        '
        'iCustName
        '
        Me.iCustName.Text = "Cust Name"
        '
        'iCustRef
        '
        Me.iCustRef.Text = "Cust Ref"
        Me.iCustRef.Width = 55
        '
        'iJobNo
        '
        Me.iJobNo.Text = "Job No"
        Me.iJobNo.Width = 50
        '
        'iEmpID
        '
        Me.iEmpID.Text = "Emp ID"
        Me.iEmpID.Width = 0
        '
        'iAddBy
        '
        Me.iAddBy.Text = "AddedBy"
        Me.iAddBy.Width = 0
        '
        'iAddTime
        '
        Me.iAddTime.Text = "AddTime"
        Me.iAddTime.Width = 0
        '
        'iAddDate
        '
        Me.iAddDate.Text = "AddDate"
        Me.iAddDate.Width = 0
        '
        'iLUPDBy
        '
        Me.iLUPDBy.Text = "LastUPDBy"
        Me.iLUPDBy.Width = 0
        '
        'iLUPDTime
        '
        Me.iLUPDTime.Text = "LastUPDTime"
        Me.iLUPDTime.Width = 0
        '
        'iLUPDDate
        '
        Me.iLUPDDate.Text = "LastUPDDate"
        Me.iLUPDDate.Width = 0
        '
        'iCostCentre
        '
        Me.iCostCentre.Text = "Cost Centre"
        '
        'iCostCentreID
        '
        Me.iCostCentreID.Text = "CCentreID"
        Me.iCostCentreID.Width = 0
        '
        'iStatus
        '
        Me.iStatus.Text = "Status"
        Me.iStatus.Width = 50
        '
        'iQtyRec
        '
        Me.iQtyRec.Text = "Qty Rec"
        '
        'iItemSYSID
        '
        Me.iItemSYSID.Text = "ITEMSYSID"
        Me.iItemSYSID.Width = 0
        '
        'iCollated
        '
        Me.iCollated.Text = "Collated"
        '
        'iAccCode
        '
        Me.iAccCode.Text = "Acc Code"
        '
        'iAccCodeID
        '
        Me.iAccCodeID.Text = "AccCodeID"
        '
        'iPackSize
        '
        Me.iPackSize.Text = "PackSize"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label43)
        Me.Panel3.Controls.Add(Me.txtNotes)
        Me.Panel3.Controls.Add(Me.lblAccCodeID)
        Me.Panel3.Controls.Add(Me.lblCostCentreID)
        Me.Panel3.Controls.Add(Me.btnCopyPO)
        Me.Panel3.Controls.Add(Me.btnUpdatePO)
        Me.Panel3.Controls.Add(Me.btnDelItem)
        Me.Panel3.Controls.Add(Me.btnClearAll)
        Me.Panel3.Controls.Add(Me.btnSavePO)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.txtAmendPO)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.btnAmend)
        Me.Panel3.Controls.Add(Me.btnNewPO)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(664, 264)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(264, 300)
        Me.Panel3.TabIndex = 20
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(0, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(48, 16)
        Me.Label43.TabIndex = 126
        Me.Label43.Text = "Notes"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtNotes.Location = New System.Drawing.Point(48, 16)
        Me.txtNotes.MaxLength = 0
        Me.txtNotes.Multiline = true
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(208, 48)
        Me.txtNotes.TabIndex = 125
        '
        'lblAccCodeID
        '
        Me.lblAccCodeID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccCodeID.ForeColor = System.Drawing.Color.Navy
        Me.lblAccCodeID.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAccCodeID.Location = New System.Drawing.Point(16, 264)
        Me.lblAccCodeID.Name = "lblAccCodeID"
        Me.lblAccCodeID.Size = New System.Drawing.Size(80, 16)
        Me.lblAccCodeID.TabIndex = 124
        Me.lblAccCodeID.Text = "0"
        Me.lblAccCodeID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAccCodeID.Visible = false
        '
        'lblCostCentreID
        '
        Me.lblCostCentreID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostCentreID.ForeColor = System.Drawing.Color.Navy
        Me.lblCostCentreID.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCostCentreID.Location = New System.Drawing.Point(16, 280)
        Me.lblCostCentreID.Name = "lblCostCentreID"
        Me.lblCostCentreID.Size = New System.Drawing.Size(80, 16)
        Me.lblCostCentreID.TabIndex = 123
        Me.lblCostCentreID.Text = "0"
        Me.lblCostCentreID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCostCentreID.Visible = false
        '
        'btnCopyPO
        '
        Me.btnCopyPO.BackColor = System.Drawing.Color.White
        Me.btnCopyPO.Enabled = false
        Me.btnCopyPO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyPO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyPO.ImageIndex = 6
        Me.btnCopyPO.ImageList = Me.ilistSmall
        Me.btnCopyPO.Location = New System.Drawing.Point(8, 72)
        Me.btnCopyPO.Name = "btnCopyPO"
        Me.btnCopyPO.Size = New System.Drawing.Size(120, 32)
        Me.btnCopyPO.TabIndex = 115
        Me.btnCopyPO.TabStop = false
        Me.btnCopyPO.Text = "    Copy This P.O. To a New P.O."
        Me.btnCopyPO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCopyPO.UseVisualStyleBackColor = false
        '
        'ilistSmall
        '
        Me.ilistSmall.ImageStream = CType(resources.GetObject("ilistSmall.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ilistSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilistSmall.Images.SetKeyName(0, "")
        Me.ilistSmall.Images.SetKeyName(1, "")
        Me.ilistSmall.Images.SetKeyName(2, "")
        Me.ilistSmall.Images.SetKeyName(3, "")
        Me.ilistSmall.Images.SetKeyName(4, "")
        Me.ilistSmall.Images.SetKeyName(5, "")
        Me.ilistSmall.Images.SetKeyName(6, "")
        '
        'btnUpdatePO
        '
        Me.btnUpdatePO.BackColor = System.Drawing.Color.White
        Me.btnUpdatePO.Enabled = false
        Me.btnUpdatePO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdatePO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdatePO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdatePO.ImageIndex = 0
        Me.btnUpdatePO.ImageList = Me.ilistSmall
        Me.btnUpdatePO.Location = New System.Drawing.Point(136, 148)
        Me.btnUpdatePO.Name = "btnUpdatePO"
        Me.btnUpdatePO.Size = New System.Drawing.Size(120, 32)
        Me.btnUpdatePO.TabIndex = 106
        Me.btnUpdatePO.TabStop = false
        Me.btnUpdatePO.Text = "Update P.O."
        Me.btnUpdatePO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdatePO.UseVisualStyleBackColor = false
        '
        'btnDelItem
        '
        Me.btnDelItem.BackColor = System.Drawing.Color.White
        Me.btnDelItem.Enabled = false
        Me.btnDelItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelItem.ImageIndex = 1
        Me.btnDelItem.ImageList = Me.ilistSmall
        Me.btnDelItem.Location = New System.Drawing.Point(136, 110)
        Me.btnDelItem.Name = "btnDelItem"
        Me.btnDelItem.Size = New System.Drawing.Size(120, 32)
        Me.btnDelItem.TabIndex = 105
        Me.btnDelItem.TabStop = false
        Me.btnDelItem.Text = "Delete Selected Item in List"
        Me.btnDelItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelItem.UseVisualStyleBackColor = false
        '
        'btnClearAll
        '
        Me.btnClearAll.BackColor = System.Drawing.Color.White
        Me.btnClearAll.Enabled = false
        Me.btnClearAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearAll.ImageIndex = 1
        Me.btnClearAll.ImageList = Me.ilistSmall
        Me.btnClearAll.Location = New System.Drawing.Point(8, 110)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(120, 32)
        Me.btnClearAll.TabIndex = 104
        Me.btnClearAll.TabStop = false
        Me.btnClearAll.Text = "      Delete All Items in List"
        Me.btnClearAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearAll.UseVisualStyleBackColor = false
        '
        'btnSavePO
        '
        Me.btnSavePO.BackColor = System.Drawing.Color.White
        Me.btnSavePO.Enabled = false
        Me.btnSavePO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavePO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavePO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSavePO.ImageIndex = 0
        Me.btnSavePO.ImageList = Me.ilistSmall
        Me.btnSavePO.Location = New System.Drawing.Point(8, 148)
        Me.btnSavePO.Name = "btnSavePO"
        Me.btnSavePO.Size = New System.Drawing.Size(120, 32)
        Me.btnSavePO.TabIndex = 103
        Me.btnSavePO.TabStop = false
        Me.btnSavePO.Text = "Save New P.O."
        Me.btnSavePO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSavePO.UseVisualStyleBackColor = false
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(0, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(264, 16)
        Me.Label23.TabIndex = 100
        Me.Label23.Text = "Options"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAmendPO
        '
        Me.txtAmendPO.BackColor = System.Drawing.Color.Honeydew
        Me.txtAmendPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmendPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmendPO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtAmendPO.Location = New System.Drawing.Point(24, 197)
        Me.txtAmendPO.MaxLength = 12
        Me.txtAmendPO.Name = "txtAmendPO"
        Me.txtAmendPO.Size = New System.Drawing.Size(104, 21)
        Me.txtAmendPO.TabIndex = 97
        Me.txtAmendPO.TabStop = false
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(24, 183)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(104, 16)
        Me.Label32.TabIndex = 96
        Me.Label32.Text = "P.O. No to Amend"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAmend
        '
        Me.btnAmend.BackColor = System.Drawing.Color.White
        Me.btnAmend.Enabled = false
        Me.btnAmend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAmend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAmend.ImageIndex = 5
        Me.btnAmend.ImageList = Me.ilistSmall
        Me.btnAmend.Location = New System.Drawing.Point(136, 186)
        Me.btnAmend.Name = "btnAmend"
        Me.btnAmend.Size = New System.Drawing.Size(120, 32)
        Me.btnAmend.TabIndex = 94
        Me.btnAmend.TabStop = false
        Me.btnAmend.Text = "Amend P.O."
        Me.btnAmend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAmend.UseVisualStyleBackColor = false
        '
        'btnNewPO
        '
        Me.btnNewPO.BackColor = System.Drawing.Color.White
        Me.btnNewPO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewPO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewPO.ImageIndex = 2
        Me.btnNewPO.ImageList = Me.ilistSmall
        Me.btnNewPO.Location = New System.Drawing.Point(136, 72)
        Me.btnNewPO.Name = "btnNewPO"
        Me.btnNewPO.Size = New System.Drawing.Size(120, 32)
        Me.btnNewPO.TabIndex = 96
        Me.btnNewPO.TabStop = false
        Me.btnNewPO.Text = "New P.O."
        Me.btnNewPO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNewPO.UseVisualStyleBackColor = false
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkboxOveridePOQty)
        Me.Panel2.Controls.Add(Me.txtPackSize)
        Me.Panel2.Controls.Add(Me.txtQty)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.btnLUAccCode)
        Me.Panel2.Controls.Add(Me.txtAccCode)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.btnLUCostCentre)
        Me.Panel2.Controls.Add(Me.txtCostCentre)
        Me.Panel2.Controls.Add(Me.lblItemID)
        Me.Panel2.Controls.Add(Me.btnCodeSearch)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.btnClearItem)
        Me.Panel2.Controls.Add(Me.btnUpdateItem)
        Me.Panel2.Controls.Add(Me.btnAddItem)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.txtOurCode)
        Me.Panel2.Controls.Add(Me.txtVatable)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.txtIntorExt)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.txtNeworRep)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.txtItemValue)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.txtDesc)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.txtCode)
        Me.Panel2.Controls.Add(Me.pInternal)
        Me.Panel2.Controls.Add(Me.pExternal)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel2.Location = New System.Drawing.Point(0, 168)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(928, 96)
        Me.Panel2.TabIndex = 19
        '
        'chkboxOveridePOQty
        '
        Me.chkboxOveridePOQty.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxOveridePOQty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxOveridePOQty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxOveridePOQty.ForeColor = System.Drawing.Color.Navy
        Me.chkboxOveridePOQty.Location = New System.Drawing.Point(130, 19)
        Me.chkboxOveridePOQty.Name = "chkboxOveridePOQty"
        Me.chkboxOveridePOQty.Size = New System.Drawing.Size(24, 13)
        Me.chkboxOveridePOQty.TabIndex = 128
        Me.chkboxOveridePOQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxOveridePOQty.UseVisualStyleBackColor = true
        '
        'txtPackSize
        '
        Me.txtPackSize.BackColor = System.Drawing.Color.MistyRose
        Me.txtPackSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPackSize.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPackSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtPackSize.Location = New System.Drawing.Point(208, 32)
        Me.txtPackSize.MaxLength = 25
        Me.txtPackSize.Name = "txtPackSize"
        Me.txtPackSize.ReadOnly = true
        Me.txtPackSize.Size = New System.Drawing.Size(64, 21)
        Me.txtPackSize.TabIndex = 124
        Me.txtPackSize.TabStop = false
        '
        'txtQty
        '
        Me.txtQty.BackColor = System.Drawing.Color.Honeydew
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtQty.Location = New System.Drawing.Point(144, 32)
        Me.txtQty.MaxLength = 7
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(52, 21)
        Me.txtQty.TabIndex = 4
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(193, 32)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(17, 16)
        Me.Label45.TabIndex = 125
        Me.Label45.Text = "/"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(205, 16)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(67, 16)
        Me.Label44.TabIndex = 123
        Me.Label44.Text = "PackSize"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLUAccCode
        '
        Me.btnLUAccCode.BackColor = System.Drawing.Color.White
        Me.btnLUAccCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUAccCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUAccCode.ImageIndex = 4
        Me.btnLUAccCode.Location = New System.Drawing.Point(655, 72)
        Me.btnLUAccCode.Name = "btnLUAccCode"
        Me.btnLUAccCode.Size = New System.Drawing.Size(25, 21)
        Me.btnLUAccCode.TabIndex = 122
        Me.btnLUAccCode.TabStop = false
        Me.btnLUAccCode.Text = "..."
        Me.btnLUAccCode.UseVisualStyleBackColor = false
        '
        'txtAccCode
        '
        Me.txtAccCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtAccCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtAccCode.Location = New System.Drawing.Point(576, 72)
        Me.txtAccCode.MaxLength = 12
        Me.txtAccCode.Name = "txtAccCode"
        Me.txtAccCode.Size = New System.Drawing.Size(80, 21)
        Me.txtAccCode.TabIndex = 121
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(568, 56)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(104, 16)
        Me.Label38.TabIndex = 120
        Me.Label38.Text = "Account Code"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLUCostCentre
        '
        Me.btnLUCostCentre.BackColor = System.Drawing.Color.White
        Me.btnLUCostCentre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUCostCentre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUCostCentre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUCostCentre.ImageIndex = 4
        Me.btnLUCostCentre.Location = New System.Drawing.Point(775, 72)
        Me.btnLUCostCentre.Name = "btnLUCostCentre"
        Me.btnLUCostCentre.Size = New System.Drawing.Size(25, 21)
        Me.btnLUCostCentre.TabIndex = 119
        Me.btnLUCostCentre.TabStop = false
        Me.btnLUCostCentre.Text = "..."
        Me.btnLUCostCentre.UseVisualStyleBackColor = false
        '
        'txtCostCentre
        '
        Me.txtCostCentre.BackColor = System.Drawing.Color.Honeydew
        Me.txtCostCentre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostCentre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCostCentre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostCentre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtCostCentre.Location = New System.Drawing.Point(696, 72)
        Me.txtCostCentre.MaxLength = 12
        Me.txtCostCentre.Name = "txtCostCentre"
        Me.txtCostCentre.Size = New System.Drawing.Size(80, 21)
        Me.txtCostCentre.TabIndex = 118
        '
        'lblItemID
        '
        Me.lblItemID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemID.ForeColor = System.Drawing.Color.Navy
        Me.lblItemID.Location = New System.Drawing.Point(384, 16)
        Me.lblItemID.Name = "lblItemID"
        Me.lblItemID.Size = New System.Drawing.Size(104, 16)
        Me.lblItemID.TabIndex = 117
        Me.lblItemID.Text = "0"
        Me.lblItemID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblItemID.Visible = false
        '
        'btnCodeSearch
        '
        Me.btnCodeSearch.BackColor = System.Drawing.Color.White
        Me.btnCodeSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCodeSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCodeSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCodeSearch.ImageIndex = 4
        Me.btnCodeSearch.Location = New System.Drawing.Point(111, 32)
        Me.btnCodeSearch.Name = "btnCodeSearch"
        Me.btnCodeSearch.Size = New System.Drawing.Size(25, 21)
        Me.btnCodeSearch.TabIndex = 116
        Me.btnCodeSearch.TabStop = false
        Me.btnCodeSearch.Text = "..."
        Me.btnCodeSearch.UseVisualStyleBackColor = false
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(696, 56)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 16)
        Me.Label33.TabIndex = 111
        Me.Label33.Text = "Cost Centre"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClearItem
        '
        Me.btnClearItem.BackColor = System.Drawing.Color.White
        Me.btnClearItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearItem.ImageIndex = 4
        Me.btnClearItem.ImageList = Me.ilistSmall
        Me.btnClearItem.Location = New System.Drawing.Point(808, 18)
        Me.btnClearItem.Name = "btnClearItem"
        Me.btnClearItem.Size = New System.Drawing.Size(120, 24)
        Me.btnClearItem.TabIndex = 110
        Me.btnClearItem.TabStop = false
        Me.btnClearItem.Text = "Clear All Info"
        Me.btnClearItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearItem.UseVisualStyleBackColor = false
        '
        'btnUpdateItem
        '
        Me.btnUpdateItem.BackColor = System.Drawing.Color.White
        Me.btnUpdateItem.Enabled = false
        Me.btnUpdateItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateItem.ImageIndex = 0
        Me.btnUpdateItem.ImageList = Me.ilistSmall
        Me.btnUpdateItem.Location = New System.Drawing.Point(808, 70)
        Me.btnUpdateItem.Name = "btnUpdateItem"
        Me.btnUpdateItem.Size = New System.Drawing.Size(120, 24)
        Me.btnUpdateItem.TabIndex = 109
        Me.btnUpdateItem.TabStop = false
        Me.btnUpdateItem.Text = "Update Item"
        Me.btnUpdateItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateItem.UseVisualStyleBackColor = false
        '
        'btnAddItem
        '
        Me.btnAddItem.BackColor = System.Drawing.Color.White
        Me.btnAddItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddItem.ImageIndex = 3
        Me.btnAddItem.ImageList = Me.ilistSmall
        Me.btnAddItem.Location = New System.Drawing.Point(808, 44)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(120, 24)
        Me.btnAddItem.TabIndex = 11
        Me.btnAddItem.Text = "Add New Item"
        Me.btnAddItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddItem.UseVisualStyleBackColor = false
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(696, 16)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 16)
        Me.Label31.TabIndex = 108
        Me.Label31.Text = "Our Code"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOurCode
        '
        Me.txtOurCode.BackColor = System.Drawing.Color.MistyRose
        Me.txtOurCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOurCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOurCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOurCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtOurCode.Location = New System.Drawing.Point(688, 32)
        Me.txtOurCode.MaxLength = 25
        Me.txtOurCode.Name = "txtOurCode"
        Me.txtOurCode.ReadOnly = true
        Me.txtOurCode.Size = New System.Drawing.Size(112, 21)
        Me.txtOurCode.TabIndex = 6
        Me.txtOurCode.TabStop = false
        '
        'txtVatable
        '
        Me.txtVatable.BackColor = System.Drawing.Color.Honeydew
        Me.txtVatable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVatable.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVatable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVatable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtVatable.Location = New System.Drawing.Point(656, 32)
        Me.txtVatable.MaxLength = 1
        Me.txtVatable.Name = "txtVatable"
        Me.txtVatable.ReadOnly = true
        Me.txtVatable.Size = New System.Drawing.Size(24, 21)
        Me.txtVatable.TabIndex = 7
        Me.txtVatable.TabStop = false
        Me.txtVatable.Text = "Y"
        Me.txtVatable.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(640, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 16)
        Me.Label24.TabIndex = 103
        Me.Label24.Text = "Vatable"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIntorExt
        '
        Me.txtIntorExt.BackColor = System.Drawing.Color.Honeydew
        Me.txtIntorExt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntorExt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIntorExt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntorExt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtIntorExt.Location = New System.Drawing.Point(536, 32)
        Me.txtIntorExt.MaxLength = 1
        Me.txtIntorExt.Name = "txtIntorExt"
        Me.txtIntorExt.ReadOnly = true
        Me.txtIntorExt.Size = New System.Drawing.Size(24, 21)
        Me.txtIntorExt.TabIndex = 5
        Me.txtIntorExt.TabStop = false
        Me.txtIntorExt.Text = "I"
        Me.txtIntorExt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(528, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 16)
        Me.Label20.TabIndex = 102
        Me.Label20.Tag = "Internal or External"
        Me.Label20.Text = "I/E"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNeworRep
        '
        Me.txtNeworRep.BackColor = System.Drawing.Color.Honeydew
        Me.txtNeworRep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNeworRep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNeworRep.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNeworRep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtNeworRep.Location = New System.Drawing.Point(496, 32)
        Me.txtNeworRep.MaxLength = 1
        Me.txtNeworRep.Name = "txtNeworRep"
        Me.txtNeworRep.ReadOnly = true
        Me.txtNeworRep.Size = New System.Drawing.Size(24, 21)
        Me.txtNeworRep.TabIndex = 4
        Me.txtNeworRep.TabStop = false
        Me.txtNeworRep.Text = "N"
        Me.txtNeworRep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.White
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(928, 16)
        Me.Label22.TabIndex = 99
        Me.Label22.Text = "Add/Update Items"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(566, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(74, 16)
        Me.Label21.TabIndex = 98
        Me.Label21.Text = "Item Cost"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtItemValue
        '
        Me.txtItemValue.BackColor = System.Drawing.Color.Honeydew
        Me.txtItemValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemValue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtItemValue.Location = New System.Drawing.Point(584, 32)
        Me.txtItemValue.MaxLength = 8
        Me.txtItemValue.Name = "txtItemValue"
        Me.txtItemValue.Size = New System.Drawing.Size(56, 21)
        Me.txtItemValue.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(488, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 16)
        Me.Label19.TabIndex = 94
        Me.Label19.Tag = "New or Replacement"
        Me.Label19.Text = "N/R"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(275, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 16)
        Me.Label18.TabIndex = 83
        Me.Label18.Text = "Description"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDesc
        '
        Me.txtDesc.BackColor = System.Drawing.Color.Honeydew
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtDesc.Location = New System.Drawing.Point(278, 32)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(210, 21)
        Me.txtDesc.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(144, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 16)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "Qty"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(8, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 16)
        Me.Label16.TabIndex = 79
        Me.Label16.Text = "Code"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCode
        '
        Me.txtCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtCode.Location = New System.Drawing.Point(8, 32)
        Me.txtCode.MaxLength = 25
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(104, 21)
        Me.txtCode.TabIndex = 3
        '
        'pInternal
        '
        Me.pInternal.Controls.Add(Me.btnClearInt)
        Me.pInternal.Controls.Add(Me.txtRef)
        Me.pInternal.Controls.Add(Me.Label26)
        Me.pInternal.Controls.Add(Me.Label27)
        Me.pInternal.Controls.Add(Me.lblDept)
        Me.pInternal.Controls.Add(Me.Label25)
        Me.pInternal.Controls.Add(Me.cboxEmpName)
        Me.pInternal.Location = New System.Drawing.Point(8, 54)
        Me.pInternal.Name = "pInternal"
        Me.pInternal.Size = New System.Drawing.Size(552, 42)
        Me.pInternal.TabIndex = 7
        Me.pInternal.TabStop = true
        '
        'btnClearInt
        '
        Me.btnClearInt.BackColor = System.Drawing.Color.White
        Me.btnClearInt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearInt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearInt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearInt.ImageIndex = 4
        Me.btnClearInt.ImageList = Me.ilistSmall
        Me.btnClearInt.Location = New System.Drawing.Point(448, 16)
        Me.btnClearInt.Name = "btnClearInt"
        Me.btnClearInt.Size = New System.Drawing.Size(96, 21)
        Me.btnClearInt.TabIndex = 95
        Me.btnClearInt.TabStop = false
        Me.btnClearInt.Text = "Clear Info"
        Me.btnClearInt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearInt.UseVisualStyleBackColor = false
        '
        'txtRef
        '
        Me.txtRef.BackColor = System.Drawing.Color.Honeydew
        Me.txtRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtRef.Location = New System.Drawing.Point(312, 16)
        Me.txtRef.MaxLength = 25
        Me.txtRef.Name = "txtRef"
        Me.txtRef.Size = New System.Drawing.Size(128, 21)
        Me.txtRef.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(312, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 16)
        Me.Label26.TabIndex = 87
        Me.Label26.Text = "Reference"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(168, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 16)
        Me.Label27.TabIndex = 86
        Me.Label27.Text = "Department"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDept
        '
        Me.lblDept.BackColor = System.Drawing.Color.MistyRose
        Me.lblDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDept.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDept.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblDept.Location = New System.Drawing.Point(168, 16)
        Me.lblDept.Name = "lblDept"
        Me.lblDept.Size = New System.Drawing.Size(136, 21)
        Me.lblDept.TabIndex = 85
        Me.lblDept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(0, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(104, 16)
        Me.Label25.TabIndex = 84
        Me.Label25.Text = "Employee Name"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxEmpName
        '
        Me.cboxEmpName.BackColor = System.Drawing.Color.Honeydew
        Me.cboxEmpName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxEmpName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxEmpName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.cboxEmpName.Location = New System.Drawing.Point(0, 16)
        Me.cboxEmpName.MaxLength = 40
        Me.cboxEmpName.Name = "cboxEmpName"
        Me.cboxEmpName.Size = New System.Drawing.Size(160, 21)
        Me.cboxEmpName.TabIndex = 8
        '
        'pExternal
        '
        Me.pExternal.Controls.Add(Me.btnClearExt)
        Me.pExternal.Controls.Add(Me.txtJobNo)
        Me.pExternal.Controls.Add(Me.txtCustRef)
        Me.pExternal.Controls.Add(Me.txtCustName)
        Me.pExternal.Controls.Add(Me.Label30)
        Me.pExternal.Controls.Add(Me.Label29)
        Me.pExternal.Controls.Add(Me.Label28)
        Me.pExternal.Location = New System.Drawing.Point(8, 54)
        Me.pExternal.Name = "pExternal"
        Me.pExternal.Size = New System.Drawing.Size(552, 42)
        Me.pExternal.TabIndex = 106
        Me.pExternal.Visible = false
        '
        'btnClearExt
        '
        Me.btnClearExt.BackColor = System.Drawing.Color.White
        Me.btnClearExt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearExt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearExt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearExt.ImageIndex = 4
        Me.btnClearExt.ImageList = Me.ilistSmall
        Me.btnClearExt.Location = New System.Drawing.Point(448, 16)
        Me.btnClearExt.Name = "btnClearExt"
        Me.btnClearExt.Size = New System.Drawing.Size(96, 21)
        Me.btnClearExt.TabIndex = 96
        Me.btnClearExt.TabStop = false
        Me.btnClearExt.Text = "Clear Info"
        Me.btnClearExt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearExt.UseVisualStyleBackColor = false
        '
        'txtJobNo
        '
        Me.txtJobNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtJobNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJobNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtJobNo.Location = New System.Drawing.Point(352, 16)
        Me.txtJobNo.MaxLength = 10
        Me.txtJobNo.Name = "txtJobNo"
        Me.txtJobNo.Size = New System.Drawing.Size(80, 21)
        Me.txtJobNo.TabIndex = 12
        Me.txtJobNo.TabStop = false
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(208, 16)
        Me.txtCustRef.MaxLength = 25
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.Size = New System.Drawing.Size(120, 21)
        Me.txtCustRef.TabIndex = 11
        Me.txtCustRef.TabStop = false
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtCustName.Location = New System.Drawing.Point(0, 16)
        Me.txtCustName.MaxLength = 25
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(184, 21)
        Me.txtCustName.TabIndex = 10
        Me.txtCustName.TabStop = false
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(368, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 16)
        Me.Label30.TabIndex = 90
        Me.Label30.Text = "Job No"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(208, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 16)
        Me.Label29.TabIndex = 89
        Me.Label29.Text = "Customer Reference"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(0, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 16)
        Me.Label28.TabIndex = 88
        Me.Label28.Text = "Customer Name"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pDel)
        Me.Panel1.Controls.Add(Me.lblDELADDID)
        Me.Panel1.Controls.Add(Me.txtDelAddress)
        Me.Panel1.Controls.Add(Me.btnChangeDate)
        Me.Panel1.Controls.Add(Me.lblOrderNo)
        Me.Panel1.Controls.Add(Me.lblSUPID)
        Me.Panel1.Controls.Add(Me.btnChangeDel)
        Me.Panel1.Controls.Add(Me.chkReqDelDate)
        Me.Panel1.Controls.Add(Me.dtpReqDelDate)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.txtSuppRef)
        Me.Panel1.Controls.Add(Me.lblAvailToSpend)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.lblYourStatus)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.lblStatus)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.lblPeriodNo)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.lblCreditLimit)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.lblTime)
        Me.Panel1.Controls.Add(Me.lblDate)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lblCustNo)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtSupAddress)
        Me.Panel1.Controls.Add(Me.btnAddCust)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.cboxCustName)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lblContact)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtVAT)
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Controls.Add(Me.lblTotalExVAT)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblOrderedBy)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblSuppCode)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnAddSupp)
        Me.Panel1.Controls.Add(Me.cboxSuppName)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 168)
        Me.Panel1.TabIndex = 18
        '
        'pDel
        '
        Me.pDel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pDel.Controls.Add(Me.btnCloseDel)
        Me.pDel.Controls.Add(Me.btnUseDel)
        Me.pDel.Controls.Add(Me.btnFindDel)
        Me.pDel.Controls.Add(Me.chkboxDD)
        Me.pDel.Controls.Add(Me.txtDelSearch)
        Me.pDel.Controls.Add(Me.Label42)
        Me.pDel.Controls.Add(Me.lvDelAdds)
        Me.pDel.Location = New System.Drawing.Point(43, 16)
        Me.pDel.Name = "pDel"
        Me.pDel.Size = New System.Drawing.Size(536, 152)
        Me.pDel.TabIndex = 118
        Me.pDel.Visible = false
        '
        'btnCloseDel
        '
        Me.btnCloseDel.BackColor = System.Drawing.Color.White
        Me.btnCloseDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseDel.ImageIndex = 1
        Me.btnCloseDel.ImageList = Me.ilistSmall
        Me.btnCloseDel.Location = New System.Drawing.Point(416, 64)
        Me.btnCloseDel.Name = "btnCloseDel"
        Me.btnCloseDel.Size = New System.Drawing.Size(72, 24)
        Me.btnCloseDel.TabIndex = 122
        Me.btnCloseDel.TabStop = false
        Me.btnCloseDel.Text = "Close"
        Me.btnCloseDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCloseDel.UseVisualStyleBackColor = false
        '
        'btnUseDel
        '
        Me.btnUseDel.BackColor = System.Drawing.Color.White
        Me.btnUseDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseDel.ImageIndex = 0
        Me.btnUseDel.ImageList = Me.ilistSmall
        Me.btnUseDel.Location = New System.Drawing.Point(416, 32)
        Me.btnUseDel.Name = "btnUseDel"
        Me.btnUseDel.Size = New System.Drawing.Size(72, 24)
        Me.btnUseDel.TabIndex = 121
        Me.btnUseDel.TabStop = false
        Me.btnUseDel.Text = "Use"
        Me.btnUseDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUseDel.UseVisualStyleBackColor = false
        '
        'btnFindDel
        '
        Me.btnFindDel.BackColor = System.Drawing.Color.White
        Me.btnFindDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindDel.ImageIndex = 4
        Me.btnFindDel.Location = New System.Drawing.Point(384, 8)
        Me.btnFindDel.Name = "btnFindDel"
        Me.btnFindDel.Size = New System.Drawing.Size(25, 21)
        Me.btnFindDel.TabIndex = 120
        Me.btnFindDel.TabStop = false
        Me.btnFindDel.Text = "..."
        Me.btnFindDel.UseVisualStyleBackColor = false
        '
        'chkboxDD
        '
        Me.chkboxDD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxDD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxDD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxDD.ForeColor = System.Drawing.Color.Navy
        Me.chkboxDD.Location = New System.Drawing.Point(416, 112)
        Me.chkboxDD.Name = "chkboxDD"
        Me.chkboxDD.Size = New System.Drawing.Size(112, 32)
        Me.chkboxDD.TabIndex = 127
        Me.chkboxDD.Text = "Set PO as Direct Delivery"
        Me.chkboxDD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxDD.UseVisualStyleBackColor = true
        '
        'txtDelSearch
        '
        Me.txtDelSearch.BackColor = System.Drawing.Color.Honeydew
        Me.txtDelSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtDelSearch.Location = New System.Drawing.Point(136, 8)
        Me.txtDelSearch.Name = "txtDelSearch"
        Me.txtDelSearch.Size = New System.Drawing.Size(249, 21)
        Me.txtDelSearch.TabIndex = 118
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(8, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(136, 16)
        Me.Label42.TabIndex = 119
        Me.Label42.Text = "Find Delivery Address"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvDelAdds
        '
        Me.lvDelAdds.BackColor = System.Drawing.Color.MistyRose
        Me.lvDelAdds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvDelAdds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvDelAdds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDelAdds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lvDelAdds.FullRowSelect = true
        Me.lvDelAdds.GridLines = true
        Me.lvDelAdds.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvDelAdds.HideSelection = false
        Me.lvDelAdds.Location = New System.Drawing.Point(8, 32)
        Me.lvDelAdds.MultiSelect = false
        Me.lvDelAdds.Name = "lvDelAdds"
        Me.lvDelAdds.Size = New System.Drawing.Size(400, 112)
        Me.lvDelAdds.TabIndex = 18
        Me.lvDelAdds.TabStop = false
        Me.lvDelAdds.UseCompatibleStateImageBehavior = false
        Me.lvDelAdds.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "ID"
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Name"
        Me.ColumnHeader32.Width = 70
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Add1"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Add2"
        Me.ColumnHeader2.Width = 70
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Add3"
        Me.ColumnHeader3.Width = 70
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Add4"
        Me.ColumnHeader4.Width = 70
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Add5"
        Me.ColumnHeader5.Width = 70
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Post Code"
        Me.ColumnHeader6.Width = 65
        '
        'lblDELADDID
        '
        Me.lblDELADDID.BackColor = System.Drawing.Color.Transparent
        Me.lblDELADDID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDELADDID.ForeColor = System.Drawing.Color.Navy
        Me.lblDELADDID.Location = New System.Drawing.Point(528, 64)
        Me.lblDELADDID.Name = "lblDELADDID"
        Me.lblDELADDID.Size = New System.Drawing.Size(104, 16)
        Me.lblDELADDID.TabIndex = 119
        Me.lblDELADDID.Text = "0"
        Me.lblDELADDID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDELADDID.Visible = false
        '
        'txtDelAddress
        '
        Me.txtDelAddress.BackColor = System.Drawing.Color.MistyRose
        Me.txtDelAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtDelAddress.Location = New System.Drawing.Point(416, 62)
        Me.txtDelAddress.Multiline = true
        Me.txtDelAddress.Name = "txtDelAddress"
        Me.txtDelAddress.ReadOnly = true
        Me.txtDelAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDelAddress.Size = New System.Drawing.Size(232, 48)
        Me.txtDelAddress.TabIndex = 89
        Me.txtDelAddress.TabStop = false
        '
        'btnChangeDate
        '
        Me.btnChangeDate.BackColor = System.Drawing.Color.White
        Me.btnChangeDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangeDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChangeDate.ImageIndex = 0
        Me.btnChangeDate.ImageList = Me.ilistSmall
        Me.btnChangeDate.Location = New System.Drawing.Point(864, 8)
        Me.btnChangeDate.Name = "btnChangeDate"
        Me.btnChangeDate.Size = New System.Drawing.Size(64, 24)
        Me.btnChangeDate.TabIndex = 126
        Me.btnChangeDate.TabStop = false
        Me.btnChangeDate.Text = "Save"
        Me.btnChangeDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChangeDate.UseVisualStyleBackColor = false
        '
        'lblOrderNo
        '
        Me.lblOrderNo.BackColor = System.Drawing.Color.MistyRose
        Me.lblOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblOrderNo.Location = New System.Drawing.Point(712, 36)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(80, 21)
        Me.lblOrderNo.TabIndex = 84
        Me.lblOrderNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSUPID
        '
        Me.lblSUPID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSUPID.ForeColor = System.Drawing.Color.Navy
        Me.lblSUPID.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSUPID.Location = New System.Drawing.Point(8, 24)
        Me.lblSUPID.Name = "lblSUPID"
        Me.lblSUPID.Size = New System.Drawing.Size(80, 16)
        Me.lblSUPID.TabIndex = 125
        Me.lblSUPID.Text = "0"
        Me.lblSUPID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSUPID.Visible = false
        '
        'btnChangeDel
        '
        Me.btnChangeDel.BackColor = System.Drawing.Color.White
        Me.btnChangeDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangeDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChangeDel.ImageList = Me.ilistSmall
        Me.btnChangeDel.Location = New System.Drawing.Point(336, 86)
        Me.btnChangeDel.Name = "btnChangeDel"
        Me.btnChangeDel.Size = New System.Drawing.Size(78, 24)
        Me.btnChangeDel.TabIndex = 117
        Me.btnChangeDel.TabStop = false
        Me.btnChangeDel.Text = "Change..."
        Me.btnChangeDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChangeDel.UseVisualStyleBackColor = false
        '
        'chkReqDelDate
        '
        Me.chkReqDelDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkReqDelDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkReqDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReqDelDate.ForeColor = System.Drawing.Color.Navy
        Me.chkReqDelDate.Location = New System.Drawing.Point(664, 4)
        Me.chkReqDelDate.Name = "chkReqDelDate"
        Me.chkReqDelDate.Size = New System.Drawing.Size(96, 32)
        Me.chkReqDelDate.TabIndex = 116
        Me.chkReqDelDate.Text = "Request Del Date"
        Me.chkReqDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkReqDelDate.UseVisualStyleBackColor = true
        '
        'dtpReqDelDate
        '
        Me.dtpReqDelDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReqDelDate.Enabled = false
        Me.dtpReqDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReqDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpReqDelDate.Location = New System.Drawing.Point(768, 8)
        Me.dtpReqDelDate.Name = "dtpReqDelDate"
        Me.dtpReqDelDate.Size = New System.Drawing.Size(97, 21)
        Me.dtpReqDelDate.TabIndex = 116
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(16, 64)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 16)
        Me.Label40.TabIndex = 110
        Me.Label40.Text = "Supp Ref"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSuppRef
        '
        Me.txtSuppRef.BackColor = System.Drawing.Color.Honeydew
        Me.txtSuppRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSuppRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuppRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtSuppRef.Location = New System.Drawing.Point(96, 64)
        Me.txtSuppRef.MaxLength = 25
        Me.txtSuppRef.Name = "txtSuppRef"
        Me.txtSuppRef.Size = New System.Drawing.Size(144, 21)
        Me.txtSuppRef.TabIndex = 2
        '
        'lblAvailToSpend
        '
        Me.lblAvailToSpend.BackColor = System.Drawing.Color.MistyRose
        Me.lblAvailToSpend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAvailToSpend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailToSpend.ForeColor = System.Drawing.Color.Green
        Me.lblAvailToSpend.Location = New System.Drawing.Point(568, 142)
        Me.lblAvailToSpend.Name = "lblAvailToSpend"
        Me.lblAvailToSpend.Size = New System.Drawing.Size(96, 24)
        Me.lblAvailToSpend.TabIndex = 105
        Me.lblAvailToSpend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(472, 140)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(96, 24)
        Me.Label41.TabIndex = 104
        Me.Label41.Text = "Your Available To Spend"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYourStatus
        '
        Me.lblYourStatus.BackColor = System.Drawing.Color.MistyRose
        Me.lblYourStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYourStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYourStatus.ForeColor = System.Drawing.Color.Green
        Me.lblYourStatus.Location = New System.Drawing.Point(736, 142)
        Me.lblYourStatus.Name = "lblYourStatus"
        Me.lblYourStatus.Size = New System.Drawing.Size(192, 24)
        Me.lblYourStatus.TabIndex = 103
        Me.lblYourStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(664, 144)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(72, 24)
        Me.Label39.TabIndex = 102
        Me.Label39.Text = "Your Status"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.MistyRose
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblStatus.Location = New System.Drawing.Point(752, 80)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(176, 24)
        Me.lblStatus.TabIndex = 101
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(680, 82)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(72, 24)
        Me.Label37.TabIndex = 100
        Me.Label37.Text = "P.O. Status"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPeriodNo
        '
        Me.lblPeriodNo.BackColor = System.Drawing.Color.MistyRose
        Me.lblPeriodNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPeriodNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblPeriodNo.Location = New System.Drawing.Point(896, 114)
        Me.lblPeriodNo.Name = "lblPeriodNo"
        Me.lblPeriodNo.Size = New System.Drawing.Size(32, 24)
        Me.lblPeriodNo.TabIndex = 99
        Me.lblPeriodNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(832, 120)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(64, 16)
        Me.Label35.TabIndex = 98
        Me.Label35.Text = "Period No."
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(280, 144)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(112, 24)
        Me.Label36.TabIndex = 97
        Me.Label36.Text = "Your Credit Limit"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.BackColor = System.Drawing.Color.MistyRose
        Me.lblCreditLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblCreditLimit.Location = New System.Drawing.Point(392, 142)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.Size = New System.Drawing.Size(80, 24)
        Me.lblCreditLimit.TabIndex = 96
        Me.lblCreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(600, 120)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 16)
        Me.Label34.TabIndex = 95
        Me.Label34.Text = "Time"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblTime.Location = New System.Drawing.Point(640, 114)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(48, 24)
        Me.lblTime.TabIndex = 94
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblDate.Location = New System.Drawing.Point(736, 114)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(80, 24)
        Me.lblDate.TabIndex = 93
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(696, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 92
        Me.Label10.Text = "Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCustNo
        '
        Me.lblCustNo.BackColor = System.Drawing.Color.MistyRose
        Me.lblCustNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblCustNo.Location = New System.Drawing.Point(416, 32)
        Me.lblCustNo.Name = "lblCustNo"
        Me.lblCustNo.Size = New System.Drawing.Size(88, 24)
        Me.lblCustNo.TabIndex = 91
        Me.lblCustNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(336, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "Customer No"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSupAddress
        '
        Me.txtSupAddress.BackColor = System.Drawing.Color.MistyRose
        Me.txtSupAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtSupAddress.Location = New System.Drawing.Point(96, 88)
        Me.txtSupAddress.Multiline = true
        Me.txtSupAddress.Name = "txtSupAddress"
        Me.txtSupAddress.ReadOnly = true
        Me.txtSupAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSupAddress.Size = New System.Drawing.Size(224, 48)
        Me.txtSupAddress.TabIndex = 88
        Me.txtSupAddress.TabStop = false
        '
        'btnAddCust
        '
        Me.btnAddCust.BackColor = System.Drawing.Color.White
        Me.btnAddCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddCust.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddCust.ImageIndex = 2
        Me.btnAddCust.ImageList = Me.ilistSmall
        Me.btnAddCust.Location = New System.Drawing.Point(512, 32)
        Me.btnAddCust.Name = "btnAddCust"
        Me.btnAddCust.Size = New System.Drawing.Size(144, 24)
        Me.btnAddCust.TabIndex = 87
        Me.btnAddCust.TabStop = false
        Me.btnAddCust.Text = "Add New Customer"
        Me.btnAddCust.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddCust.UseVisualStyleBackColor = false
        Me.btnAddCust.Visible = false
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(352, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 24)
        Me.Label13.TabIndex = 86
        Me.Label13.Text = "Customer Name"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxCustName
        '
        Me.cboxCustName.BackColor = System.Drawing.Color.Honeydew
        Me.cboxCustName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.cboxCustName.Location = New System.Drawing.Point(416, 6)
        Me.cboxCustName.MaxLength = 40
        Me.cboxCustName.Name = "cboxCustName"
        Me.cboxCustName.Size = New System.Drawing.Size(240, 21)
        Me.cboxCustName.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(664, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 83
        Me.Label14.Text = "P.O. No"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(312, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 16)
        Me.Label11.TabIndex = 81
        Me.Label11.Text = "Delivery Address"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContact
        '
        Me.lblContact.BackColor = System.Drawing.Color.MistyRose
        Me.lblContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblContact.Location = New System.Drawing.Point(96, 140)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(176, 24)
        Me.lblContact.TabIndex = 80
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(24, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 32)
        Me.Label12.TabIndex = 79
        Me.Label12.Text = "Supplier Address"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVAT
        '
        Me.txtVAT.BackColor = System.Drawing.Color.MistyRose
        Me.txtVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.txtVAT.Location = New System.Drawing.Point(712, 56)
        Me.txtVAT.Name = "txtVAT"
        Me.txtVAT.ReadOnly = true
        Me.txtVAT.Size = New System.Drawing.Size(80, 21)
        Me.txtVAT.TabIndex = 77
        Me.txtVAT.TabStop = false
        Me.txtVAT.Text = "0.00"
        Me.txtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.MistyRose
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblTotal.Location = New System.Drawing.Point(848, 56)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(80, 21)
        Me.lblTotal.TabIndex = 76
        Me.lblTotal.Text = "0.00"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalExVAT
        '
        Me.lblTotalExVAT.BackColor = System.Drawing.Color.MistyRose
        Me.lblTotalExVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalExVAT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalExVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblTotalExVAT.Location = New System.Drawing.Point(848, 36)
        Me.lblTotalExVAT.Name = "lblTotalExVAT"
        Me.lblTotalExVAT.Size = New System.Drawing.Size(80, 21)
        Me.lblTotalExVAT.TabIndex = 75
        Me.lblTotalExVAT.Text = "0.00"
        Me.lblTotalExVAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(792, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 24)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "Total"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(656, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 24)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "VAT"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(784, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "Total Ex VAT"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(40, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Contact"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrderedBy
        '
        Me.lblOrderedBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblOrderedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOrderedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblOrderedBy.Location = New System.Drawing.Point(416, 114)
        Me.lblOrderedBy.Name = "lblOrderedBy"
        Me.lblOrderedBy.Size = New System.Drawing.Size(176, 24)
        Me.lblOrderedBy.TabIndex = 69
        Me.lblOrderedBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(336, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "Raised By"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSuppCode
        '
        Me.lblSuppCode.BackColor = System.Drawing.Color.MistyRose
        Me.lblSuppCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSuppCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuppCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblSuppCode.Location = New System.Drawing.Point(96, 32)
        Me.lblSuppCode.Name = "lblSuppCode"
        Me.lblSuppCode.Size = New System.Drawing.Size(88, 24)
        Me.lblSuppCode.TabIndex = 67
        Me.lblSuppCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "Supplier Code"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAddSupp
        '
        Me.btnAddSupp.BackColor = System.Drawing.Color.White
        Me.btnAddSupp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddSupp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSupp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddSupp.ImageIndex = 2
        Me.btnAddSupp.ImageList = Me.ilistSmall
        Me.btnAddSupp.Location = New System.Drawing.Point(192, 32)
        Me.btnAddSupp.Name = "btnAddSupp"
        Me.btnAddSupp.Size = New System.Drawing.Size(136, 24)
        Me.btnAddSupp.TabIndex = 65
        Me.btnAddSupp.TabStop = false
        Me.btnAddSupp.Text = "Add New Supplier"
        Me.btnAddSupp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddSupp.UseVisualStyleBackColor = false
        Me.btnAddSupp.Visible = false
        '
        'cboxSuppName
        '
        Me.cboxSuppName.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSuppName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSuppName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSuppName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.cboxSuppName.Location = New System.Drawing.Point(96, 6)
        Me.cboxSuppName.MaxLength = 40
        Me.cboxSuppName.Name = "cboxSuppName"
        Me.cboxSuppName.Size = New System.Drawing.Size(232, 21)
        Me.cboxSuppName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(40, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 24)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Supplier Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tCheckUserStatus
        '
        Me.tCheckUserStatus.Interval = 60000
        '
        'frmPONew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPONew"
        Me.Text = "frmPONew"
        Me.pTop.ResumeLayout(false)
        Me.pMain.ResumeLayout(false)
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.pInternal.ResumeLayout(false)
        Me.pInternal.PerformLayout
        Me.pExternal.ResumeLayout(false)
        Me.pExternal.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.pDel.ResumeLayout(false)
        Me.pDel.PerformLayout
        Me.ResumeLayout(false)

End Sub

#End Region

End Class
