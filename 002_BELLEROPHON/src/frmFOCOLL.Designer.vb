Partial Class frmFOCOLL
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents pFactOrders As System.Windows.Forms.Panel
    Friend WithEvents pList As System.Windows.Forms.Panel
    Friend WithEvents lvdetails As System.Windows.Forms.ListView
    Friend WithEvents ItemCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Qty As System.Windows.Forms.ColumnHeader
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents pOpts As System.Windows.Forms.Panel
    Friend WithEvents tbFind As System.Windows.Forms.TextBox
    Friend WithEvents txtFindOrder As System.Windows.Forms.TextBox
    Friend WithEvents txtSO As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btUpdate As System.Windows.Forms.Button
    Friend WithEvents btFind As System.Windows.Forms.Button
    Friend WithEvents btCreateBox As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lvBoxDet As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbBoxes As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btRemoveItem As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btTakeOut As System.Windows.Forms.Button
    Friend WithEvents Barcode3 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents Barcode2 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtActDelDate As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdDate As System.Windows.Forms.TextBox
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents txtShowroomNo As System.Windows.Forms.TextBox
    Friend WithEvents txtDElName As System.Windows.Forms.TextBox
    Friend WithEvents txtActWkNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents lblFont3 As System.Windows.Forms.Label
    Friend WithEvents cmsItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TickAllByCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnTickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFOCOLL))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.pFactOrders = New System.Windows.Forms.Panel
        Me.pList = New System.Windows.Forms.Panel
        Me.lvdetails = New System.Windows.Forms.ListView
        Me.ItemCode = New System.Windows.Forms.ColumnHeader
        Me.Description = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Qty = New System.Windows.Forms.ColumnHeader
        Me.SYSID = New System.Windows.Forms.ColumnHeader
        Me.cmsItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TickAllByCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.TickAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtActWkNo = New System.Windows.Forms.TextBox
        Me.txtCustRef = New System.Windows.Forms.TextBox
        Me.txtActDelDate = New System.Windows.Forms.TextBox
        Me.txtOrdDate = New System.Windows.Forms.TextBox
        Me.txtCustName = New System.Windows.Forms.TextBox
        Me.txtShowroomNo = New System.Windows.Forms.TextBox
        Me.txtDElName = New System.Windows.Forms.TextBox
        Me.Barcode3 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.lblFont3 = New System.Windows.Forms.Label
        Me.lblFont = New System.Windows.Forms.Label
        Me.Barcode2 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Me.Splitter5 = New System.Windows.Forms.Splitter
        Me.pOpts = New System.Windows.Forms.Panel
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.btCreateBox = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tLabel = New System.Windows.Forms.TextBox
        Me.tbFind = New System.Windows.Forms.TextBox
        Me.txtFindOrder = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.btFind = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lvBoxDet = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lbBoxes = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btPrint = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btUpdate = New System.Windows.Forms.Button
        Me.btTakeOut = New System.Windows.Forms.Button
        Me.btRemoveItem = New System.Windows.Forms.Button
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pFactOrders.SuspendLayout()
        Me.pList.SuspendLayout()
        Me.cmsItems.SuspendLayout()
        Me.pOpts.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(898, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(896, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Factory Order Collation"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(898, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.SplitContainer1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(898, 586)
        Me.pMain.TabIndex = 30
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pFactOrders)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(896, 584)
        Me.SplitContainer1.SplitterDistance = 424
        Me.SplitContainer1.TabIndex = 2
        '
        'pFactOrders
        '
        Me.pFactOrders.Controls.Add(Me.pList)
        Me.pFactOrders.Controls.Add(Me.Splitter5)
        Me.pFactOrders.Controls.Add(Me.pOpts)
        Me.pFactOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pFactOrders.Location = New System.Drawing.Point(0, 0)
        Me.pFactOrders.Name = "pFactOrders"
        Me.pFactOrders.Size = New System.Drawing.Size(424, 584)
        Me.pFactOrders.TabIndex = 2
        '
        'pList
        '
        Me.pList.Controls.Add(Me.lvdetails)
        Me.pList.Controls.Add(Me.txtActWkNo)
        Me.pList.Controls.Add(Me.txtCustRef)
        Me.pList.Controls.Add(Me.txtActDelDate)
        Me.pList.Controls.Add(Me.txtOrdDate)
        Me.pList.Controls.Add(Me.txtCustName)
        Me.pList.Controls.Add(Me.txtShowroomNo)
        Me.pList.Controls.Add(Me.txtDElName)
        Me.pList.Controls.Add(Me.Barcode3)
        Me.pList.Controls.Add(Me.lblFont3)
        Me.pList.Controls.Add(Me.lblFont)
        Me.pList.Controls.Add(Me.Barcode2)
        Me.pList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pList.Location = New System.Drawing.Point(0, 70)
        Me.pList.Name = "pList"
        Me.pList.Size = New System.Drawing.Size(424, 514)
        Me.pList.TabIndex = 145
        '
        'lvdetails
        '
        Me.lvdetails.BackColor = System.Drawing.Color.MistyRose
        Me.lvdetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvdetails.CheckBoxes = True
        Me.lvdetails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ItemCode, Me.Description, Me.ColumnHeader1, Me.ColumnHeader2, Me.Qty, Me.SYSID})
        Me.lvdetails.ContextMenuStrip = Me.cmsItems
        Me.lvdetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvdetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvdetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvdetails.FullRowSelect = True
        Me.lvdetails.GridLines = True
        Me.lvdetails.HideSelection = False
        Me.lvdetails.Location = New System.Drawing.Point(0, 0)
        Me.lvdetails.MultiSelect = False
        Me.lvdetails.Name = "lvdetails"
        Me.lvdetails.Size = New System.Drawing.Size(424, 514)
        Me.lvdetails.TabIndex = 144
        Me.lvdetails.TabStop = False
        Me.lvdetails.UseCompatibleStateImageBehavior = False
        Me.lvdetails.View = System.Windows.Forms.View.Details
        '
        'ItemCode
        '
        Me.ItemCode.Text = "Item Code"
        Me.ItemCode.Width = 90
        '
        'Description
        '
        Me.Description.Text = "Description"
        Me.Description.Width = 90
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Colour"
        Me.ColumnHeader1.Width = 83
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Range"
        Me.ColumnHeader2.Width = 94
        '
        'Qty
        '
        Me.Qty.Text = "Qty"
        Me.Qty.Width = 40
        '
        'SYSID
        '
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'cmsItems
        '
        Me.cmsItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TickAllByCodeToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.TickAllToolStripMenuItem, Me.UnTickAllToolStripMenuItem})
        Me.cmsItems.Name = "cmsItems"
        Me.cmsItems.Size = New System.Drawing.Size(181, 98)
        '
        'TickAllByCodeToolStripMenuItem
        '
        Me.TickAllByCodeToolStripMenuItem.Name = "TickAllByCodeToolStripMenuItem"
        Me.TickAllByCodeToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TickAllByCodeToolStripMenuItem.Text = "Tick All By Code"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem1.Text = "Un-Tick All By Code"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(177, 6)
        '
        'TickAllToolStripMenuItem
        '
        Me.TickAllToolStripMenuItem.Name = "TickAllToolStripMenuItem"
        Me.TickAllToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TickAllToolStripMenuItem.Text = "Tick All"
        '
        'UnTickAllToolStripMenuItem
        '
        Me.UnTickAllToolStripMenuItem.Name = "UnTickAllToolStripMenuItem"
        Me.UnTickAllToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.UnTickAllToolStripMenuItem.Text = "Un-Tick All"
        '
        'txtActWkNo
        '
        Me.txtActWkNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtActWkNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActWkNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtActWkNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActWkNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtActWkNo.Location = New System.Drawing.Point(144, 471)
        Me.txtActWkNo.MaxLength = 12
        Me.txtActWkNo.Name = "txtActWkNo"
        Me.txtActWkNo.Size = New System.Drawing.Size(133, 21)
        Me.txtActWkNo.TabIndex = 454
        Me.txtActWkNo.Visible = False
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(144, 444)
        Me.txtCustRef.MaxLength = 12
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.Size = New System.Drawing.Size(133, 21)
        Me.txtCustRef.TabIndex = 454
        Me.txtCustRef.Visible = False
        '
        'txtActDelDate
        '
        Me.txtActDelDate.BackColor = System.Drawing.Color.Honeydew
        Me.txtActDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActDelDate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtActDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtActDelDate.Location = New System.Drawing.Point(144, 417)
        Me.txtActDelDate.MaxLength = 12
        Me.txtActDelDate.Name = "txtActDelDate"
        Me.txtActDelDate.Size = New System.Drawing.Size(133, 21)
        Me.txtActDelDate.TabIndex = 454
        Me.txtActDelDate.Visible = False
        '
        'txtOrdDate
        '
        Me.txtOrdDate.BackColor = System.Drawing.Color.Honeydew
        Me.txtOrdDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdDate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOrdDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdDate.Location = New System.Drawing.Point(144, 390)
        Me.txtOrdDate.MaxLength = 12
        Me.txtOrdDate.Name = "txtOrdDate"
        Me.txtOrdDate.Size = New System.Drawing.Size(133, 21)
        Me.txtOrdDate.TabIndex = 454
        Me.txtOrdDate.Visible = False
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustName.Location = New System.Drawing.Point(144, 363)
        Me.txtCustName.MaxLength = 12
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(133, 21)
        Me.txtCustName.TabIndex = 454
        Me.txtCustName.Visible = False
        '
        'txtShowroomNo
        '
        Me.txtShowroomNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtShowroomNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShowroomNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomNo.Location = New System.Drawing.Point(144, 336)
        Me.txtShowroomNo.MaxLength = 12
        Me.txtShowroomNo.Name = "txtShowroomNo"
        Me.txtShowroomNo.Size = New System.Drawing.Size(133, 21)
        Me.txtShowroomNo.TabIndex = 454
        Me.txtShowroomNo.Visible = False
        '
        'txtDElName
        '
        Me.txtDElName.BackColor = System.Drawing.Color.Honeydew
        Me.txtDElName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDElName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDElName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDElName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDElName.Location = New System.Drawing.Point(144, 309)
        Me.txtDElName.MaxLength = 12
        Me.txtDElName.Name = "txtDElName"
        Me.txtDElName.Size = New System.Drawing.Size(133, 21)
        Me.txtDElName.TabIndex = 454
        Me.txtDElName.Visible = False
        '
        'Barcode3
        '
        Me.Barcode3.ApplyTilde = True
        Me.Barcode3.BackColor = System.Drawing.Color.White
        Me.Barcode3.BarHeightCM = "0.500"
        Me.Barcode3.CaptionAbove = ""
        Me.Barcode3.CaptionBelow = ""
        Me.Barcode3.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode3.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode3.CaptionBottomSpace = "0.10"
        Me.Barcode3.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode3.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode3.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode3.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode3.CaptionTopSpace = "0.10"
        Me.Barcode3.CheckCharacter = True
        Me.Barcode3.CheckCharacterInText = False
        Me.Barcode3.CODABARStartChar = "A"
        Me.Barcode3.CODABARStopChar = "B"
        Me.Barcode3.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.Auto
        Me.Barcode3.DataToEncode = "1234567890"
        Me.Barcode3.DoPaint = True
        Me.Barcode3.FitControlToBarcode = True
        Me.Barcode3.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode3.ForeColor = System.Drawing.Color.Black
        Me.Barcode3.LeftMarginCM = "0.100"
        Me.Barcode3.Location = New System.Drawing.Point(248, 240)
        Me.Barcode3.Name = "Barcode3"
        Me.Barcode3.NarrowToWideRatio = "1.1"
        Me.Barcode3.PostnetHeightShort = "0.1270"
        Me.Barcode3.PostnetHeightTall = "0.3226"
        Me.Barcode3.PostnetSpacing = "0.066"
        Me.Barcode3.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.CustomDPI
        Me.Barcode3.ResolutionCustomDPI = "200.00"
        Me.Barcode3.ResolutionPrinterToUse = ""
        Me.Barcode3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode3.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.None
        Me.Barcode3.ShowText = False
        Me.Barcode3.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.Below
        Me.Barcode3.Size = New System.Drawing.Size(97, 20)
        Me.Barcode3.SuppSeparationCM = "0.350"
        Me.Barcode3.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code128
        Me.Barcode3.TabIndex = 453
        Me.Barcode3.TextFontColor = System.Drawing.Color.Black
        Me.Barcode3.TextMarginCM = "0.010"
        Me.Barcode3.TopMarginCM = "0.010"
        Me.Barcode3.UPCESystem = "1"
        Me.Barcode3.Visible = False
        Me.Barcode3.XDimensionCM = "0.0010"
        Me.Barcode3.XDimensionMILS = "0.4000"
        '
        'lblFont3
        '
        Me.lblFont3.Font = New System.Drawing.Font("Arial Narrow", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFont3.ForeColor = System.Drawing.Color.Navy
        Me.lblFont3.Location = New System.Drawing.Point(69, 309)
        Me.lblFont3.Name = "lblFont3"
        Me.lblFont3.Size = New System.Drawing.Size(56, 24)
        Me.lblFont3.TabIndex = 451
        Me.lblFont3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFont3.Visible = False
        '
        'lblFont
        '
        Me.lblFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFont.ForeColor = System.Drawing.Color.Navy
        Me.lblFont.Location = New System.Drawing.Point(80, 248)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(56, 24)
        Me.lblFont.TabIndex = 451
        Me.lblFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFont.Visible = False
        '
        'Barcode2
        '
        Me.Barcode2.ApplyTilde = True
        Me.Barcode2.BackColor = System.Drawing.Color.White
        Me.Barcode2.BarHeightCM = "0.500"
        Me.Barcode2.CaptionAbove = ""
        Me.Barcode2.CaptionBelow = ""
        Me.Barcode2.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode2.CaptionBottomSpace = "0.10"
        Me.Barcode2.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode2.CaptionTopSpace = "0.10"
        Me.Barcode2.CheckCharacter = True
        Me.Barcode2.CheckCharacterInText = False
        Me.Barcode2.CODABARStartChar = "A"
        Me.Barcode2.CODABARStopChar = "B"
        Me.Barcode2.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.Auto
        Me.Barcode2.DataToEncode = "1234567890"
        Me.Barcode2.DoPaint = True
        Me.Barcode2.FitControlToBarcode = True
        Me.Barcode2.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode2.ForeColor = System.Drawing.Color.Black
        Me.Barcode2.LeftMarginCM = "0.100"
        Me.Barcode2.Location = New System.Drawing.Point(144, 240)
        Me.Barcode2.Name = "Barcode2"
        Me.Barcode2.NarrowToWideRatio = "1.1"
        Me.Barcode2.PostnetHeightShort = "0.1270"
        Me.Barcode2.PostnetHeightTall = "0.3226"
        Me.Barcode2.PostnetSpacing = "0.066"
        Me.Barcode2.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.CustomDPI
        Me.Barcode2.ResolutionCustomDPI = "200.00"
        Me.Barcode2.ResolutionPrinterToUse = ""
        Me.Barcode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode2.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.None
        Me.Barcode2.ShowText = False
        Me.Barcode2.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.Below
        Me.Barcode2.Size = New System.Drawing.Size(97, 20)
        Me.Barcode2.SuppSeparationCM = "0.350"
        Me.Barcode2.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code128
        Me.Barcode2.TabIndex = 452
        Me.Barcode2.TextFontColor = System.Drawing.Color.Black
        Me.Barcode2.TextMarginCM = "0.010"
        Me.Barcode2.TopMarginCM = "0.010"
        Me.Barcode2.UPCESystem = "1"
        Me.Barcode2.Visible = False
        Me.Barcode2.XDimensionCM = "0.0010"
        Me.Barcode2.XDimensionMILS = "0.4000"
        '
        'Splitter5
        '
        Me.Splitter5.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter5.Location = New System.Drawing.Point(0, 66)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(424, 4)
        Me.Splitter5.TabIndex = 147
        Me.Splitter5.TabStop = False
        '
        'pOpts
        '
        Me.pOpts.Controls.Add(Me.txtSO)
        Me.pOpts.Controls.Add(Me.btCreateBox)
        Me.pOpts.Controls.Add(Me.tLabel)
        Me.pOpts.Controls.Add(Me.tbFind)
        Me.pOpts.Controls.Add(Me.txtFindOrder)
        Me.pOpts.Controls.Add(Me.Label5)
        Me.pOpts.Controls.Add(Me.Label4)
        Me.pOpts.Controls.Add(Me.Label21)
        Me.pOpts.Controls.Add(Me.btFind)
        Me.pOpts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOpts.Location = New System.Drawing.Point(0, 0)
        Me.pOpts.Name = "pOpts"
        Me.pOpts.Size = New System.Drawing.Size(424, 66)
        Me.pOpts.TabIndex = 146
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(131, 9)
        Me.txtSO.MaxLength = 0
        Me.txtSO.Name = "txtSO"
        Me.txtSO.ReadOnly = True
        Me.txtSO.Size = New System.Drawing.Size(20, 21)
        Me.txtSO.TabIndex = 322
        Me.txtSO.TabStop = False
        Me.txtSO.Text = "SO"
        '
        'btCreateBox
        '
        Me.btCreateBox.BackColor = System.Drawing.Color.White
        Me.btCreateBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCreateBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCreateBox.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btCreateBox.ImageIndex = 5
        Me.btCreateBox.ImageList = Me.ImageList1
        Me.btCreateBox.Location = New System.Drawing.Point(270, 36)
        Me.btCreateBox.Name = "btCreateBox"
        Me.btCreateBox.Size = New System.Drawing.Size(128, 21)
        Me.btCreateBox.TabIndex = 257
        Me.btCreateBox.TabStop = False
        Me.btCreateBox.Text = "Create New Box"
        Me.btCreateBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCreateBox.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "shell32_dll_Ico138_ico_Ico1.ico")
        Me.ImageList1.Images.SetKeyName(1, "shell32_dll_Ico892_ico_Ico1.ico")
        Me.ImageList1.Images.SetKeyName(2, "shell32_dll_Ico1364_ico_Ico1.ico")
        Me.ImageList1.Images.SetKeyName(3, "shell32_dll_Ico1512_ico_Ico1.ico")
        Me.ImageList1.Images.SetKeyName(4, "Epson_3000.ico")
        Me.ImageList1.Images.SetKeyName(5, "package.ico")
        '
        'tLabel
        '
        Me.tLabel.BackColor = System.Drawing.Color.Honeydew
        Me.tLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tLabel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tLabel.Location = New System.Drawing.Point(131, 36)
        Me.tLabel.MaxLength = 12
        Me.tLabel.Name = "tLabel"
        Me.tLabel.Size = New System.Drawing.Size(133, 21)
        Me.tLabel.TabIndex = 321
        '
        'tbFind
        '
        Me.tbFind.BackColor = System.Drawing.Color.MistyRose
        Me.tbFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFind.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbFind.Location = New System.Drawing.Point(131, 36)
        Me.tbFind.MaxLength = 12
        Me.tbFind.Name = "tbFind"
        Me.tbFind.Size = New System.Drawing.Size(133, 21)
        Me.tbFind.TabIndex = 321
        '
        'txtFindOrder
        '
        Me.txtFindOrder.BackColor = System.Drawing.Color.LightGray
        Me.txtFindOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindOrder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindOrder.Location = New System.Drawing.Point(157, 9)
        Me.txtFindOrder.MaxLength = 12
        Me.txtFindOrder.Name = "txtFindOrder"
        Me.txtFindOrder.Size = New System.Drawing.Size(213, 21)
        Me.txtFindOrder.TabIndex = 321
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(11, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 323
        Me.Label5.Text = "Box Label"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(11, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 11)
        Me.Label4.TabIndex = 323
        Me.Label4.Text = "* Order ID or Box Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(11, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(114, 19)
        Me.Label21.TabIndex = 323
        Me.Label21.Text = "Find Order*"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btFind
        '
        Me.btFind.BackColor = System.Drawing.Color.White
        Me.btFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFind.ImageKey = "(none)"
        Me.btFind.Location = New System.Drawing.Point(371, 9)
        Me.btFind.Name = "btFind"
        Me.btFind.Size = New System.Drawing.Size(27, 21)
        Me.btFind.TabIndex = 257
        Me.btFind.TabStop = False
        Me.btFind.Text = ".."
        Me.btFind.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(468, 584)
        Me.Panel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lvBoxDet)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 155)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(468, 429)
        Me.Panel2.TabIndex = 145
        '
        'lvBoxDet
        '
        Me.lvBoxDet.BackColor = System.Drawing.Color.MistyRose
        Me.lvBoxDet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvBoxDet.CheckBoxes = True
        Me.lvBoxDet.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvBoxDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvBoxDet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvBoxDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvBoxDet.FullRowSelect = True
        Me.lvBoxDet.GridLines = True
        Me.lvBoxDet.HideSelection = False
        Me.lvBoxDet.Location = New System.Drawing.Point(0, 0)
        Me.lvBoxDet.MultiSelect = False
        Me.lvBoxDet.Name = "lvBoxDet"
        Me.lvBoxDet.Size = New System.Drawing.Size(468, 429)
        Me.lvBoxDet.TabIndex = 144
        Me.lvBoxDet.TabStop = False
        Me.lvBoxDet.UseCompatibleStateImageBehavior = False
        Me.lvBoxDet.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Item Code"
        Me.ColumnHeader3.Width = 90
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Description"
        Me.ColumnHeader4.Width = 90
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Colour"
        Me.ColumnHeader5.Width = 83
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Range"
        Me.ColumnHeader6.Width = 94
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Qty"
        Me.ColumnHeader7.Width = 40
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "SYSID"
        Me.ColumnHeader8.Width = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbBoxes)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.btPrint)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.btUpdate)
        Me.Panel3.Controls.Add(Me.btTakeOut)
        Me.Panel3.Controls.Add(Me.btRemoveItem)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(468, 155)
        Me.Panel3.TabIndex = 146
        '
        'lbBoxes
        '
        Me.lbBoxes.BackColor = System.Drawing.Color.MistyRose
        Me.lbBoxes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbBoxes.FormattingEnabled = True
        Me.lbBoxes.ItemHeight = 14
        Me.lbBoxes.Location = New System.Drawing.Point(170, 7)
        Me.lbBoxes.Name = "lbBoxes"
        Me.lbBoxes.Size = New System.Drawing.Size(295, 100)
        Me.lbBoxes.TabIndex = 324
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(0, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(468, 17)
        Me.Label2.TabIndex = 323
        Me.Label2.Text = "Box Number"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btPrint
        '
        Me.btPrint.BackColor = System.Drawing.Color.White
        Me.btPrint.Enabled = False
        Me.btPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPrint.ImageIndex = 4
        Me.btPrint.ImageList = Me.ImageList1
        Me.btPrint.Location = New System.Drawing.Point(170, 113)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(295, 22)
        Me.btPrint.TabIndex = 258
        Me.btPrint.TabStop = False
        Me.btPrint.Text = "Print Labels"
        Me.btPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btPrint.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(4, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 23)
        Me.Label3.TabIndex = 323
        Me.Label3.Text = "Boxes for this order"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btUpdate
        '
        Me.btUpdate.BackColor = System.Drawing.Color.White
        Me.btUpdate.Enabled = False
        Me.btUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdate.ImageIndex = 3
        Me.btUpdate.ImageList = Me.ImageList1
        Me.btUpdate.Location = New System.Drawing.Point(3, 60)
        Me.btUpdate.Name = "btUpdate"
        Me.btUpdate.Size = New System.Drawing.Size(161, 21)
        Me.btUpdate.TabIndex = 258
        Me.btUpdate.TabStop = False
        Me.btUpdate.Text = "Update Box Contents"
        Me.btUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdate.UseVisualStyleBackColor = False
        '
        'btTakeOut
        '
        Me.btTakeOut.BackColor = System.Drawing.Color.White
        Me.btTakeOut.Enabled = False
        Me.btTakeOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btTakeOut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btTakeOut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btTakeOut.ImageIndex = 1
        Me.btTakeOut.ImageList = Me.ImageList1
        Me.btTakeOut.Location = New System.Drawing.Point(3, 86)
        Me.btTakeOut.Name = "btTakeOut"
        Me.btTakeOut.Size = New System.Drawing.Size(161, 49)
        Me.btTakeOut.TabIndex = 257
        Me.btTakeOut.TabStop = False
        Me.btTakeOut.Text = "Take Checked Items From Box"
        Me.btTakeOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btTakeOut.UseVisualStyleBackColor = False
        '
        'btRemoveItem
        '
        Me.btRemoveItem.BackColor = System.Drawing.Color.White
        Me.btRemoveItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveItem.ImageIndex = 1
        Me.btRemoveItem.ImageList = Me.ImageList1
        Me.btRemoveItem.Location = New System.Drawing.Point(3, 36)
        Me.btRemoveItem.Name = "btRemoveItem"
        Me.btRemoveItem.Size = New System.Drawing.Size(161, 21)
        Me.btRemoveItem.TabIndex = 257
        Me.btRemoveItem.TabStop = False
        Me.btRemoveItem.Text = "Remove Box"
        Me.btRemoveItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveItem.UseVisualStyleBackColor = False
        '
        'frmFOCOLL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(898, 614)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmFOCOLL"
        Me.Text = "\"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.pFactOrders.ResumeLayout(False)
        Me.pList.ResumeLayout(False)
        Me.pList.PerformLayout()
        Me.cmsItems.ResumeLayout(False)
        Me.pOpts.ResumeLayout(False)
        Me.pOpts.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
