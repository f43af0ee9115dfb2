<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesView
#Region "Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents lviewItems As System.Windows.Forms.ListView
    Friend WithEvents iStockID As System.Windows.Forms.ColumnHeader
    Friend WithEvents iQty As System.Windows.Forms.ColumnHeader
    Friend WithEvents iCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents iRange As System.Windows.Forms.ColumnHeader
    Friend WithEvents iCarc As System.Windows.Forms.ColumnHeader
    Friend WithEvents iHandle As System.Windows.Forms.ColumnHeader
    Friend WithEvents iHand As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDecEnd As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDecHand As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDimensions As System.Windows.Forms.ColumnHeader
    Friend WithEvents iCodeFound As System.Windows.Forms.ColumnHeader
    Friend WithEvents iRangeID As System.Windows.Forms.ColumnHeader
    Friend WithEvents iCarcID As System.Windows.Forms.ColumnHeader
    Friend WithEvents iHandleID As System.Windows.Forms.ColumnHeader
    Friend WithEvents iHandID As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDecEndID As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDecEndHandID As System.Windows.Forms.ColumnHeader
    Friend WithEvents oOrderNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents oCustName As System.Windows.Forms.ColumnHeader
    Friend WithEvents oOrderDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRefreshList As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnOrderSearch As System.Windows.Forms.Button
    Friend WithEvents txtSO As System.Windows.Forms.TextBox
    Friend WithEvents oOutlet As System.Windows.Forms.ColumnHeader
    Friend WithEvents pOrderNo As System.Windows.Forms.Panel
    Friend WithEvents txtDefRange As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDelName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtOrdProgress As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtOrdStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtOrdDate As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDefHandle As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDefCarc As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtActWkNo As System.Windows.Forms.TextBox
    Friend WithEvents txtReqWkNo As System.Windows.Forms.TextBox
    Friend WithEvents txtActDelDate As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtReqDelDate As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTakenBy As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtOrderLevels As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents txtOrderedBy As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    'Windows Form Designer required
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pOrderList As System.Windows.Forms.Panel
    Friend WithEvents pOrderSearch As System.Windows.Forms.Panel
    Friend WithEvents pOrderItems As System.Windows.Forms.Panel
    Friend WithEvents lviewOrderList As System.Windows.Forms.ListView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFindOrder As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderCount As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pOrderItems = New System.Windows.Forms.Panel
        Me.lviewItems = New System.Windows.Forms.ListView
        Me.iStockID = New System.Windows.Forms.ColumnHeader
        Me.iQty = New System.Windows.Forms.ColumnHeader
        Me.iCode = New System.Windows.Forms.ColumnHeader
        Me.iDesc = New System.Windows.Forms.ColumnHeader
        Me.iRange = New System.Windows.Forms.ColumnHeader
        Me.iCarc = New System.Windows.Forms.ColumnHeader
        Me.iHandle = New System.Windows.Forms.ColumnHeader
        Me.iHand = New System.Windows.Forms.ColumnHeader
        Me.iDecEnd = New System.Windows.Forms.ColumnHeader
        Me.iDecHand = New System.Windows.Forms.ColumnHeader
        Me.iDimensions = New System.Windows.Forms.ColumnHeader
        Me.iCodeFound = New System.Windows.Forms.ColumnHeader
        Me.iRangeID = New System.Windows.Forms.ColumnHeader
        Me.iCarcID = New System.Windows.Forms.ColumnHeader
        Me.iHandleID = New System.Windows.Forms.ColumnHeader
        Me.iHandID = New System.Windows.Forms.ColumnHeader
        Me.iDecEndID = New System.Windows.Forms.ColumnHeader
        Me.iDecEndHandID = New System.Windows.Forms.ColumnHeader
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pOrderNo = New System.Windows.Forms.Panel
        Me.txtOrderedBy = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtDefRange = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtDelName = New System.Windows.Forms.TextBox
        Me.txtCustRef = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtOrdProgress = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtOrdStatus = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtOrdDate = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDefHandle = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDefCarc = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.txtActWkNo = New System.Windows.Forms.TextBox
        Me.txtReqWkNo = New System.Windows.Forms.TextBox
        Me.txtActDelDate = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtReqDelDate = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTakenBy = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtShowroomAccNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtShowroomNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtShowroomAdd = New System.Windows.Forms.TextBox
        Me.txtOrderLevels = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pOrderList = New System.Windows.Forms.Panel
        Me.lviewOrderList = New System.Windows.Forms.ListView
        Me.oOrderNo = New System.Windows.Forms.ColumnHeader
        Me.oOutlet = New System.Windows.Forms.ColumnHeader
        Me.oCustName = New System.Windows.Forms.ColumnHeader
        Me.oOrderDate = New System.Windows.Forms.ColumnHeader
        Me.lblOrderCount = New System.Windows.Forms.Label
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.pOrderSearch = New System.Windows.Forms.Panel
        Me.btnOrderSearch = New System.Windows.Forms.Button
        Me.btnRefreshList = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFindOrder = New System.Windows.Forms.TextBox
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pOrderItems.SuspendLayout()
        Me.pOrderNo.SuspendLayout()
        Me.pOrderList.SuspendLayout()
        Me.pOrderSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(968, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(966, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "View Orders"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(150, Byte), CType(161, Byte), CType(207, Byte))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(968, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.pOrderItems)
        Me.pMain.Controls.Add(Me.Splitter2)
        Me.pMain.Controls.Add(Me.pOrderNo)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pOrderList)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 612)
        Me.pMain.TabIndex = 30
        '
        'pOrderItems
        '
        Me.pOrderItems.Controls.Add(Me.lviewItems)
        Me.pOrderItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pOrderItems.Location = New System.Drawing.Point(308, 340)
        Me.pOrderItems.Name = "pOrderItems"
        Me.pOrderItems.Size = New System.Drawing.Size(658, 270)
        Me.pOrderItems.TabIndex = 6
        '
        'lviewItems
        '
        Me.lviewItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.iStockID, Me.iQty, Me.iCode, Me.iDesc, Me.iRange, Me.iCarc, Me.iHandle, Me.iHand, Me.iDecEnd, Me.iDecHand, Me.iDimensions, Me.iCodeFound, Me.iRangeID, Me.iCarcID, Me.iHandleID, Me.iHandID, Me.iDecEndID, Me.iDecEndHandID})
        Me.lviewItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewItems.ForeColor = System.Drawing.Color.Green
        Me.lviewItems.FullRowSelect = True
        Me.lviewItems.GridLines = True
        Me.lviewItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewItems.HideSelection = False
        Me.lviewItems.Location = New System.Drawing.Point(0, 0)
        Me.lviewItems.MultiSelect = False
        Me.lviewItems.Name = "lviewItems"
        Me.lviewItems.Size = New System.Drawing.Size(658, 270)
        Me.lviewItems.TabIndex = 210
        Me.lviewItems.TabStop = False
        Me.lviewItems.UseCompatibleStateImageBehavior = False
        Me.lviewItems.View = System.Windows.Forms.View.Details
        '
        'iStockID
        '
        Me.iStockID.Text = "STOCKID"
        '
        'iQty
        '
        Me.iQty.Text = "Qty"
        '
        'iCode
        '
        Me.iCode.Text = "Code"
        Me.iCode.Width = 100
        '
        'iDesc
        '
        Me.iDesc.Text = "Description"
        Me.iDesc.Width = 140
        '
        'iRange
        '
        Me.iRange.Text = "Range"
        Me.iRange.Width = 120
        '
        'iCarc
        '
        Me.iCarc.Text = "Carcass"
        Me.iCarc.Width = 120
        '
        'iHandle
        '
        Me.iHandle.Text = "Handle"
        '
        'iHand
        '
        Me.iHand.Text = "Handing"
        Me.iHand.Width = 55
        '
        'iDecEnd
        '
        Me.iDecEnd.Text = "Dec End"
        Me.iDecEnd.Width = 55
        '
        'iDecHand
        '
        Me.iDecHand.Text = "Dec Handing"
        Me.iDecHand.Width = 75
        '
        'iDimensions
        '
        Me.iDimensions.Text = "Dimensions"
        Me.iDimensions.Width = 140
        '
        'iCodeFound
        '
        Me.iCodeFound.Text = "CodeFound"
        Me.iCodeFound.Width = 70
        '
        'iRangeID
        '
        Me.iRangeID.Text = "RANGEID"
        '
        'iCarcID
        '
        Me.iCarcID.Text = "CARCID"
        '
        'iHandleID
        '
        Me.iHandleID.Text = "HANDLEID"
        '
        'iHandID
        '
        Me.iHandID.Text = "HANDINGID"
        Me.iHandID.Width = 70
        '
        'iDecEndID
        '
        Me.iDecEndID.Text = "DECENDID"
        '
        'iDecEndHandID
        '
        Me.iDecEndHandID.Text = "DECENDHANDID"
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(150, Byte), CType(161, Byte), CType(207, Byte))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(308, 336)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter2.Size = New System.Drawing.Size(658, 4)
        Me.Splitter2.TabIndex = 11
        Me.Splitter2.TabStop = False
        '
        'pOrderNo
        '
        Me.pOrderNo.Controls.Add(Me.txtOrderedBy)
        Me.pOrderNo.Controls.Add(Me.Label21)
        Me.pOrderNo.Controls.Add(Me.txtDefRange)
        Me.pOrderNo.Controls.Add(Me.Label19)
        Me.pOrderNo.Controls.Add(Me.Label18)
        Me.pOrderNo.Controls.Add(Me.txtDelName)
        Me.pOrderNo.Controls.Add(Me.txtCustRef)
        Me.pOrderNo.Controls.Add(Me.Label17)
        Me.pOrderNo.Controls.Add(Me.txtOrdProgress)
        Me.pOrderNo.Controls.Add(Me.Label16)
        Me.pOrderNo.Controls.Add(Me.txtOrdStatus)
        Me.pOrderNo.Controls.Add(Me.Label15)
        Me.pOrderNo.Controls.Add(Me.txtOrdDate)
        Me.pOrderNo.Controls.Add(Me.Label14)
        Me.pOrderNo.Controls.Add(Me.txtDefHandle)
        Me.pOrderNo.Controls.Add(Me.Label13)
        Me.pOrderNo.Controls.Add(Me.txtDefCarc)
        Me.pOrderNo.Controls.Add(Me.Label12)
        Me.pOrderNo.Controls.Add(Me.Label11)
        Me.pOrderNo.Controls.Add(Me.txtNotes)
        Me.pOrderNo.Controls.Add(Me.txtActWkNo)
        Me.pOrderNo.Controls.Add(Me.txtReqWkNo)
        Me.pOrderNo.Controls.Add(Me.txtActDelDate)
        Me.pOrderNo.Controls.Add(Me.Label10)
        Me.pOrderNo.Controls.Add(Me.txtReqDelDate)
        Me.pOrderNo.Controls.Add(Me.Label9)
        Me.pOrderNo.Controls.Add(Me.txtTakenBy)
        Me.pOrderNo.Controls.Add(Me.Label8)
        Me.pOrderNo.Controls.Add(Me.txtContact)
        Me.pOrderNo.Controls.Add(Me.Label7)
        Me.pOrderNo.Controls.Add(Me.txtShowroomAccNo)
        Me.pOrderNo.Controls.Add(Me.Label2)
        Me.pOrderNo.Controls.Add(Me.txtShowroomNo)
        Me.pOrderNo.Controls.Add(Me.Label5)
        Me.pOrderNo.Controls.Add(Me.txtShowroomAdd)
        Me.pOrderNo.Controls.Add(Me.txtOrderLevels)
        Me.pOrderNo.Controls.Add(Me.Label20)
        Me.pOrderNo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOrderNo.Location = New System.Drawing.Point(308, 0)
        Me.pOrderNo.Name = "pOrderNo"
        Me.pOrderNo.Size = New System.Drawing.Size(658, 336)
        Me.pOrderNo.TabIndex = 10
        '
        'txtOrderedBy
        '
        Me.txtOrderedBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrderedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrderedBy.Location = New System.Drawing.Point(96, 8)
        Me.txtOrderedBy.MaxLength = 10
        Me.txtOrderedBy.Name = "txtOrderedBy"
        Me.txtOrderedBy.ReadOnly = True
        Me.txtOrderedBy.Size = New System.Drawing.Size(136, 21)
        Me.txtOrderedBy.TabIndex = 166
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(8, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 24)
        Me.Label21.TabIndex = 165
        Me.Label21.Text = "Ordered By"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefRange
        '
        Me.txtDefRange.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefRange.Location = New System.Drawing.Point(336, 232)
        Me.txtDefRange.MaxLength = 10
        Me.txtDefRange.Name = "txtDefRange"
        Me.txtDefRange.ReadOnly = True
        Me.txtDefRange.Size = New System.Drawing.Size(192, 21)
        Me.txtDefRange.TabIndex = 149
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(8, 256)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(640, 16)
        Me.Label19.TabIndex = 164
        Me.Label19.Text = "Order Notes"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(352, 56)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 16)
        Me.Label18.TabIndex = 163
        Me.Label18.Text = "Delivery Name"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDelName
        '
        Me.txtDelName.BackColor = System.Drawing.Color.MistyRose
        Me.txtDelName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDelName.Location = New System.Drawing.Point(464, 56)
        Me.txtDelName.MaxLength = 10
        Me.txtDelName.Multiline = True
        Me.txtDelName.Name = "txtDelName"
        Me.txtDelName.ReadOnly = True
        Me.txtDelName.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDelName.Size = New System.Drawing.Size(184, 88)
        Me.txtDelName.TabIndex = 162
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(320, 80)
        Me.txtCustRef.MaxLength = 10
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.ReadOnly = True
        Me.txtCustRef.Size = New System.Drawing.Size(136, 21)
        Me.txtCustRef.TabIndex = 161
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(232, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 24)
        Me.Label17.TabIndex = 160
        Me.Label17.Text = "Customer Ref"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdProgress
        '
        Me.txtOrdProgress.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdProgress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdProgress.Location = New System.Drawing.Point(456, 200)
        Me.txtOrdProgress.MaxLength = 10
        Me.txtOrdProgress.Name = "txtOrdProgress"
        Me.txtOrdProgress.ReadOnly = True
        Me.txtOrdProgress.Size = New System.Drawing.Size(192, 21)
        Me.txtOrdProgress.TabIndex = 159
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(360, 200)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 24)
        Me.Label16.TabIndex = 158
        Me.Label16.Text = "Order Progress"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdStatus
        '
        Me.txtOrdStatus.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdStatus.Location = New System.Drawing.Point(456, 176)
        Me.txtOrdStatus.MaxLength = 10
        Me.txtOrdStatus.Name = "txtOrdStatus"
        Me.txtOrdStatus.ReadOnly = True
        Me.txtOrdStatus.Size = New System.Drawing.Size(192, 21)
        Me.txtOrdStatus.TabIndex = 157
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(360, 176)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 24)
        Me.Label15.TabIndex = 156
        Me.Label15.Text = "Order Status"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdDate
        '
        Me.txtOrdDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdDate.Location = New System.Drawing.Point(376, 104)
        Me.txtOrdDate.MaxLength = 10
        Me.txtOrdDate.Name = "txtOrdDate"
        Me.txtOrdDate.ReadOnly = True
        Me.txtOrdDate.Size = New System.Drawing.Size(80, 21)
        Me.txtOrdDate.TabIndex = 155
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(296, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 24)
        Me.Label14.TabIndex = 154
        Me.Label14.Text = "Order Date"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefHandle
        '
        Me.txtDefHandle.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefHandle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefHandle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefHandle.Location = New System.Drawing.Point(576, 232)
        Me.txtDefHandle.MaxLength = 10
        Me.txtDefHandle.Name = "txtDefHandle"
        Me.txtDefHandle.ReadOnly = True
        Me.txtDefHandle.Size = New System.Drawing.Size(72, 21)
        Me.txtDefHandle.TabIndex = 153
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(520, 224)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 32)
        Me.Label13.TabIndex = 152
        Me.Label13.Text = "Default Handle"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefCarc
        '
        Me.txtDefCarc.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefCarc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefCarc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefCarc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefCarc.Location = New System.Drawing.Point(96, 232)
        Me.txtDefCarc.MaxLength = 10
        Me.txtDefCarc.Name = "txtDefCarc"
        Me.txtDefCarc.ReadOnly = True
        Me.txtDefCarc.Size = New System.Drawing.Size(192, 21)
        Me.txtDefCarc.TabIndex = 151
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(32, 224)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 32)
        Me.Label12.TabIndex = 150
        Me.Label12.Text = "Default Carcass"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(280, 224)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 32)
        Me.Label11.TabIndex = 148
        Me.Label11.Text = "Default Range"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNotes.Location = New System.Drawing.Point(8, 272)
        Me.txtNotes.MaxLength = 10
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(640, 64)
        Me.txtNotes.TabIndex = 147
        '
        'txtActWkNo
        '
        Me.txtActWkNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtActWkNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActWkNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActWkNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtActWkNo.Location = New System.Drawing.Point(623, 152)
        Me.txtActWkNo.MaxLength = 10
        Me.txtActWkNo.Name = "txtActWkNo"
        Me.txtActWkNo.ReadOnly = True
        Me.txtActWkNo.Size = New System.Drawing.Size(25, 21)
        Me.txtActWkNo.TabIndex = 146
        Me.txtActWkNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtReqWkNo
        '
        Me.txtReqWkNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtReqWkNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReqWkNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReqWkNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtReqWkNo.Location = New System.Drawing.Point(455, 152)
        Me.txtReqWkNo.MaxLength = 10
        Me.txtReqWkNo.Name = "txtReqWkNo"
        Me.txtReqWkNo.ReadOnly = True
        Me.txtReqWkNo.Size = New System.Drawing.Size(25, 21)
        Me.txtReqWkNo.TabIndex = 145
        Me.txtReqWkNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtActDelDate
        '
        Me.txtActDelDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtActDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtActDelDate.Location = New System.Drawing.Point(544, 152)
        Me.txtActDelDate.MaxLength = 10
        Me.txtActDelDate.Name = "txtActDelDate"
        Me.txtActDelDate.ReadOnly = True
        Me.txtActDelDate.Size = New System.Drawing.Size(80, 21)
        Me.txtActDelDate.TabIndex = 144
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(488, 144)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 32)
        Me.Label10.TabIndex = 143
        Me.Label10.Text = "Actual Del Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReqDelDate
        '
        Me.txtReqDelDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtReqDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReqDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReqDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtReqDelDate.Location = New System.Drawing.Point(376, 152)
        Me.txtReqDelDate.MaxLength = 10
        Me.txtReqDelDate.Name = "txtReqDelDate"
        Me.txtReqDelDate.ReadOnly = True
        Me.txtReqDelDate.Size = New System.Drawing.Size(80, 21)
        Me.txtReqDelDate.TabIndex = 142
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(312, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 32)
        Me.Label9.TabIndex = 141
        Me.Label9.Text = "Required Del Date"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTakenBy
        '
        Me.txtTakenBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtTakenBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTakenBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTakenBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTakenBy.Location = New System.Drawing.Point(96, 128)
        Me.txtTakenBy.MaxLength = 10
        Me.txtTakenBy.Name = "txtTakenBy"
        Me.txtTakenBy.ReadOnly = True
        Me.txtTakenBy.Size = New System.Drawing.Size(184, 21)
        Me.txtTakenBy.TabIndex = 140
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 24)
        Me.Label8.TabIndex = 139
        Me.Label8.Text = "Taken By"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact
        '
        Me.txtContact.BackColor = System.Drawing.Color.MistyRose
        Me.txtContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContact.Location = New System.Drawing.Point(96, 104)
        Me.txtContact.MaxLength = 10
        Me.txtContact.Name = "txtContact"
        Me.txtContact.ReadOnly = True
        Me.txtContact.Size = New System.Drawing.Size(184, 21)
        Me.txtContact.TabIndex = 138
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 24)
        Me.Label7.TabIndex = 137
        Me.Label7.Text = "Contact"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShowroomAccNo
        '
        Me.txtShowroomAccNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomAccNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomAccNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomAccNo.Location = New System.Drawing.Point(96, 80)
        Me.txtShowroomAccNo.MaxLength = 10
        Me.txtShowroomAccNo.Name = "txtShowroomAccNo"
        Me.txtShowroomAccNo.ReadOnly = True
        Me.txtShowroomAccNo.Size = New System.Drawing.Size(136, 21)
        Me.txtShowroomAccNo.TabIndex = 136
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 24)
        Me.Label2.TabIndex = 135
        Me.Label2.Text = "Account No"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShowroomNo
        '
        Me.txtShowroomNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomNo.Location = New System.Drawing.Point(96, 56)
        Me.txtShowroomNo.MaxLength = 10
        Me.txtShowroomNo.Name = "txtShowroomNo"
        Me.txtShowroomNo.ReadOnly = True
        Me.txtShowroomNo.Size = New System.Drawing.Size(136, 21)
        Me.txtShowroomNo.TabIndex = 134
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 24)
        Me.Label5.TabIndex = 133
        Me.Label5.Text = "Customer No"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShowroomAdd
        '
        Me.txtShowroomAdd.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomAdd.Location = New System.Drawing.Point(96, 152)
        Me.txtShowroomAdd.MaxLength = 10
        Me.txtShowroomAdd.Multiline = True
        Me.txtShowroomAdd.Name = "txtShowroomAdd"
        Me.txtShowroomAdd.ReadOnly = True
        Me.txtShowroomAdd.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtShowroomAdd.Size = New System.Drawing.Size(184, 72)
        Me.txtShowroomAdd.TabIndex = 132
        '
        'txtOrderLevels
        '
        Me.txtOrderLevels.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrderLevels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderLevels.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderLevels.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrderLevels.Location = New System.Drawing.Point(96, 32)
        Me.txtOrderLevels.MaxLength = 10
        Me.txtOrderLevels.Name = "txtOrderLevels"
        Me.txtOrderLevels.ReadOnly = True
        Me.txtOrderLevels.Size = New System.Drawing.Size(552, 21)
        Me.txtOrderLevels.TabIndex = 129
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(8, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 24)
        Me.Label20.TabIndex = 130
        Me.Label20.Text = "Order Levels"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(150, Byte), CType(161, Byte), CType(207, Byte))
        Me.Splitter1.Location = New System.Drawing.Point(304, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 610)
        Me.Splitter1.TabIndex = 8
        Me.Splitter1.TabStop = False
        '
        'pOrderList
        '
        Me.pOrderList.Controls.Add(Me.lviewOrderList)
        Me.pOrderList.Controls.Add(Me.lblOrderCount)
        Me.pOrderList.Controls.Add(Me.Splitter3)
        Me.pOrderList.Controls.Add(Me.pOrderSearch)
        Me.pOrderList.Dock = System.Windows.Forms.DockStyle.Left
        Me.pOrderList.Location = New System.Drawing.Point(0, 0)
        Me.pOrderList.Name = "pOrderList"
        Me.pOrderList.Size = New System.Drawing.Size(304, 610)
        Me.pOrderList.TabIndex = 4
        '
        'lviewOrderList
        '
        Me.lviewOrderList.BackColor = System.Drawing.Color.MistyRose
        Me.lviewOrderList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewOrderList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.oOrderNo, Me.oOutlet, Me.oCustName, Me.oOrderDate})
        Me.lviewOrderList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewOrderList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewOrderList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewOrderList.FullRowSelect = True
        Me.lviewOrderList.GridLines = True
        Me.lviewOrderList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewOrderList.HideSelection = False
        Me.lviewOrderList.Location = New System.Drawing.Point(0, 148)
        Me.lviewOrderList.MultiSelect = False
        Me.lviewOrderList.Name = "lviewOrderList"
        Me.lviewOrderList.Size = New System.Drawing.Size(304, 462)
        Me.lviewOrderList.TabIndex = 102
        Me.lviewOrderList.TabStop = False
        Me.lviewOrderList.UseCompatibleStateImageBehavior = False
        Me.lviewOrderList.View = System.Windows.Forms.View.Details
        '
        'oOrderNo
        '
        Me.oOrderNo.Text = "Order No"
        Me.oOrderNo.Width = 95
        '
        'oOutlet
        '
        Me.oOutlet.Text = "Sales Outlet"
        Me.oOutlet.Width = 90
        '
        'oCustName
        '
        Me.oCustName.Text = "Customer Name"
        Me.oCustName.Width = 110
        '
        'oOrderDate
        '
        Me.oOrderDate.Text = "Order Date"
        Me.oOrderDate.Width = 70
        '
        'lblOrderCount
        '
        Me.lblOrderCount.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblOrderCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOrderCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderCount.ForeColor = System.Drawing.Color.Navy
        Me.lblOrderCount.Location = New System.Drawing.Point(0, 132)
        Me.lblOrderCount.Name = "lblOrderCount"
        Me.lblOrderCount.Size = New System.Drawing.Size(304, 16)
        Me.lblOrderCount.TabIndex = 112
        Me.lblOrderCount.Text = "0 Order(s)"
        Me.lblOrderCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.Color.FromArgb(CType(150, Byte), CType(161, Byte), CType(207, Byte))
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Location = New System.Drawing.Point(0, 128)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(304, 4)
        Me.Splitter3.TabIndex = 103
        Me.Splitter3.TabStop = False
        '
        'pOrderSearch
        '
        Me.pOrderSearch.Controls.Add(Me.btnOrderSearch)
        Me.pOrderSearch.Controls.Add(Me.btnRefreshList)
        Me.pOrderSearch.Controls.Add(Me.Label3)
        Me.pOrderSearch.Controls.Add(Me.dtpTo)
        Me.pOrderSearch.Controls.Add(Me.Label4)
        Me.pOrderSearch.Controls.Add(Me.dtpFrom)
        Me.pOrderSearch.Controls.Add(Me.Label6)
        Me.pOrderSearch.Controls.Add(Me.txtFindOrder)
        Me.pOrderSearch.Controls.Add(Me.txtSO)
        Me.pOrderSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOrderSearch.Location = New System.Drawing.Point(0, 0)
        Me.pOrderSearch.Name = "pOrderSearch"
        Me.pOrderSearch.Size = New System.Drawing.Size(304, 128)
        Me.pOrderSearch.TabIndex = 0
        '
        'btnOrderSearch
        '
        Me.btnOrderSearch.BackColor = System.Drawing.Color.White
        Me.btnOrderSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrderSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOrderSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOrderSearch.Location = New System.Drawing.Point(240, 24)
        Me.btnOrderSearch.Name = "btnOrderSearch"
        Me.btnOrderSearch.Size = New System.Drawing.Size(25, 21)
        Me.btnOrderSearch.TabIndex = 279
        Me.btnOrderSearch.TabStop = False
        Me.btnOrderSearch.Text = "..."
        Me.btnOrderSearch.UseVisualStyleBackColor = False
        '
        'btnRefreshList
        '
        Me.btnRefreshList.BackColor = System.Drawing.Color.White
        Me.btnRefreshList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshList.ImageIndex = 0
        Me.btnRefreshList.Location = New System.Drawing.Point(32, 88)
        Me.btnRefreshList.Name = "btnRefreshList"
        Me.btnRefreshList.Size = New System.Drawing.Size(232, 32)
        Me.btnRefreshList.TabIndex = 261
        Me.btnRefreshList.TabStop = False
        Me.btnRefreshList.Text = "Refresh List"
        Me.btnRefreshList.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(168, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 260
        Me.Label3.Text = "Orders To"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(160, 64)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(106, 21)
        Me.dtpTo.TabIndex = 259
        Me.dtpTo.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(40, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 258
        Me.Label4.Text = "Orders From"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(32, 64)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(104, 21)
        Me.dtpFrom.TabIndex = 257
        Me.dtpFrom.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 110
        Me.Label6.Text = "Find Order No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFindOrder
        '
        Me.txtFindOrder.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindOrder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindOrder.Location = New System.Drawing.Point(113, 24)
        Me.txtFindOrder.MaxLength = 0
        Me.txtFindOrder.Name = "txtFindOrder"
        Me.txtFindOrder.Size = New System.Drawing.Size(128, 21)
        Me.txtFindOrder.TabIndex = 0
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(96, 24)
        Me.txtSO.MaxLength = 0
        Me.txtSO.Name = "txtSO"
        Me.txtSO.ReadOnly = True
        Me.txtSO.Size = New System.Drawing.Size(27, 21)
        Me.txtSO.TabIndex = 115
        Me.txtSO.Text = "SO"
        '
        'frmSalesView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSalesView"
        Me.Text = "frmSalesView"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pOrderItems.ResumeLayout(False)
        Me.pOrderNo.ResumeLayout(False)
        Me.pOrderNo.PerformLayout()
        Me.pOrderList.ResumeLayout(False)
        Me.pOrderSearch.ResumeLayout(False)
        Me.pOrderSearch.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
