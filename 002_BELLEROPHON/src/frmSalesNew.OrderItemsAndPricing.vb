' Loads an existing order's lines and price breakdown from the database into the sales form, and
' resets the form's inputs. GetOrderItems queries the order's detail lines by iOrdNo and builds
' two rows per line, one for lviewItems and one for lvItemsPrice. When a line has no stored PO
' number, it calls GetPONums to gather the collated purchase order IDs. GetOrderPricing fills the
' pricing text boxes and VAT combo boxes from the order's price record, or zeroes them when no
' record exists. ClearBoxs blanks the inputs and both lists, and the two loaders show a message
' box instead of letting an exception escape.
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills both item lists from the order's detail lines. The two lists get the same rows in the
    ''' same order, so row N in one matches row N in the other.
    ''' </summary>
    Private Sub GetOrderItems()
        Dim myRS As New ADODB.Recordset
        Try
            Dim strSQL As String = ""
            Dim myPrice As Double, myPO As String
            ' Outer joins keep every detail line even when its handing, decor, drawer, handle,
            ' colour, range, structure or stock type lookup has no match; those columns then come
            ' back null. Lines whose sEXPLODED is true are left out, and a null sEXPLODED counts
            ' as false. Rows are ordered by the detail SYSID.
            strSQL = "SELECT s3ORDERDETAIL.sPONO, s3ORDERDETAIL.SYSID, s3ORDERDETAIL.sITEM AS STOCKID, ISNULL(s3ORDERDETAIL.sQTY,0) AS QTY, " & _
                            "s3STOCKDESCRIPTION_1.sOURCODE AS CODE, s3ORDERHANDING.hCODE AS HANDING, s3ORDERDECOREND.dCODE AS DECCODE, " & _
                            "s3ORDERDECORENDHAND.dCODE AS DECHAND, s3STOCKDESCRIPTION_2.sOURCODE AS HANDLE, " & _
                            "s3STOCKDESCRIPTION_1.sSHORTDESC AS ITEMDESC, s3RANGES.rRANGENAME AS RANGE, s3COLOURS.cNAME AS CARCASS, " & _
                            "s3STOCKSTRUCTURE.sX AS WIDTH, s3STOCKSTRUCTURE.sY AS HEIGHT, s3STOCKSTRUCTURE.sZ AS DEPTH, " & _
                            "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED, 'False') AS TAGGED, s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, " & _
                            "CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, s3ORDERDETAIL.sLENGTH AS LENGTH, " & _
                            "s3ORDERDETAIL.sRANGE AS RANGEID, s3ORDERDETAIL.sCARCASS AS CARCID, s3ORDERDETAIL.sHANDLE AS HANDLEID, " & _
                            "s3ORDERDETAIL.sHANDING AS HANDID, s3ORDERDETAIL.sDECOREND AS DECENDID, s3ORDERDETAIL.sDECORHAND AS DECHANDID, " & _
                            "s3ORDERDETAIL.sLIST, s3ORDERDETAIL.sTotalDisc, s3ORDERDETAIL.sLINENOTES, s3ORDERDETAIL.sDRAWER AS DRAWERID, " & _
                            "s3STOCKDESCRIPTION.sOURCODE AS DRAWER," & _
                            "s3ORDERDETAIL.sRETURNED, s3ORDERDETAIL.sWIDTH FROM s3ORDERHANDING RIGHT OUTER JOIN s3ORDERDETAIL " & _
                            "LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sDRAWER = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN " & _
                            "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN " & _
                            "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN " & _
                            "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN " & _
                            "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_2 ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION_2.sSTOCKID " & _
                            "LEFT OUTER JOIN s3ORDERDECORENDHAND ON " & _
                            "s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN s3ORDERDECOREND ON " & _
                            "s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID ON s3ORDERHANDING.SYSID = s3ORDERDETAIL.sHANDING " & _
                            "LEFT OUTER JOIN s3STOCKTYPES RIGHT OUTER JOIN s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON " & _
                            "s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID " & _
                            "WHERE(s3ORDERDETAIL.sORDERID = ?) AND ISNULL(sEXPLODED,'False')='False' ORDER BY s3ORDERDETAIL.SYSID"
            Dim myCmd As New ADODB.Command
            myCmd.ActiveConnection = myDad.myConnection
            myCmd.CommandText = strSQL
            ' The order number fills the single ? placeholder as a varchar input of up to 50
            ' characters.
            myCmd.Parameters.Append(myCmd.CreateParameter("ORDERID", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 50, iOrdNo))
            ' A static cursor is used so that RecordCount returns the real row count; a
            ' forward-only cursor would return -1 and the check below would skip every row.
            myRS.Open(myCmd, , ADODB.CursorTypeEnum.adOpenStatic)
            ' Both lists are emptied even when the order has no lines. btnRemoveAll is only ever
            ' enabled here, never disabled.
            lviewItems.Items.Clear()
            lvItemsPrice.Items.Clear()
            If myRS.RecordCount > 0 Then
                myPrice = 0
                myPO = ""
                myRS.MoveFirst()
                Do While Not myRS.EOF
                    ' A net price is worked out only when there is a non-zero total discount. For
                    ' example, list 120.00 with discount 20.00 gives 100.00. With no discount, the
                    ' net column shows 0.00 rather than the list price.
                    If Not s3GBCode.FixNullDbl(myRS.Fields("sTotalDisc").Value) = 0 Then
                        myPrice = s3GBCode.FixNullDbl(myRS.Fields("sLIST").Value) - s3GBCode.FixNullDbl(myRS.Fields("sTotalDisc").Value)
                    Else
                        myPrice = 0
                    End If
                    ' STOCKID is converted to Long, so a null or non-numeric item ID raises an
                    ' error that falls to the Catch block.
                    Dim myStockID As Long = myRS.Fields("STOCKID").Value
                    Dim objItem As New ListViewItem(CStr(myStockID))
                    Dim objItemPrice As New ListViewItem(CStr(myStockID))
                    ' Columns are positional. Both rows share the first eleven: stock ID,
                    ' quantity, code, description, range, carcass, handle, handing, decor end,
                    ' decor hand and length. After that they differ, so inserting or reordering an
                    ' Add shifts every later column index in that list.
                    objItem.SubItems.Add(myRS.Fields("QTY").Value)
                    objItemPrice.SubItems.Add(myRS.Fields("QTY").Value)
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("CODE").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("CODE").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("ITEMDESC").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("ITEMDESC").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("RANGE").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("RANGE").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("CARCASS").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("CARCASS").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("HANDLE").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("HANDLE").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("HANDING").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("HANDING").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DECCODE").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DECCODE").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DECHAND").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DECHAND").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("LENGTH").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("LENGTH").Value))
                    ' The price row then takes the list price and net price, both formatted to two
                    ' decimals.
                    objItemPrice.SubItems.Add(Format(s3GBCode.FixNullDbl(myRS.Fields("sLIST").Value), "0.00"))
                    objItemPrice.SubItems.Add(Format(myPrice, "0.00"))
                    ' After the shared columns, the item row takes a constant "Y" followed by the
                    ' raw lookup IDs.
                    objItem.SubItems.Add("Y")
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("RANGEID").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("CARCID").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("HANDLEID").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("HANDID").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DECENDID").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DECHANDID").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("SYSID").Value))
                    ' The price row puts SYSID before DRAWER. The item row adds SYSID, DRAWER and
                    ' then DRAWERID, so the two lists do not share indexes beyond the first eleven
                    ' columns.
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("SYSID").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DRAWER").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DRAWER").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DRAWERID").Value))
                    objItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("sWIDTH").Value))
                    objItemPrice.SubItems.Add(s3GBCode.FixNull(myRS.Fields("sWIDTH").Value))
                    ' A PO number stored on the line wins. Otherwise the POIDs collated for this
                    ' detail line are fetched and comma-joined, and the result may be empty.
                    If s3GBCode.FixNull(myRS.Fields("sPONO").Value) = "" Then
                        myPO = GetPONums(myRS.Fields("SYSID").Value)
                    Else
                        myPO = s3GBCode.FixNull(myRS.Fields("sPONO").Value)
                    End If
                    objItemPrice.SubItems.Add(myPO)
                    ' The item row's last column is the returned flag, shown as YES or NO.
                    If s3GBCode.FixNullBool(myRS.Fields("sRETURNED").Value) Then
                        objItem.SubItems.Add("YES")
                    Else
                        objItem.SubItems.Add("NO")
                    End If
                    ' An underline marks lines that have notes. Notes made only of spaces do not
                    ' count.
                    If Not Trim(s3GBCode.FixNull(myRS.Fields("sLINENOTES").Value)) = "" Then
                        objItem.Font = New Font(lviewItems.Font, FontStyle.Underline)
                    End If
                    ' Lines whose list price is zero or negative are drawn in red.
                    If s3GBCode.FixNullDbl(myRS.Fields("sLIST").Value) <= 0 Then
                        objItem.ForeColor = Color.Red
                    End If
                    ' Each record adds exactly one row to each list, which keeps the two lists
                    ' aligned.
                    lviewItems.Items.AddRange(New ListViewItem() {objItem})
                    lvItemsPrice.Items.AddRange(New ListViewItem() {objItemPrice})
                    myRS.MoveNext()
                Loop
                btnRemoveAll.Enabled = True
            End If
            myRS.Close()
        Catch ex As Exception
            ' The recordset is closed only if it is open, because the failure may have happened in
            ' Open itself.
            If myRS.State = ADODB.ObjectStateEnum.adStateOpen Then myRS.Close()
            s3GBCode.cMsgBoxOK("Ok", "There was an Error retrieving the Order Items.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the non-blank POIDs in s3POCOLLATION for one order detail ID, joined by commas. For
    ''' example, rows P1, blank and P2 give "P1,P2", and no rows give an empty string. An error
    ''' while opening the query happens before the Try, so it reaches the caller's Catch block.
    ''' </summary>
    Private Function GetPONums(ByVal myOrdDetID As String) As String
        Dim sPOs As String = ""
        Dim strSQL As String, rsGet As New ADODB.Recordset
        strSQL = "SELECT POID FROM s3POCOLLATION WHERE ORDDETID=?"
        Dim myCmd As New ADODB.Command
        myCmd.ActiveConnection = myDad.myConnection
        myCmd.CommandText = strSQL
        myCmd.Parameters.Append(myCmd.CreateParameter("ORDDETID", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 50, myOrdDetID))
        rsGet.Open(myCmd, , ADODB.CursorTypeEnum.adOpenStatic)
        Try
        If rsGet.RecordCount > 0 Then
            rsGet.MoveFirst()
            Do While Not rsGet.EOF
                If Not s3GBCode.FixNull(rsGet.Fields("POID").Value) = "" Then
                    sPOs &= s3GBCode.FixNull(rsGet.Fields("POID").Value) & ","
                End If
                rsGet.MoveNext()
            Loop
        End If
        If Not sPOs = "" Then
            ' The trailing comma is dropped: "P1,P2," has length 6, so only its first 5 characters
            ' are kept.
            sPOs = Mid(sPOs, 1, Len(sPOs) - 1)
        End If
        Finally
            ' The recordset is closed even if reading a field fails partway through the loop.
            rsGet.Close()
        End Try
        Return sPOs
    End Function
    ''' <summary>
    ''' Shows the order's price breakdown. If s3ORDERPRICE has more than one row for the order, only
    ''' the first row read is used.
    ''' </summary>
    Private Sub GetOrderPricing()
        Try
            Dim myRS As New ADODB.Recordset, strSQL As String = ""
            strSQL = "SELECT * FROM s3ORDERPRICE WHERE sORDERNO=?"
            Dim myCmd As New ADODB.Command
            myCmd.ActiveConnection = myDad.myConnection
            myCmd.CommandText = strSQL
            myCmd.Parameters.Append(myCmd.CreateParameter("ORDERNO", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 50, iOrdNo))
            myRS.Open(myCmd, , ADODB.CursorTypeEnum.adOpenStatic)
            If myRS.RecordCount > 0 Then
                ' Each amount is shown to two decimals, for example 1234.5 becomes "1234.50".
                txtFurn.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sFURN").Value), "0.00")
                txtVATAppl.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sAPPL").Value), "0.00")
                txtTile.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sTILE").Value), "0.00")
                txtFit.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sFITT").Value), "0.00")
                txtFloor.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sFLOOR").Value), "0.00")
                txtEnv.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sENV").Value), "0.00")
                txtTileFit.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sTILEFIT").Value), "0.00")
                txtFloorFit.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sFLOORFIT").Value), "0.00")
                txtPartP.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sPARTP").Value), "0.00")
                txtCarri.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sCARR").Value), "0.00")
                txtLoad.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sLOAD").Value), "0.00")
                txtCover.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sCOVER").Value), "0.00")
                txtSolidSurf.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sSOLIDSURF").Value), "0.00")
                txtNonVATAppl.Text = Format(s3GBCode.FixNullDbl(myRS.Fields("sAPPLEXVAT").Value), "0.00")

                ' The VAT combos are filled before their indexes are set, because SelectedIndex
                ' needs items to select. Each stored value is an index into that list. An
                ' out-of-range value raises an error into the Catch block, which leaves the combos
                ' after it unset.
                PopVATCombos(False)
                cboxVATFurn.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sFURNv").Value)
                cboxVATAppl.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sAPPLv").Value)
                cboxVATTile.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sTILEv").Value)
                cboxVATFit.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sFITTv").Value)
                cboxVATFloor.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sFLOORv").Value)
                cboxVATEnv.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sENVv").Value)
                cboxVATTileFit.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sTILEFITv").Value)
                cboxVATFloorFit.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sFLOORFITv").Value)
                cboxVATPartP.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sPARTPv").Value)
                cboxVATCarri.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sCARRv").Value)
                cboxVATLoad.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sLOADv").Value)
                cboxVATCover.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sCOVERv").Value)
                cboxVATSolidSurf.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sSOLIDSURFv").Value)
                cboxNonVATAppl.SelectedIndex = s3GBCode.FixNullInt(myRS.Fields("sAPPLEXVATv").Value)
            Else
                ' When the order has no price row, CheckPricingRec runs first, then every amount
                ' is shown as 0.00 and the VAT combos are filled with True.
                CheckPricingRec()
                txtFurn.Text = "0.00"
                txtVATAppl.Text = "0.00"
                txtTile.Text = "0.00"
                txtFit.Text = "0.00"
                txtFloor.Text = "0.00"
                txtEnv.Text = "0.00"
                txtTileFit.Text = "0.00"
                txtFloorFit.Text = "0.00"
                txtPartP.Text = "0.00"
                txtCarri.Text = "0.00"
                txtLoad.Text = "0.00"
                txtCover.Text = "0.00"
                txtSolidSurf.Text = "0.00"
                txtNonVATAppl.Text = "0.00"
                PopVATCombos(True)
            End If
            myRS.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error retrieving the Order Pricing.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks every ComboBox and TextBox that sits directly on a tab page of tcNewOrder or on
    ''' pOrdDetails. Controls whose Tag is "1" keep their text. Controls nested inside another
    ''' container on a tab are not visited by these loops.
    ''' </summary>
    Private Sub ClearBoxs()
        For Each objTab As TabPage In tcNewOrder.TabPages
            For Each objC As Control In objTab.Controls
                If TypeOf objC Is ComboBox Then
                    If objC.Tag <> "1" Then
                        objC.Text = ""
                    End If
                End If
                If TypeOf objC Is TextBox Then
                    If objC.Tag <> "1" Then objC.Text = ""
                End If
            Next
        Next
        For Each objC As Control In pOrdDetails.Controls
            If TypeOf objC Is ComboBox Then
                If objC.Tag <> "1" Then
                    objC.Text = ""
                End If
            End If
            If TypeOf objC Is TextBox Then
                If objC.Tag <> "1" Then objC.Text = ""
            End If
        Next
        ' These fields are reset whatever their Tag is.
        txtActDelDate.Text = ""
        txtCollectDate.Text = ""
        chkOverrideVAT.Checked = False
        ' The VAT override is switched off, and its amount is reset to 0.00 rather than left
        ' blank.
        txtOverrideVAT.Text = "0.00"
        ' Both item lists are emptied so that no rows from a previous order remain.
        lviewItems.Items.Clear()
        lvItemsPrice.Items.Clear()
        ' The worktop length and depth labels and inputs are hidden.
        lblWtopLen.Visible = False
        txtWtopLen.Visible = False
        lblWtopDepth.Visible = False
        txtWtopDepth.Visible = False
    End Sub

End Class
