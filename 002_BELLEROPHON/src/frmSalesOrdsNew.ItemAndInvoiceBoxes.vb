' Handles item entry and invoice value boxes for the sales order form. AddSwapItemPrice walks the
' bill of materials of a stock item and adds the list prices of swap parts. The item panel
' handlers pass typed or picked codes to CheckCodeExistsNew. The default range, carcass and handle
' fields feed the item fields. PopInvBoxs reads the invoice value definitions and builds one panel
' per value through PutInvBox or PutRevInvBox, with PopInvCombo filling each VAT combo. The key
' handlers restrict input and set the shared bOrderPriceChg flag, and the progress lookup saves to
' the order and logs the change through RecChange.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns extra list price from swap parts of myStockID in two passes: made-in parts when the
    ''' deco/end code has bSWAPTYPE, then bought-in parts when it has bSWAPTYPEBOUGHTIN. Returns 0
    ''' when neither flag is set. Example: two made-in swap parts priced 10 and 15 in the range,
    ''' both with handing equal to myHand, give 25.
    ''' </summary>
    Private Function AddSwapItemPrice(ByVal myStockID As String, ByVal myCode As String, ByVal myHand As String, ByVal myRange As String) As Double
        Dim dPrice As Double = 0
        Dim i As Short
        Dim iMyHandID As Long
        Dim myParts As ListBox
        Dim sMyHand As String
        Dim iSWappedItemStockID As Long
        Dim iSwappingItemRange As Long
        Dim iSwappingItemDecoAndEnd As Long
        Dim bDoSwapPRICE As Boolean = s3GBCode.GetBool("bSWAPTYPE", "s3ORDERDECOREND", "dCODE='" & s3GBCode.CheckString(myCode) & "'", myDad)
        If bDoSwapPRICE = True Then
            ' The range's SYSID selects the s3STOCKRANGECOSTING row for each swap part's price.
            iSwappingItemRange = GetID("SYSID", "s3RANGES", "rRANGENAME='" & s3GBCode.CheckString(myRange) & "'")
            myParts = New ListBox
            i = 0
            ' GetMyParts returns the child stock IDs as list items; each item's text goes straight
            ' into the bCHILD filters below.
            myParts = s3GBCode.GetMyParts(CLng(myStockID), myDad)
            iMyHandID = 0
            sMyHand = ""
            For i = 0 To myParts.Items.Count - 1
                ' This pass counts only made-in parts; bought-in parts are priced in the second
                ' pass.
                bDoSwapPRICE = s3GBCode.IsItemMadeIn(myParts.Items(i).ToString, myDad)
                If bDoSwapPRICE = True Then
                    bDoSwapPRICE = s3GBCode.GetBool("bSWAPITEM", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(i).ToString, myDad)
                    If bDoSwapPRICE = True Then
                        iSWappedItemStockID = 0
                        ' A zero swap stock ID means no substitute is defined, so the part adds
                        ' nothing.
                        iSWappedItemStockID = GetID("bSWAPSTOCKID", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(i).ToString)
                        If iSWappedItemStockID <> 0 Then

                            'is there a handing restriction that we need to catch
                            iMyHandID = GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(i).ToString)
                            ' The BOM stores the handing as an ID, but myHand is a code, so the ID
                            ' is turned into its hCODE before comparing.
                            sMyHand = GetText("s3ORDERHANDING", "hCODE", "SYSID=" & iMyHandID.ToString)

                            If sMyHand = myHand Then
                                'this handed item matches those of the main carcass
                                dPrice = dPrice + s3GBCode.GetDouble("sLISTPRICE", "s3STOCKRANGECOSTING", "sSTOCKID=" & iSWappedItemStockID.ToString & " AND sRANGEID=" & iSwappingItemRange.ToString, myDad)
                            Else
                                ' When the handing differs, the bADDALL flag on the order's own
                                ' handing code decides whether the swap price is still added.
                                bDoSwapPRICE = s3GBCode.GetBool("bADDALL", "s3ORDERDECORENDHAND", "dCODE='" & s3GBCode.CheckString(myHand) & "'", myDad)
                                If bDoSwapPRICE = True Then
                                    dPrice = dPrice + s3GBCode.GetDouble("sLISTPRICE", "s3STOCKRANGECOSTING", "sSTOCKID=" & iSWappedItemStockID.ToString & " AND sRANGEID=" & iSwappingItemRange.ToString, myDad)
                                End If
                            End If

                        End If
                    End If
                End If
            Next i
        End If

        ' The second pass mirrors the first but takes only parts that are not made in.
        bDoSwapPRICE = s3GBCode.GetBool("bSWAPTYPEBOUGHTIN", "s3ORDERDECOREND", "dCODE='" & s3GBCode.CheckString(myCode) & "'", myDad)
        If bDoSwapPRICE = True Then
            iSwappingItemRange = GetID("SYSID", "s3RANGES", "rRANGENAME='" & s3GBCode.CheckString(myRange) & "'")
            ' The SYSID of the "NOT REQUIRED" range serves as a fallback price source in this
            ' pass.
            iSwappingItemDecoAndEnd = GetID("SYSID", "s3RANGES", "rRANGENAME='" & "NOT REQUIRED" & "'")
            Dim dItemListPrice As Double = 0
            myParts = New ListBox
            i = 0
            myParts = s3GBCode.GetMyParts(CLng(myStockID), myDad)
            iMyHandID = 0
            sMyHand = ""
            For i = 0 To myParts.Items.Count - 1
                bDoSwapPRICE = s3GBCode.IsItemMadeIn(myParts.Items(i).ToString, myDad)
                If bDoSwapPRICE = False Then
                    bDoSwapPRICE = s3GBCode.GetBool("bSWAPITEM", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(i).ToString, myDad)
                    If bDoSwapPRICE = True Then
                        iSWappedItemStockID = 0
                        iSWappedItemStockID = GetID("bSWAPSTOCKID", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(i).ToString)
                        If iSWappedItemStockID <> 0 Then

                            'is there a handing restriction that we need to catch
                            iMyHandID = GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myParts.Items(i).ToString)
                            sMyHand = GetText("s3ORDERHANDING", "hCODE", "SYSID=" & iMyHandID.ToString)

                            If sMyHand = myHand Then
                                'this handed item matches those of the main carcass
                                dItemListPrice = s3GBCode.GetDouble("sLISTPRICE", "s3STOCKRANGECOSTING", "sSTOCKID=" & iSWappedItemStockID.ToString & " AND sRANGEID=" & iSwappingItemRange.ToString, myDad)
                                ' A zero price in the chosen range falls back to the "NOT
                                ' REQUIRED" range price. This happens only for bought-in parts
                                ' with matching handing; the bADDALL branch below has no fallback.
                                If dItemListPrice = 0 Then
                                    'go and look for a deco and end price
                                    dItemListPrice = s3GBCode.GetDouble("sLISTPRICE", "s3STOCKRANGECOSTING", "sSTOCKID=" & iSWappedItemStockID.ToString & " AND sRANGEID=" & iSwappingItemDecoAndEnd.ToString, myDad)
                                End If
                                dPrice = dPrice + dItemListPrice
                            Else
                                bDoSwapPRICE = s3GBCode.GetBool("bADDALL", "s3ORDERDECORENDHAND", "dCODE='" & s3GBCode.CheckString(myHand) & "'", myDad)
                                If bDoSwapPRICE = True Then
                                    dPrice = dPrice + s3GBCode.GetDouble("sLISTPRICE", "s3STOCKRANGECOSTING", "sSTOCKID=" & iSWappedItemStockID.ToString & " AND sRANGEID=" & iSwappingItemRange.ToString, myDad)
                                End If
                            End If

                        End If
                    End If
                End If
            Next i
        End If

        ' Sum of both passes.
        AddSwapItemPrice = dPrice

    End Function

    Private Sub btnCancelCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelCode.Click
        ShowItemPanels()

    End Sub

    ''' <summary>
    ''' Hides the code search panel, brings back the item panels and returns focus to the item code
    ''' box.
    ''' </summary>
    Private Sub ShowItemPanels()
        pFindCodes.Visible = False
        pItemBtns.Visible = True
        pItemInfo.Visible = True
        txtItem.Focus()

    End Sub

    ''' <summary>
    ''' Enter runs the code lookup, but only when the order is not locked and a code has been typed.
    ''' </summary>
    Private Sub txtItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyDown

        If e.KeyCode = Keys.Enter Then
            If bOrderLocked = False Then
                If Me.txtItem.Text <> "" Then
                    CheckCodeExistsNew(txtItem.Text, "", "", True, False)
                End If
            End If
        End If

    End Sub

    Private Sub btnUseCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseCode.Click

        ShowItemPanels()

        ' Copies the Code column of the focused search row into the item box before the lookup.
        Me.txtItem.Text = Me.GridViewFindCodes.GetRowCellValue(Me.GridViewFindCodes.FocusedRowHandle, "Code")

        'CheckCodeExists() just checks to see if the code you are passing is in a certain table
        'bDoFuzzySearch looks for an item based on what's in the txtItemRange, txtItemCarcass, txtItemHandle fields etc
        'tempory fix to force a "proper" item search. Without this, the code is not found (unless it's exact)
        Dim bTemp As Boolean = Me.chkboxItemFuzzy.Checked
        Me.chkboxItemFuzzy.Checked = False
        CheckCodeExistsNew(Me.txtItem.Text, "", "", True, True)
        ' Restores the user's own fuzzy setting after the exact lookup.
        Me.chkboxItemFuzzy.Checked = bTemp

    End Sub

    Private Sub dtpSOFrom_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSOFrom.EditValueChanged

    End Sub

    Private Sub dtpSOFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpSOFrom.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter in either date filter refreshes the order list with empty filter arguments.
            RefreshView("", "", False)
        End If

    End Sub

    Private Sub dtpSOTo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSOTo.EditValueChanged

    End Sub

    Private Sub dtpSOTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpSOTo.KeyDown

        If e.KeyCode = Keys.Enter Then
            RefreshView("", "", False)
        End If

    End Sub

    Private Sub txtDefRange_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefRange.Leave

        ' A blank range becomes "NOT REQUIRED", the same range name AddSwapItemPrice uses as its
        ' fallback.
        If Trim(txtDefRange.Text) = "" Then txtDefRange.Text = "NOT REQUIRED"

    End Sub

    Private Sub txtDefRange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefRange.SelectedIndexChanged

    End Sub

    Private Sub txtDefRange_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefRange.TextChanged
        'set the default carcass
        Try
            ' Chains range name to range SYSID, then to the default colour ID in s3RANGEDEFCARC,
            ' then to the colour name. Any exception is swallowed and leaves txtDefCarcass as it
            ' was.
            Dim iRange As String = GetID("SYSID", "s3RANGES", "rRANGENAME='" & s3GBCode.CheckString(txtDefRange.Text) & "'").ToString
            Dim iColourID As String = GetID("COLOURID", "s3RANGEDEFCARC", "RANGEID=" & iRange & " AND cDEFAULT='True'").ToString
            Dim sColour As String = GetText("s3COLOURS", "cNAME", "SYSID=" & iColourID)

            Me.txtDefCarcass.Text = sColour
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtDefCarcass_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefCarcass.Leave

        If Trim(txtDefCarcass.Text) = "" Then txtDefCarcass.Text = "NOT REQUIRED"

    End Sub

    Private Sub txtDefCarcass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefCarcass.SelectedIndexChanged

    End Sub

    Private Sub txtDefCarcass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefCarcass.TextChanged

    End Sub


    Private Sub txtDefHandle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefHandle.SelectedIndexChanged

    End Sub

    Private Sub txtDefDrawerHandle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefDrawerHandle.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Each change to the default handle is copied into the item handle at once.
    ''' </summary>
    Private Sub txtDefHandle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefHandle.TextChanged

        Me.txtItemHandle.Text = Me.txtDefHandle.Text

    End Sub

    ''' <summary>
    ''' Same mirroring for the drawer handle.
    ''' </summary>
    Private Sub txtDefDrawerHandle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefDrawerHandle.TextChanged

        Me.txtItemDrawerHandle.Text = Me.txtDefDrawerHandle.Text

    End Sub


    Private Sub btnClearItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearItem.Click

        ClearItemInfo()

    End Sub

    ''' <summary>
    ''' Resets the item entry area: quantity 1, the hidden ID, price and length labels to "0",
    ''' worktop fields hidden and zeroed, range and carcass lists emptied, and the deco/end list
    ''' reloaded from enabled codes.
    ''' </summary>
    Private Sub ClearItemInfo()

        Me.txtQty.Text = "1"
        Me.txtItem.Text = ""

        'clear all of the items on this screen
        Me.cboxItemHanding.Text = GetText("s3ORDERHANDING", "hCODE", "bDEFAULT='True'")
        Dim iOldHand As Short = Me.cboxItemHanding.SelectedIndex
        Me.cboxItemHanding.SelectedIndex = iOldHand
        Me.txtItemType.Text = ""
        Me.txtItemDesc.Text = ""
        Me.lblSTOCKID.Text = "0"
        Me.lblListPrice.Text = "0"
        Me.lblITEMTYPEID.Text = "0"
        Me.lblITEMLENGTH.Text = "0"
        Me.cboxItemDecEnd.Text = ""
        Me.cboxItemDecHand.Text = ""

        Me.txtItem.Focus()

        Me.lblWtopLen.Visible = False
        Me.txtWtopLen.Visible = False
        Me.lblWtopDepth.Visible = False
        Me.txtWtopDepth.Visible = False
        Me.txtWtopLen.Text = "0"
        Me.txtWtopDepth.Text = "0"

        Me.txtItemNotes.Text = ""

        Me.txtItemRange.Text = ""
        Me.txtItemCarcass.Text = ""

        Me.txtItemRange.Properties.Items.Clear()
        Me.txtItemCarcass.Properties.Items.Clear()

        PopComboBox(Me.cboxItemDecEnd, "SELECT dCODE FROM s3ORDERDECOREND WHERE bENABLED='True' ORDER BY dCODE", "dCODE", False)

    End Sub

    Private Sub btnUseDefRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseDefRange.Click

        Me.txtItemRange.Text = Me.txtDefRange.Text

    End Sub

    Private Sub btnUseDefCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseDefCol.Click

        Me.txtItemCarcass.Text = Me.txtDefCarcass.Text

    End Sub

    ''' <summary>
    ''' bRevVals picks which flow panel is cleared and filled: the editable boxes or the read-only
    ''' copy. Each agINVOICEVALUES row becomes one box, joined to its VAT code, with ISNULL turning
    ''' a missing VAT type into 0.
    ''' </summary>
    Private Sub PopInvBoxs(ByVal bNewOrd As Boolean, ByVal bRevVals As Boolean)
        If bRevVals = False Then
            Me.flpInvBoxs.Controls.Clear()
        Else
            Me.flpRevInvBoxs.Controls.Clear()
        End If

        Dim mySQL As String = ""
        Dim myRecordSet As New ADODB.Recordset
        Dim myInvs As String = ""

        mySQL = "SELECT agINVOICEVALUES.sysInvoiceValues, agINVOICEVALUES.sName, agINVOICEVALUES.sDesc, ISNULL(s3EXTERNAL.eCODE, '') AS VATCODE, "
        mySQL += "ISNULL(agINVOICEVALUES.sysVATType, 0) AS VATID "
        mySQL += "FROM agINVOICEVALUES LEFT OUTER JOIN "
        mySQL += "s3EXTERNAL ON agINVOICEVALUES.sysVATType = s3EXTERNAL.SYSID"

        ' Cursor type 1 (adOpenKeyset) makes RecordCount usable for the empty check below.
        myRecordSet.Open(mySQL, myDad.myConnection, 1, -1)

        If myRecordSet.RecordCount > 0 Then
            myRecordSet.MoveFirst()

            While Not myRecordSet.EOF

                ' Only a new order gets "0.00" as the box value; otherwise myInvs stays empty and
                ' the boxes start blank.
                If bNewOrd = True Then myInvs = "0.00"      'if we are creating a new order, create a default value here

                If bRevVals = False Then
                    PutInvBox(myRecordSet.Fields("sName").Value, myRecordSet.Fields("sDesc").Value, myRecordSet.Fields("sysInvoiceValues").Value.ToString, myRecordSet.Fields("VATID").Value.ToString, myInvs)
                Else
                    PutRevInvBox(myRecordSet.Fields("sName").Value, myRecordSet.Fields("sDesc").Value, myRecordSet.Fields("sysInvoiceValues").Value.ToString, myRecordSet.Fields("VATID").Value.ToString, myInvs)
                End If

                myRecordSet.MoveNext()
            End While
        Else
            'there are no values setup - give the user some advice...
            s3GBCode.cMsgBoxOK("Ok", "There are no Invoicing Values setup. You need to set them up in 'System Options' under 'Company Information' and 'Invoice Admin'.", "Invoice Value Error", False, False)
        End If

        myRecordSet.Close()

    End Sub

    ''' <summary>
    ''' Builds one editable box: label docked top, value text filling the middle and VAT combo
    ''' docked bottom. Control names are a prefix plus "|" plus the value name, and the text's Tag
    ''' holds the invoice value ID.
    ''' </summary>
    Private Sub PutInvBox(ByVal sBoxName As String, ByVal sBoxDesc As String, ByVal myInvID As String, ByVal myVATID As String, ByVal myBoxVal As String)
        Dim newPanel As New DevExpress.XtraEditors.PanelControl
        Dim newLabel As New DevExpress.XtraEditors.LabelControl
        Dim newText As New DevExpress.XtraEditors.TextEdit
        Dim newCombo As New DevExpress.XtraEditors.ComboBoxEdit

        newLabel.Name = "lblInv|" & sBoxName
        newLabel.Text = sBoxName
        newLabel.Dock = DockStyle.Top
        newText.Name = "txtInv|" & sBoxName
        newText.Text = myBoxVal
        newText.Dock = DockStyle.Fill
        newText.Tag = myInvID
        newCombo.Name = "cboxInv|" & sBoxName
        newCombo.Dock = DockStyle.Bottom
        newCombo.Tag = myVATID
        ' The VAT ID is passed directly here, so the combo's Tag is not needed for the lookup.
        PopInvCombo(newCombo, myVATID)
        ' Overwrites the VAT ID in the combo's Tag, so after this the combo, like the text box,
        ' carries the invoice value ID.
        newCombo.Tag = myInvID

        newPanel.Name = "pInv|" & sBoxName
        newPanel.Controls.Add(newText)
        newPanel.Controls.Add(newLabel)
        newPanel.Controls.Add(newCombo)

        ' The text box accepts numeric input only, and the combo key handlers swallow typing, so a
        ' VAT code can only be picked from the list.
        AddHandler newText.KeyPress, AddressOf myInvTextBox_KeyPress
        AddHandler newCombo.ButtonClick, AddressOf myInvCbox_ButtonPressed
        AddHandler newCombo.KeyDown, AddressOf myInvCbox_KeyDown
        AddHandler newCombo.KeyPress, AddressOf myInvCbox_KeyPress
        AddHandler newCombo.SelectedIndexChanged, AddressOf myInvCbox_SelectedIndexChanged

        ' Width is 7 pixels per label character with a floor of 80. For example, an 8-character
        ' name gives 56 and is raised to 80, while 15 characters give 105.
        Dim myWidth As Integer = Len(newLabel.Text.ToString) * 7
        If myWidth < 80 Then
            myWidth = 80
        End If
        newPanel.Width = myWidth
        newPanel.BorderStyle = BorderStyles.NoBorder
        ' Height is the sum of the three docked controls, so none is squeezed.
        newPanel.Height = newLabel.Height + newText.Height + newCombo.Height

        Me.flpInvBoxs.Controls.Add(newPanel)

        ItterateControls(flpInvBoxs)
    End Sub

    ''' <summary>
    ''' Builds the read-only twin of PutInvBox for flpRevInvBoxs. The text is read-only, the combo
    ''' is disabled and never filled, no handlers are attached, and the width floor is 70 instead of
    ''' 80.
    ''' </summary>
    Private Sub PutRevInvBox(ByVal sBoxName As String, ByVal sBoxDesc As String, ByVal myInvID As String, ByVal myVATID As String, ByVal myBoxVal As String)
        Dim newPanel As New DevExpress.XtraEditors.PanelControl
        Dim newLabel As New DevExpress.XtraEditors.LabelControl
        Dim newText As New DevExpress.XtraEditors.TextEdit
        Dim newCombo As New DevExpress.XtraEditors.ComboBoxEdit

        newLabel.Name = "lblInv|" & sBoxName
        newLabel.Text = sBoxName
        newLabel.Dock = DockStyle.Top
        newText.Name = "txtInv|" & sBoxName
        newText.Text = myBoxVal
        newText.Dock = DockStyle.Fill
        newText.Tag = myInvID
        newText.Properties.ReadOnly = True

        newCombo.Name = "cboxInv|" & sBoxName
        newCombo.Dock = DockStyle.Bottom
        newCombo.Tag = myVATID
        newCombo.Tag = myInvID
        newCombo.Enabled = False

        newPanel.Name = "pInv|" & sBoxName
        newPanel.Controls.Add(newText)
        newPanel.Controls.Add(newLabel)
        newPanel.Controls.Add(newCombo)

        Dim myWidth As Integer = Len(newLabel.Text.ToString) * 7
        If myWidth < 70 Then
            myWidth = 70
        End If
        newPanel.Width = myWidth
        newPanel.BorderStyle = BorderStyles.NoBorder
        newPanel.Height = newLabel.Height + newText.Height + newCombo.Height

        Me.flpRevInvBoxs.Controls.Add(newPanel)
    End Sub

    ''' <summary>
    ''' A nonzero VAT ID limits the list to that single s3EXTERNAL row, while "0" lists every row.
    ''' myVATID is a string compared with 0, so VB converts it to a number first.
    ''' </summary>
    Private Sub PopInvCombo(ByVal myCombo As DevExpress.XtraEditors.ComboBoxEdit, ByVal myVATID As String)
        myCombo.Properties.Items.Clear()
        Dim mySQL As String = ""
        Dim myRecordSet As New ADODB.Recordset

        If myVATID <> 0 Then
            mySQL = "SELECT * FROM s3EXTERNAL WHERE SYSID=" & myVATID
        Else
            mySQL = "SELECT * FROM s3EXTERNAL"
        End If

        myRecordSet.Open(mySQL, myDad.myConnection, 1, -1)

        If myRecordSet.RecordCount > 0 Then
            myRecordSet.MoveFirst()

            While Not myRecordSet.EOF
                myCombo.Properties.Items.Add(myRecordSet.Fields("eCODE").Value)
                ' The row with eDEFRATE set becomes the shown text; if several have it, the last
                ' one read wins.
                If myRecordSet.Fields("eDEFRATE").Value = True Then
                    myCombo.Text = myRecordSet.Fields("eCODE").Value
                End If
                myRecordSet.MoveNext()
            End While

            ' With only one choice, it is selected and the combo is locked read-only.
            If myCombo.Properties.Items.Count = 1 Then
                myCombo.Text = myCombo.Properties.Items(0)
                myCombo.Properties.ReadOnly = True
            End If
        End If

        myRecordSet.Close()
    End Sub

    ''' <summary>
    ''' AllowNumOrDecimalPoint returns True for a key that must be rejected, and setting Handled
    ''' drops it. bOrderPriceChg is set on every key press, including rejected ones.
    ''' </summary>
    Public Sub myInvTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If AllowNumOrDecimalPoint(e.KeyChar, sender) = True Then
            e.Handled = True
        End If
        bOrderPriceChg = True
    End Sub

    Public Sub myInvCbox_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    ''' <summary>
    ''' Selection changes count as price changes only outside order loading, so filling the boxes
    ''' does not flag the order.
    ''' </summary>
    Private Sub myInvCbox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If bOrderLoading = False Then bOrderPriceChg = True
    End Sub

    ''' <summary>
    ''' Swallowing every key stops typed text in the VAT combo.
    ''' </summary>
    Public Sub myInvCbox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        e.Handled = True
    End Sub

    Public Sub myInvCbox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Returns True when a key should be blocked. Digits pass; backspace (8), "." (46) and "-" (45)
    ''' pass unless the text already holds that character; every other key is blocked. For example,
    ''' pressing "." in "12.5" finds "." at position 3, so the key is blocked.
    ''' </summary>
    Private Function AllowNumOrDecimalPoint(ByVal myChar As Char, ByVal myText As DevExpress.XtraEditors.TextEdit) As Boolean
        AllowNumOrDecimalPoint = False
        If Char.IsNumber(myChar) = False Then
            If Asc(myChar).ToString <> 8 And Asc(myChar).ToString <> 46 And Asc(myChar).ToString <> 45 Then
                AllowNumOrDecimalPoint = True
            ElseIf Asc(myChar).ToString = 46 Then
                Dim iLen As Integer = InStr(1, myText.Text, ".")
                If iLen >= 1 Then AllowNumOrDecimalPoint = True
            ElseIf Asc(myChar).ToString = 45 Then
                Dim iLen As Integer = InStr(1, myText.Text, "-")
                If iLen >= 1 Then AllowNumOrDecimalPoint = True
            End If
        End If
    End Function

    Private Sub txtItemRange_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtItemRange.ButtonPressed

    End Sub

    Private Sub txtItemRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemRange.SelectedIndexChanged

    End Sub

    Private Sub chkOverrideVAT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverrideVAT.CheckedChanged
        ' The override VAT value box shows only while the checkbox is ticked.
        Me.txtOverrideVAT.Visible = Me.chkOverrideVAT.Checked
    End Sub

    Private Sub txtOverrideVAT_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOverrideVAT.EditValueChanged

    End Sub

    Private Sub txtOverrideVAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOverrideVAT.KeyPress
        ' Uses the same numeric filter as the invoice value boxes.
        If AllowNumOrDecimalPoint(e.KeyChar, sender) = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtOrdProgress_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOrdProgress.ButtonClick
        ' CanUserAccess gates the lookup by form name, control name and user ID.
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            Dim iOrdProgress As Long = 0
            ' The old text is kept before the lookup rewrites txtOrdProgress, so the log can show
            ' both the old and new values.
            Dim sOldProg As String = Me.txtOrdProgress.Text
            ' Progress choices are listed in oORDER sequence; a result of 0 means nothing was
            ' chosen and nothing is saved.
            iOrdProgress = s3GBCode.ShowLookupGrid(myDad, "SELECT SYSID AS ID, oDESCRIPTION AS Progress FROM s3ORDERPROGRESS ORDER BY oORDER ASC", Me.txtOrdProgress, "Progress", "ID", True)
            If iOrdProgress <> 0 Then
                Me.iOrderProgressID = iOrdProgress
                UpdateData("s3ORDERS", "ORDPROGRESS", Me.iOrderProgressID.ToString, "SYSID=" & iOrdNo)
                UpdateUserModified()
                GetUserUpdateInfo()
                If bRecChanges = True Then RecChange("Changed the Order Progress from '" & sOldProg & "' to '" & Me.txtOrdProgress.Text & "'.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts a new line at the top of the internal note with the user, a dd/MM/yyyy HH:mm:ss
    ''' timestamp, myStatCode and the change, then saves the whole note to sNOTES2 for the current
    ''' order. The note text goes through CheckString before it is placed in the SQL.
    ''' </summary>
    Private Sub RecChange(ByVal sChange As String)

        Me.txtIntNote.Text = myDad.lbluser.Text & " : " & Format(Now, "dd/MM/yyyy HH:mm:ss") & " '" & myStatCode & "' - " & sChange & vbNewLine & Me.txtIntNote.Text
        UpdateData("s3ORDERINFO", "sNOTES2", "'" & s3GBCode.CheckString(Me.txtIntNote.Text) & "'", "sORDERID=" & iOrdNo)

    End Sub

    Private Sub txtOrdProgress_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrdProgress.EditValueChanged

    End Sub
End Class
