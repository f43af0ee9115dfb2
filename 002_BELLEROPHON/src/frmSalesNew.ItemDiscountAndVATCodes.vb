' Works out an item's discounted unit price and lets the sales order's VAT codes be chosen and
' saved for the current order. GetItemDiscount starts from the list price and takes off the
' signed-in user's customer-type percentage. It then compounds every matching customer discount
' row, with each row checked against range, date, order type, product type and exclusions. The VAT
' combo boxes refill from s3EXTERNAL each time they drop down and ignore typed keys, so their list
' position is what gets saved. The pricing and VAT writers put amounts and those positions into
' the s3ORDERPRICE row for iOrdNo, which GetInvoiceTotals reads back. GetVATChoice later reads
' each saved position as STD, RED, ZER or EXE.
Imports ADODB
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.VisualBasic.DateAndTime

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region "Class Declarations"
#Region "procedures"
#Region "Utilities"
    ''' <summary>
    ''' Returns the discounted unit price, not an amount off, or 0 when no customer discount row
    ''' matches. For example, list 200, a user discount of 10 and one matching 5% row give 200 - 20
    ''' = 180, then 180 - 9 = 171. Further matching rows compound on the running price. The list of
    ''' order type, range and product type comes from the form's text boxes and the ProdType
    ''' argument. Errors are not caught here; the Finally only closes the recordsets.
    ''' </summary>
    Private Function GetItemDiscount(ByVal CustID As String, ByVal ProdType As String, ByVal myList As Double) As Double
        ' GETS THE DISCOUNT FOR THE RANGE / TILE SELECTION.

        Dim myDisc As Double = 0
        Dim myRecSet As Recordset
        Dim thisDisc As Double

        ' Held as a Short, so a fractional user discount is rounded to a whole percent when
        ' assigned; 12.5 becomes 12 under VB's round-half-to-even.
        Dim hasDisc As Short = 0
        Dim bFoundDisc As Boolean = False
        Dim newPrice As Double = 0
        ' FIRST GO FIND IF THERE IS A MASTER DISCOUNT
        Dim startCheck As Double = 0
        Dim myRecSet2 As Recordset
        myRecSet2 = New Recordset
        myRecSet = New Recordset

        Dim lOrdType2 As Long

        ' Order type, range and range category are looked up from the form's current text, with
        ' single quotes doubled, so they follow whatever is showing when the price is asked for.
        lOrdType2 = GetID("SYSID", "s3ORDERTYPELEVEL2", "lDESC='" & Replace(txtLevel2.Text, "'", "''") & "'")

        Dim cSQL As String = ""
        Dim cPType As String = ""
        Dim myBasePrice As Double = 0
        Dim lProdType As Long
        Dim lItemRange As Long
        Dim myBasePrice2 As Double
        Dim cOrigItemDesc As String = ""
        Dim dPackFactor As Double = 0
        Dim dDividend As Double
        Dim upLimit As Double
        Dim lowLimit As Double
        Dim myItemID As Long
        Dim lRangeCatType As Long
        ' ProdType is placed in the SQL unquoted, so it must be numeric text such as "14".
        lProdType = GetID("SYSID", "s3STOCKTYPES", "sTYPECODE=" & ProdType)
        lItemRange = GetID("SYSID", "s3RANGES", "rRANGENAME='" & Replace(txtItemRange.Text, "'", "''") & "'")
        ' The range's category type lets a discount tied to a whole category match any range in
        ' it.
        lRangeCatType = GetID("RCATTYPE", "s3RANGES", "SYSID=" & lItemRange)
        ' ------------------------------------------------------------------
        ' GIVES USER HIS/HER DISCOUNT % ------------------------------------
        ' ------------------------------------------------------------------
        cSQL = "SELECT s3CUSTOMERTYPES.DISCOUNT FROM s3USER LEFT OUTER JOIN s3CUSTOMERTYPES ON s3USER.CUSTTYPE = s3CUSTOMERTYPES.SYSID WHERE s3USER.SYSID = " & Str(myDad.UserId)
        ' myRecSet2 is opened here and closed again before the loop reuses it for exclusions; it
        ' must be closed before each reopen.
        myRecSet2.Open(cSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        ' With no matching user row, the base percentage stays 0 and the list price passes through
        ' unchanged.
        If myRecSet2.RecordCount > 0 Then
            hasDisc = FixNullDbl(myRecSet2.Fields("DISCOUNT").Value)
        End If
        myRecSet2.Close()
        ' ------------------------------------------------------------------
        ' CHECK FOR CUSTOMER BAND DISCOUNTS --------------------------------
        ' ------------------------------------------------------------------
        If bUseOutletDisc = False Then
            cSQL = "SELECT * FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID=" & CustID
        Else
            cSQL = "SELECT * FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID=" & iOutletID.ToString
        End If
        myRecSet.Open(cSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        Try
        ' SET DISCOUNT PRICE AS CUSTOMER'S BASE DISCOUNT %
        newPrice = myList / 100 * hasDisc
        newPrice = myList - newPrice

        If myRecSet.RecordCount > 0 Then
            Do While myRecSet.EOF = False
                Dim canDisc As Boolean = False
                Dim startPeriod As Boolean = False
                Dim ordType As Boolean = False
                Dim ProType As Boolean = False
                Dim ItemRanOk As Boolean = False
                cSQL = "SELECT     COUNT(SYSCUSTOMERDISCOUNTS) "
                cSQL &= " FROM         agCUSTOMERRANGEDISCOUNTS "
                ' A discount row with no range rows at all applies to every range. Once it has
                ' any, the item's range or category must be among them.
                cSQL &= " WHERE SYSCUSTOMERDISCOUNTS = " & myRecSet.Fields("SYSID").Value
                Using nRangeCom As New OleDbCommand(cSQL, myDad.myOleConnection)
                If FixNullInt(nRangeCom.ExecuteScalar) > 0 Then
                    cSQL = "SELECT     COUNT(SYSCUSTOMERDISCOUNTS) "
                    cSQL &= " FROM         agCUSTOMERRANGEDISCOUNTS "
                    ' The same command object is reused for the narrower count, so only one
                    ' OleDbCommand is created per discount row.
                    cSQL &= " WHERE SYSCUSTOMERDISCOUNTS = " & myRecSet.Fields("SYSID").Value & " AND (IRANGEID = " & lItemRange & " OR ICATID = " & lRangeCatType & ")"

                    nRangeCom.CommandText = cSQL
                    If FixNullInt(nRangeCom.ExecuteScalar) > 0 Then
                        ItemRanOk = True
                    Else
                        ItemRanOk = False
                    End If
                Else
                    ItemRanOk = True
                End If
                End Using
                ' CHECK START DATE =========================================
                If myRecSet.Fields("cDISCOUNTSTARTDATE").Value Is System.DBNull.Value = True Then
                    startPeriod = True
                Else
                    ' The start is compared with Now and the end with Today at midnight. An end
                    ' date of today therefore still counts, while a start later today waits until
                    ' its time.
                    If myRecSet.Fields("cDISCOUNTSTARTDATE").Value <= Now And (myRecSet.Fields("cDISCOUNTENDDATE").Value Is System.DBNull.Value OrElse myRecSet.Fields("cDISCOUNTENDDATE").Value >= Today) Then
                        startPeriod = True
                    End If
                End If
                ' =========================================================
                ' CHECK ORDER TYPE =========================================
                If myRecSet.Fields("cORDTYPE").Value Is System.DBNull.Value = True Or FixNullInt(myRecSet.Fields("cORDTYPE").Value) = 0 Then
                    ordType = True
                Else
                    ' The field text is compared with the numeric ID, so a stored 3 matches an
                    ' lOrdType2 of 3.
                    If myRecSet.Fields("cORDTYPE").Value.ToString = lOrdType2 Then
                        ordType = True
                    End If
                End If
                ' =========================================================
                ' CHECK PRODUCT TYPE =======================================
                If myRecSet.Fields("cPRODTYPE").Value Is System.DBNull.Value = True Or FixNullInt(myRecSet.Fields("cPRODTYPE").Value) = 0 Then
                    ProType = True
                Else
                    If myRecSet.Fields("cPRODTYPE").Value.ToString = lProdType Then
                        ProType = True
                    End If
                End If
                ' =========================================================
                If startPeriod = True And ordType = True And ProType = True And ItemRanOk = True Then
                    ' Set before the exclusion check, so a matching but excluded row still stops
                    ' the final zeroing. The user's base discount then stands alone.
                    bFoundDisc = True
                    Dim FoundExclusion As Boolean = False
                    cSQL = "SELECT * FROM s3CUSTOMERDISCOUNTSEXCLUSIONS WHERE cDISCSYSID=" & myRecSet.Fields("SYSID").Value.ToString
                    myRecSet2.Open(cSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    If myRecSet2.RecordCount > 0 Then
                        myRecSet2.MoveFirst()
                        Do While myRecSet2.EOF = False
                            ' Any exclusion row for this product type blocks this discount row;
                            ' other discount rows can still apply.
                            If myRecSet2.Fields("cPRODTYPE").Value = lProdType Then
                                FoundExclusion = True
                            End If
                            myRecSet2.MoveNext()
                        Loop
                    End If
                    myRecSet2.Close()
                    If FoundExclusion = False Then
                        ' Compounds on the running price, for example 180 at 5% becomes 171, then
                        ' 171 at 10% becomes 153.9.
                        newPrice = newPrice - (newPrice / 100 * myRecSet.Fields("cDISCOUNT").Value)
                    End If
                End If
                myRecSet.MoveNext()
            Loop
        Else
            ' No customer discount rows at all gives 0, so the user's base discount is never
            ' returned by itself.
            newPrice = 0
        End If
        Finally
            ' Runs even when a query throws, so neither recordset is left open on the shared
            ' connection.
            If myRecSet2.State = ObjectStateEnum.adStateOpen Then myRecSet2.Close()
            If myRecSet.State = ObjectStateEnum.adStateOpen Then myRecSet.Close()
        End Try
        ' 0 tells the caller that no discount applies and the list price should be used.
        If bFoundDisc = False Then newPrice = 0
        GetItemDiscount = newPrice
    End Function
#End Region

#Region "VAT"
#Region "NEW VAT"
    ''' <summary>
    ''' Clears the notes text as well as hiding the panel, so stale notes never show on the next
    ''' open.
    ''' </summary>
    Private Sub btnCloseItemNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseItemNotes.Click
        txtViewItemNotes.Text = ""
        pItemNotes.Visible = False
    End Sub

    ''' <summary>
    ''' The returned and not-returned entries and their separator show only on a returns order.
    ''' </summary>
    Private Sub cmsItems_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsItems.Opening
        If bReturnsOrder = True Then
            tsSep1.Visible = True
            tsReturned.Visible = True
            tsNotReturned.Visible = True
        Else
            tsSep1.Visible = False
            tsReturned.Visible = False
            tsNotReturned.Visible = False
        End If
        ' With nothing selected the menu still opens but every entry is disabled.
        If lviewItems.SelectedItems.Count < 1 Then
            cmsItems.Enabled = False
        Else
            cmsItems.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Leaving the order details tab hides the item notes panel so it does not stay over other
    ''' tabs.
    ''' </summary>
    Private Sub tpOrderDetails_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpOrderDetails.Leave
        pItemNotes.Visible = False
    End Sub
