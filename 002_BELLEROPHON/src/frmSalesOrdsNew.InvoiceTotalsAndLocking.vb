' Computes and shows an order's invoice totals, VAT and margin, fills the per-invoice-value boxes
' from the order's price rows, and clears or locks the order form's inputs. Both loaders read
' either the live price table or the revision table for one revision, chosen by bRevVals, and
' write into the matching set of live or "Rev" controls. GetInvoiceTotals takes its margin base
' from the list-total and discount boxes, so those boxes must hold numbers before it runs.
' ClearBoxs blanks editors not tagged "1", using LoopControls for nested panels, and LockOrder
' switches the editing controls as one set, with bCantModify forcing them off.
Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "
#End Region

#Region "Functions"

    ''' <summary>
    ''' Sums the order's price rows into net, VAT and grand totals and derives the margin. Example:
    ''' rows of 100.00 at 20% and 50.00 at 5% with bCalcVAT set give VAT 20.00 + 2.50 = 22.50 and a
    ''' grand total of 172.50. myVer is pasted into the SQL as it stands, so it must hold a revision
    ''' number whenever bRevVals is True.
    ''' </summary>
    Private Sub GetInvoiceTotals(Optional ByVal bRevVals As Boolean = False, Optional ByVal myVer As String = "")
        Dim rs As ADODB.Recordset = Nothing
        Try
            Dim sTable As String = "agORDERPRICE"
            Dim sVerCheck As String = ""
            Dim sPrefix As String = ""

            ' The live controls are the defaults; the revision branch below swaps every reference,
            ' so the rest of the method writes to one set of boxes only.
            Dim chkControl As DevExpress.XtraEditors.CheckEdit = chkOverrideVAT
            Dim txtVATControl As DevExpress.XtraEditors.TextEdit = txtOverrideVAT
            Dim txtNet As DevExpress.XtraEditors.TextEdit = txtInvTot
            Dim txtVAT As DevExpress.XtraEditors.TextEdit = txtInvVAT
            Dim txtTot As DevExpress.XtraEditors.TextEdit = txtInvGTot
            Dim txtMarginBox As DevExpress.XtraEditors.TextEdit = txtMargin
            Dim txtMarginPerBox As DevExpress.XtraEditors.TextEdit = txtMarginPer
            Dim txtGrid As DevExpress.XtraEditors.TextEdit = txtTotList
            Dim txtTotDiscBox As DevExpress.XtraEditors.TextEdit = txtTotDisc

            If bRevVals = True Then
                sTable = "agREVISIONSORDERPRICE"
                sVerCheck = " AND iREVISIONNO=" & myVer
                sPrefix = "Rev"
                chkControl = chkRevOverrideVAT
                txtVATControl = txtRevOverrideVAT
                txtNet = txtRevInvTot
                txtVAT = txtRevInvVAT
                txtTot = txtRevInvGTot
                txtMarginBox = txtRevMargin
                txtMarginPerBox = txtRevMarginPer
                txtGrid = txtRevTotList
                txtTotDiscBox = txtRevTotDisc
            End If

            rs = New ADODB.Recordset
            rs = GetData(sTable, "*", "ORDERNO=" & iOrdNo & sVerCheck)

            Dim dNetTot As Double = 0
            Dim dVATTot As Double = 0
            Dim dVATPer As Double = 0
            Dim dVal As Double = 0
            Dim dGrandTot As Double = 0
            Dim dAllNetTot As Double = 0

            Dim bCustOverride As Boolean = False
            Dim dCustVal As Double = 0

            ' myNetTot sums only rows whose invoice value is flagged bNOVVal and is the margin
            ' base; myStoreNet is the list total less the discount, read from the boxes.
            Dim myNetTot, myStoreNet As Double
            myNetTot = 0 : myStoreNet = 0

            ' With no price rows every total stays zero, and the override check box and value are
            ' left as they were.
            If rs.RecordCount > 0 Then
                rs.MoveFirst()

                Do While Not rs.EOF
                    dNetTot = dNetTot + FixNullDbl(rs.Fields("NetValue").Value)

                    ' A lookup per row into agINVOICEVALUES decides whether this row's net counts
                    ' towards the margin.
                    If GetBool("bNOVVal", "agINVOICEVALUES", "sysInvoiceValues=" & rs.Fields("sysInvoiceValues").Value.ToString, myDad) = True Then
                        myNetTot = myNetTot + FixNullDbl(rs.Fields("NetValue").Value)
                    End If

                    dVATPer = FixNullDbl(rs.Fields("fVATRate").Value)
                    ' VAT is worked per row from that row's own rate; when bCalcVAT is off the
                    ' total is reset to zero on every row, so it ends at zero.
                    If bCalcVAT = True Then
                        dVATTot = dVATTot + (FixNullDbl(rs.Fields("NetValue").Value) / 100 * dVATPer)
                    Else
                        dVATTot = 0
                    End If
                    ' Only the first row with bOverrideVAT set supplies the override value;
                    ' override values on later rows are ignored.
                    If bCustOverride = False Then
                        If FixNullBool(rs.Fields("bOverrideVAT").Value) = True Then
                            bCustOverride = True
                            dCustVal = FixNullDbl(rs.Fields("fOverrideVal").Value)
                        End If
                    End If

                    rs.MoveNext()
                Loop

                ' The override box shows the value found to two places whether or not an override
                ' was set, so it reads 0.00 when none was.
                chkControl.Checked = bCustOverride
                If chkControl.Checked = True Then
                    txtVATControl.Text = Format(dCustVal, "0.00")
                Else
                    txtVATControl.Text = Format(dCustVal, "0.00")
                End If

                ' Whatever bCalcPrices holds, an override replaces the summed VAT with the
                ' override value.
                If bCalcPrices = False Then
                    If bCustOverride = True Then
                        dVATTot = dCustVal
                    End If
                Else
                    If bCustOverride = True Then
                        dVATTot = dCustVal
                    End If
                End If

            End If

            txtNet.Text = Format(dNetTot, "0.00")
            ' With an override the VAT box shows 0.00 while the override value still goes into the
            ' grand total; e.g. net 150.00 with an override of 30.00 shows VAT 0.00 and a total of
            ' 180.00.
            If bCalcPrices = False Then
                If bCustOverride = True Then
                    txtVAT.Text = "0.00"
                Else
                    txtVAT.Text = Format(dVATTot, "0.00")
                End If
            Else
                If bCustOverride = True Then
                    txtVAT.Text = "0.00"
                Else
                    txtVAT.Text = Format(dVATTot, "0.00")
                End If
            End If

            dGrandTot = (dNetTot + dVATTot)
            txtTot.Text = Format(dGrandTot, "0.00")

            'Margins
            myStoreNet = (CDbl(txtGrid.Text) - CDbl(txtTotDiscBox.Text))
            ' Margin is the flagged net less (list total minus discount). Example: flagged net
            ' 200.00, list 250.00 and discount 80.00 give 200 - 170 = 30.00 and 15.00%. CDbl
            ' raises on a blank or non-numeric box, which ends in the Catch with the error
            ' message.
            txtMarginBox.Text = Format((myNetTot - myStoreNet), "0.00")
            ' A zero flagged net avoids dividing by zero and shows 0.00 without the percent sign.
            If myNetTot <> 0 Then
                txtMarginPerBox.Text = Format(((CDbl(txtMarginBox.Text) / myNetTot) * 100), "0.00") & "%"
            Else
                txtMarginPerBox.Text = "0.00"
            End If


            rs.Close()


        Catch ex As Exception

            ' Any failure closes the recordset if it is still open and shows one generic message;
            ' boxes already written keep their new values.
            If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            cMsgBoxOK("Ok", "There was an Error Generating the Invoice Values.", "Error", False, False)

        End Try

    End Sub

    ''' <summary>
    ''' Copies each price row's net value and VAT code into the invoice boxes on the live or
    ''' revision flow panel, pairing a box with a row when the box's Tag equals the row's
    ''' sysInvoiceValues. Boxes with no matching row keep their current text.
    ''' </summary>
    Private Sub GetInvoicePrices(Optional ByVal bRevVals As Boolean = False, Optional ByVal myVer As String = "")
        Dim rs As New ADODB.Recordset
        Try
            Dim sSQL As String = ""
            Dim sTable As String = "agORDERPRICE"
            Dim sVerCheck As String = ""
            Dim myFlowLayoutPanel As FlowLayoutPanel = flpInvBoxs
            If bRevVals = True Then
                sTable = "agREVISIONSORDERPRICE"
                sVerCheck = " AND iREVISIONNO=" & myVer
                myFlowLayoutPanel = flpRevInvBoxs
            End If

            sSQL = "SELECT * FROM " & sTable & " WHERE ORDERNO=" & iOrdNo & sVerCheck

            ' A keyset cursor is opened so that RecordCount gives the real row count for the check
            ' below.
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If rs.RecordCount > 0 Then
                rs.MoveFirst()

                Do While Not rs.EOF

                    ' Only editors placed directly inside a PanelControl on the flow panel are
                    ' visited; controls nested deeper are not searched.
                    For Each tp As Control In myFlowLayoutPanel.Controls
                        If TypeOf tp Is PanelControl Then
                            For Each inP As Control In tp.Controls
                                'Here at last.... the controls..!!

                                If Mid(inP.Name, 1, 7) = "txtInv|" Then
                                    ' Net-value boxes are picked out by the "txtInv|" name prefix;
                                    ' with Option Strict Off the Tag and the field value are
                                    ' compared late-bound.
                                    If inP.Tag = rs.Fields("sysInvoiceValues").Value Then
                                        inP.Text = Format(FixNullDbl(rs.Fields("NetValue").Value), "0.00")
                                    End If
                                End If

                                ' VAT combos take the eCODE of the row's VAT id from s3EXTERNAL; a
                                ' zero or null id falls back to the default-rate code when
                                ' bCalcVAT is set, otherwise to the code 'EXE'.
                                If Mid(inP.Name, 1, 8) = "cboxInv|" Then
                                    If inP.Tag = rs.Fields("sysInvoiceValues").Value Then
                                        If FixNullInt(rs.Fields("VAT").Value) <> 0 Then
                                            inP.Text = GetText("s3EXTERNAL", "eCODE", "SYSID=" & FixNullInt(rs.Fields("VAT").Value).ToString)
                                        Else
                                            If bCalcVAT = True Then
                                                inP.Text = GetText("s3EXTERNAL", "eCODE", "eDEFRATE='True'")
                                            Else
                                                inP.Text = GetText("s3EXTERNAL", "eCODE", "eCODE='EXE'")
                                            End If
                                        End If
                                    End If
                                End If

                            Next
                        End If
                    Next

                    rs.MoveNext()
                Loop

            Else
                '' Do nothing...
            End If

            rs.Close()


        Catch ex As Exception

            ' On failure the recordset is closed if it is open and one message is shown; boxes
            ' already filled keep their values.
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            cMsgBoxOK("Ok", "There was an Error retrieving the Order Pricing.", "Error", False, False)

        End Try

    End Sub

    ''' <summary>
    ''' Makes sure a live price record exists for the order, calling SaveNewOrderPrice only when
    ''' agORDERPRICE has no row for iOrdNo, so repeated calls do not add a second record.
    ''' </summary>
    Private Sub CheckPricingRec()
        If CheckRecordExists("agORDERPRICE", "ORDERNO=" & iOrdNo) = False Then

            SaveNewOrderPrice(iOrdNo.ToString, "")

        End If
    End Sub

    ''' <summary>
    ''' Recursively blanks combo, button, text and memo editors under myControl, descending only
    ''' into PanelControl children. A control whose Tag is "1" keeps its text, which is how a field
    ''' is marked to survive a clear.
    ''' </summary>
    Private Sub LoopControls(ByVal myControl As Control)
        For Each child As Control In myControl.Controls
            If TypeOf child Is DevExpress.XtraEditors.ComboBoxEdit Then
                If child.Tag <> "1" Then child.Text = ""
            End If
            If TypeOf child Is DevExpress.XtraEditors.ButtonEdit Then
                If child.Tag <> "1" Then child.Text = ""
            End If

            If TypeOf child Is DevExpress.XtraEditors.TextEdit Then
                If child.Tag <> "1" Then child.Text = ""
            End If
            If TypeOf child Is DevExpress.XtraEditors.MemoEdit Then
                If child.Tag <> "1" Then child.Text = ""
            End If
            If TypeOf child Is DevExpress.XtraEditors.PanelControl Then
                LoopControls(child)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets the order form for a new entry: editors in panels on every tab page except tpOrders,
    ''' and in panels on xscDetails and xtpOrderInfoMain, are blanked unless tagged "1". Nested
    ''' panels are followed only on the tab pages, through LoopControls; the other two areas are
    ''' cleared just one panel level deep.
    ''' </summary>
    Private Sub ClearBoxs()
        Dim CurrentCTL As Control = Nothing
        Dim EnumCtl As Control = Nothing
        For Each tp As DevExpress.XtraTab.XtraTabPage In tcNewOrder.TabPages
            If tp IsNot tpOrders Then
                For Each CurrentCTL In CType(tp, System.Windows.Forms.Control).Controls
                    If TypeOf CurrentCTL Is DevExpress.XtraEditors.PanelControl Then
                        For Each EnumCtl In CType(CurrentCTL, System.Windows.Forms.Control).Controls
                            If TypeOf EnumCtl Is DevExpress.XtraEditors.ComboBoxEdit Then
                                If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                            End If
                            If TypeOf EnumCtl Is DevExpress.XtraEditors.ButtonEdit Then
                                If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                            End If
                            If TypeOf EnumCtl Is DevExpress.XtraEditors.TextEdit Then
                                If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                            End If
                            If TypeOf EnumCtl Is DevExpress.XtraEditors.MemoEdit Then
                                If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                            End If
                            If TypeOf EnumCtl Is DevExpress.XtraEditors.PanelControl Then
                                LoopControls(EnumCtl)
                            End If
                        Next
                    End If
                Next
            End If
        Next

        For Each CurrentCTL In xscDetails.Controls
            If TypeOf CurrentCTL Is DevExpress.XtraEditors.PanelControl Then
                For Each EnumCtl In CType(CurrentCTL, System.Windows.Forms.Control).Controls
                    If TypeOf EnumCtl Is DevExpress.XtraEditors.ComboBoxEdit Then
                        If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                    End If
                    If TypeOf EnumCtl Is DevExpress.XtraEditors.ButtonEdit Then
                        If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                    End If
                    If TypeOf EnumCtl Is DevExpress.XtraEditors.TextEdit Then
                        If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                    End If
                    If TypeOf EnumCtl Is DevExpress.XtraEditors.MemoEdit Then
                        If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                    End If
                Next
            End If
        Next

        For Each CurrentCTL In xtpOrderInfoMain.Controls
            If TypeOf CurrentCTL Is DevExpress.XtraEditors.PanelControl Then
                For Each EnumCtl In CType(CurrentCTL, System.Windows.Forms.Control).Controls
                    If TypeOf EnumCtl Is DevExpress.XtraEditors.ComboBoxEdit Then
                        If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                    End If
                    If TypeOf EnumCtl Is DevExpress.XtraEditors.ButtonEdit Then
                        If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                    End If
                    If TypeOf EnumCtl Is DevExpress.XtraEditors.TextEdit Then
                        If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                    End If
                    If TypeOf EnumCtl Is DevExpress.XtraEditors.MemoEdit Then
                        If EnumCtl.Tag <> "1" Then EnumCtl.Text = ""
                    End If
                Next
            End If
        Next

        PopInvBoxs(True, False)

        ' One empty DataTable is bound to all six grids to empty them.
        Dim tabl As New DataTable("Clear")

        GridCusts.DataSource = tabl
        GridCustOrders.DataSource = tabl
        GridDels.DataSource = tabl
        GridFindCodes.DataSource = tabl
        GridOrdItems.DataSource = tabl
        GridOrdItemsP.DataSource = tabl

        txtActDelDate.Text = ""
        txtCollectDate.Text = ""

        ' The VAT override is reset to off with a zero value, so a new order does not inherit the
        ' previous order's override.
        chkOverrideVAT.Checked = False
        txtOverrideVAT.Text = "0.00"

        txtInvTot.Text = ""
        txtInvVAT.Text = ""
        txtInvGTot.Text = ""

        txtMargin.Text = ""
        txtMarginPer.Text = ""

        ' The length and depth entry stays hidden until CheckCodeExists finds an item that is sold
        ' by length or by area.
        lblWtopLen.Visible = False
        txtWtopLen.Visible = False
        lblWtopDepth.Visible = False
        txtWtopDepth.Visible = False

        lblCustOrders.Text = ""

    End Sub

    ''' <summary>
    ''' Enables or disables the order's editing controls as one set; bCantModify forces a lock
    ''' whatever is passed. Both branches list the same controls, so a control added to one must
    ''' also be added to the other.
    ''' </summary>
    Private Sub LockOrder(ByVal myLock As Boolean)

        If bCantModify = True Then
            myLock = True
        End If

        If myLock = True Then
            btnUpdateCust.Enabled = False
            btnUpdateDel.Enabled = False
            btnUpdateInfo.Enabled = False
            btnRemoveAll.Enabled = False
            btnRemoveItem.Enabled = False
            pImport.Enabled = False
            btnRefreshPrices.Enabled = False
            txtOrdStatus.Enabled = False
            txtOrdProgress.Enabled = False
            btnCopyFromCust.Enabled = False
            chkboxIStore.Enabled = False
            pItemBtns.Enabled = False
        Else
            btnUpdateCust.Enabled = True
            btnUpdateDel.Enabled = True
            btnUpdateInfo.Enabled = True
            btnRemoveAll.Enabled = True
            btnRemoveItem.Enabled = True
            pImport.Enabled = True
            btnRefreshPrices.Enabled = True
            txtOrdStatus.Enabled = True
            txtOrdProgress.Enabled = True
            btnCopyFromCust.Enabled = True
            chkboxIStore.Enabled = True
            pItemBtns.Enabled = True
        End If

    End Sub


#End Region

#Region "Events"

    Private Sub tpOrderInfo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tpOrderInfo.Paint

    End Sub

    Private Sub GridCusts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCusts.Click

    End Sub

    Private Sub GridCusts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCusts.DoubleClick

    End Sub

    Private Sub GridDels_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDels.Click

    End Sub

    Private Sub GridDels_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDels.DoubleClick

    End Sub

    ''' <summary>
    ''' Moves the splitter up by the find-codes panel's height on the first resize only; bDrawOnce
    ''' stops later resizes from moving it again.
    ''' </summary>
    Private Sub frmSalesOrdsNew_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If bDrawOnce = False Then
            sccDetails.SplitterPosition -= pFindCodes.Height
            bDrawOnce = True
        End If
    End Sub

    ''' <summary>
    ''' Looks up the typed code when the edit's button is pressed and does nothing if the order is
    ''' locked or the box is empty. Of the answers CheckCodeExistsNew can give, only "NO RANGES
    ''' FOUND" raises a message here.
    ''' </summary>
    Private Sub txtItem_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtItem.ButtonClick
        If bOrderLocked = False Then

            If txtItem.Text <> "" Then

                Dim sMes As String = CheckCodeExistsNew(txtItem.Text, "", "", True, False)

                If sMes = "NO RANGES FOUND" Then

                    cMsgBoxOK("OK", "The item you have searched for is not available in any ranges for this customer.", "No Ranges Found", True, True)

                End If

            End If

        End If
    End Sub

    Private Sub txtItem_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.EditValueChanged

    End Sub


#End Region


End Class