#End Region
#Region "VAT CODES"
    ''' <summary>
    ''' Fills a combo with every eCODE in s3EXTERNAL, in the order the query returns them. The saved
    ''' VAT value is the combo's position in this list, which GetVATChoice reads as 0 = STD, 1 =
    ''' RED, 2 = ZER and 3 = EXE. bShowNonStanVAT keeps only codes whose eVALUE is below
    ''' cnstVATVALUE.
    ''' </summary>
    Private Sub PopVATOpts(ByVal myComboBox As ComboBox, Optional ByVal bPopFirst As Boolean = False, Optional ByVal bShowNonStanVAT As Boolean = False)
        Dim cSQL As String = ""
        Dim myRecSet As Recordset
        myRecSet = New Recordset
        If bShowNonStanVAT = True Then
            cSQL = "SELECT * FROM s3EXTERNAL WHERE eVALUE <" & cnstVATVALUE.ToString
        Else
            cSQL = "SELECT * FROM s3EXTERNAL"
        End If
        myRecSet.Open(cSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        ' Items are cleared before refilling, so each drop-down shows the current table contents
        ' rather than duplicates.
        myComboBox.Items.Clear()
        If myRecSet.RecordCount > 0 Then
            myRecSet.MoveFirst()
            ' With bPopFirst, the first code also becomes the box text, giving the box a default.
            If bPopFirst = True Then myComboBox.Text = CStr(myRecSet.Fields("eCODE").Value)
            Do While myRecSet.EOF = False
                myComboBox.Items.Add(myRecSet.Fields("eCODE").Value)
                myRecSet.MoveNext()
            Loop
        End If
        myRecSet.Close()
    End Sub
    ''' <summary>
    ''' The list is reloaded every time the box drops down, so codes added to s3EXTERNAL show
    ''' without reopening the form.
    ''' </summary>
    Private Sub cboxVATFurn_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATFurn.DropDown
        PopVATOpts(cboxVATFurn)
    End Sub
    ''' <summary>
    ''' Marking KeyDown and KeyPress handled keeps typed keys from being taken as input, so the
    ''' value comes from the list.
    ''' </summary>
    Private Sub cboxVATFurn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxVATFurn.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxVATFurn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxVATFurn.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxVATFurn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATFurn.SelectedIndexChanged

    End Sub

    Private Sub cboxVATAppl_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATAppl.DropDown
        PopVATOpts(cboxVATAppl)
    End Sub
    Private Sub cboxVATAppl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxVATAppl.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxVATAppl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxVATAppl.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxVATAppl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATAppl.SelectedIndexChanged

    End Sub

    Private Sub cboxVATTile_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATTile.DropDown
        PopVATOpts(cboxVATTile)
    End Sub
    Private Sub cboxVATTile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxVATTile.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxVATTile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxVATTile.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxVATTile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATTile.SelectedIndexChanged

    End Sub

    Private Sub cboxVATFit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATFit.DropDown
        PopVATOpts(cboxVATFit)
    End Sub
    Private Sub cboxVATFit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxVATFit.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxVATFit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxVATFit.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxVATFit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATFit.SelectedIndexChanged

    End Sub

    Private Sub cboxVATFloor_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATFloor.DropDown
        PopVATOpts(cboxVATFloor)
    End Sub
    Private Sub cboxVATFloor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxVATFloor.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxVATFloor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxVATFloor.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxVATFloor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATFloor.SelectedIndexChanged

    End Sub

    Private Sub cboxVATEnv_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        PopVATOpts(cboxVATEnv)
    End Sub
    Private Sub cboxVATEnv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        e.Handled = True
    End Sub
    Private Sub cboxVATEnv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub
    Private Sub cboxVATEnv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
#End Region
#Region "EXTERNAL CODES"
    Private Sub cboxVATTileFit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        PopVATOpts(cboxVATTileFit)
    End Sub
    Private Sub cboxVATTileFit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        e.Handled = True
    End Sub
    Private Sub cboxVATTileFit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub
    Private Sub cboxVATTileFit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cboxVATFloorFit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        PopVATOpts(cboxVATFloorFit)
    End Sub
    Private Sub cboxVATFloorFit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        e.Handled = True
    End Sub
    Private Sub cboxVATFloorFit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub
    Private Sub cboxVATFloorFit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cboxVATPartP_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATPartP.DropDown
        PopVATOpts(cboxVATPartP)
    End Sub
    Private Sub cboxVATPartP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxVATPartP.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxVATPartP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxVATPartP.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxVATPartP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATPartP.SelectedIndexChanged

    End Sub

    Private Sub cboxVATCarri_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATCarri.DropDown
        PopVATOpts(cboxVATCarri)
    End Sub
    Private Sub cboxVATCarri_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxVATCarri.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxVATCarri_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxVATCarri.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxVATCarri_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATCarri.SelectedIndexChanged

    End Sub

    Private Sub cboxVATLoad_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATLoad.DropDown
        PopVATOpts(cboxVATLoad)
    End Sub
    Private Sub cboxVATLoad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxVATLoad.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxVATLoad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxVATLoad.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxVATLoad_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATLoad.SelectedIndexChanged

    End Sub

    Private Sub cboxVATCover_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATCover.DropDown
        PopVATOpts(cboxVATCover)
    End Sub
    Private Sub cboxVATCover_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxVATCover.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxVATCover_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxVATCover.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxVATCover_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVATCover.SelectedIndexChanged

    End Sub
#End Region
    ''' <summary>
    ''' Saves every pricing amount and VAT position on screen to the order's s3ORDERPRICE row, then
    ''' refreshes the totals. It stops early if the user lacks access or does not confirm.
    ''' </summary>
    Private Sub btnUpdatePricing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' PERMISSION CHECK
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub

        ' cMsgBox returns 1 for its first button, here "Yes"; any other answer leaves the data
        ' untouched.
        If cMsgBox("Yes", "No", "Are you Sure you want to Update the Invoice Details?", "Please Confirm", False, False) <> 1 Then Exit Sub
        ' CHECK RECORD
        Try
            ' Each update below is keyed by sORDERNO, so the row must exist first. A new one gets
            ' a fresh seed as SYSID and is then tagged with the order number.
            If CheckRecordExists("s3ORDERPRICE", "sORDERNO=" & iOrdNo) = False Then
                Dim sSYSID As Long
                sSYSID = GetNewSeed(myDad)
                Call SaveData("s3ORDERPRICE", "SYSID", sSYSID.ToString)
                Call UpdateData("s3ORDERPRICE", "sORDERNO", iOrdNo, "SYSID=" & sSYSID.ToString)
            End If
            ' Amounts go through NumericValue so the SQL gets invariant-culture numbers, and an
            ' empty box stores 0.
            Call UpdateData("s3ORDERPRICE", "sFURN", NumericValue(txtFurn.Text), "sORDERNO=" & iOrdNo)
            ' ConvMinusIndex turns an unselected box (-1) into 0, which GetVATChoice reads as STD.
            Call UpdateData("s3ORDERPRICE", "sFURNv", ConvMinusIndex(CShort(cboxVATFurn.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sAPPL", NumericValue(txtVATAppl.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sAPPLv", ConvMinusIndex(CShort(cboxVATAppl.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sTILE", NumericValue(txtTile.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sTILEv", ConvMinusIndex(CShort(cboxVATTile.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sFITT", NumericValue(txtFit.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sFITTv", ConvMinusIndex(CShort(cboxVATFit.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sFLOOR", NumericValue(txtFloor.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sFLOORv", ConvMinusIndex(CShort(cboxVATFloor.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sENV", NumericValue(txtEnv.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sENVv", ConvMinusIndex(CShort(cboxVATEnv.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sTILEFIT", NumericValue(txtTileFit.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sTILEFITv", ConvMinusIndex(CShort(cboxVATTileFit.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sFLOORFIT", NumericValue(txtFloorFit.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sFLOORFITv", ConvMinusIndex(CShort(cboxVATFloorFit.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sPARTP", NumericValue(txtPartP.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sPARTPv", ConvMinusIndex(CShort(cboxVATPartP.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sCARR", NumericValue(txtCarri.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sCARRv", ConvMinusIndex(CShort(cboxVATCarri.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sLOAD", NumericValue(txtLoad.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sLOADv", ConvMinusIndex(CShort(cboxVATLoad.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sCOVER", NumericValue(txtCover.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sCOVERv", ConvMinusIndex(CShort(cboxVATCover.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sSOLIDSURF", NumericValue(txtSolidSurf.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sSOLIDSURFv", ConvMinusIndex(CShort(cboxVATSolidSurf.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sAPPLEXVAT", NumericValue(txtNonVATAppl.Text), "sORDERNO=" & iOrdNo)
            Call UpdateData("s3ORDERPRICE", "sAPPLEXVATv", ConvMinusIndex(CShort(cboxNonVATAppl.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
            ' The flag is stored as quoted 'True' or 'False' text, which GetInvoiceTotals reads
            ' back as a Boolean.
            Call UpdateData("s3ORDERPRICE", "sOVERIDE", "'" & chkOverrideVAT.Checked.ToString & "'", "sORDERNO=" & iOrdNo)
            ' Unchecking the override also zeroes the stored override amount, so a later re-check
            ' does not bring back an old figure.
            If chkOverrideVAT.Checked = True Then
                Call UpdateData("s3ORDERPRICE", "sOVERIDEVAT", NumericValue(txtOverrideVAT.Text), "sORDERNO=" & iOrdNo)
            Else
                Call UpdateData("s3ORDERPRICE", "sOVERIDEVAT", "0.00", "sORDERNO=" & iOrdNo)
            End If
            Call UpdateData("s3ORDERPRICE", "sUSERMOD", Str(myDad.UserId), "sORDERNO=" & iOrdNo)
            ' The date is written as month/day/year text whatever the machine's locale is.
            Call UpdateData("s3ORDERPRICE", "sUSERDATE", "'" & Format(Now, "MM/dd/yyyy") & "'", "sORDERNO=" & iOrdNo)
            Call UpdateUserModified()
            Call GetUserUpdateInfo()
            If bRecChanges = True Then Call RecChange("Updated the Invoice Details.")
            ' Totals are recalculated from the row just written, so the screen matches what was
            ' saved.
            Call GetInvoiceTotals()
            cMsgBoxOK("Ok", "The Pricing Information has been Updated.", "Success", False, False)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Updating the Pricing Information.", "Error", False, False)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Refills the VAT combos, then saves only their positions; the amount columns are left as they
    ''' are.
    ''' </summary>
    Private Sub SetInvoiceValuesToNormal()
        PopVATCombos(True)
        Call UpdateData("s3ORDERPRICE", "sFURNv", ConvMinusIndex(CShort(cboxVATFurn.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sAPPLv", ConvMinusIndex(CShort(cboxVATAppl.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sTILEv", ConvMinusIndex(CShort(cboxVATTile.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sFITTv", ConvMinusIndex(CShort(cboxVATFit.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sFLOORv", ConvMinusIndex(CShort(cboxVATFloor.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sENVv", ConvMinusIndex(CShort(cboxVATEnv.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sTILEFITv", ConvMinusIndex(CShort(cboxVATTileFit.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sFLOORFITv", ConvMinusIndex(CShort(cboxVATFloorFit.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sPARTPv", ConvMinusIndex(CShort(cboxVATPartP.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sCARRv", ConvMinusIndex(CShort(cboxVATCarri.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sLOADv", ConvMinusIndex(CShort(cboxVATLoad.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sCOVERv", ConvMinusIndex(CShort(cboxVATCover.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sSOLIDSURFv", ConvMinusIndex(CShort(cboxVATSolidSurf.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sAPPLEXVATv", ConvMinusIndex(CShort(cboxNonVATAppl.SelectedIndex)).ToString, "sORDERNO=" & iOrdNo)
    End Sub

    ''' <summary>
    ''' Writes the same VAT position to all fourteen VAT columns of the order. For example, 3 makes
    ''' every bucket read as EXE through GetVATChoice. Amounts are not touched.
    ''' </summary>
    Private Sub SetInvoiceValuesToExempt(ByVal iVal As Short)
        Call UpdateData("s3ORDERPRICE", "sFURNv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sAPPLv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sTILEv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sFITTv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sFLOORv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sENVv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sTILEFITv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sFLOORFITv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sPARTPv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sCARRv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sLOADv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sCOVERv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sSOLIDSURFv", iVal.ToString, "sORDERNO=" & iOrdNo)
        Call UpdateData("s3ORDERPRICE", "sAPPLEXVATv", iVal.ToString, "sORDERNO=" & iOrdNo)
    End Sub
    ''' <summary>
    ''' -1 from an unselected combo becomes 0. Other values pass through, so a position above 3
    ''' still reaches the table.
    ''' </summary>
    Private Function ConvMinusIndex(ByVal myIndex As Short) As Short
        If myIndex < 0 Then myIndex = 0
        Return myIndex
    End Function
    ''' <summary>
    ''' Returns text for direct use in SQL, always using "." as the decimal point. For example,
    ''' "1,234.50" on an en-GB machine gives "1234.5", and "12abc" goes through Val and gives "12".
    ''' </summary>
    Private Function NumericValue(ByVal cValue As String) As String
        ' An empty or non-numeric box counts by Val (0 when empty), so no update stops part-way.
        If Not IsNumeric(cValue) Then Return Val(cValue).ToString(System.Globalization.CultureInfo.InvariantCulture)
        ' IsNumeric and CDbl read the text in the current culture; only the output is made
        ' invariant.
        Return CDbl(cValue).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region
#End Region
#End Region
End Class
