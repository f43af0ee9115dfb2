' Copies an existing sales order into a new enquiry order, swapping in a chosen range, carcass
' colour, worktop colour and door/drawer handles. The copy panel pCopy is opened from the order
' grid or filled by btFindOrder; either way tbCopyOrder.Tag holds the confirmed source order
' number. The lookup buttons write record IDs into the hidden tbCopy* boxes, which Button1_Click
' checks and CopyOrder parses. CopyOrder inserts the header, info, pricing and type rows, then
' copies each detail line that passes CheckRangeCarc. Failures do not stop the copy: they are
' counted and listed in rtErrors, and pErrors is shown when there are any.
Imports IDAutomation.LinearBarCode
Imports BELLEROPHON.s3GBCode
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports ADODB

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Must be assigned before btnCreateCredNote is clicked, because that handler reads mymum.myMum
    ''' without a Nothing check.
    ''' </summary>
    Public mymum As frmSalesOrds

    Private Sub btnCreateCredNote_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles btnCreateCredNote.Click
        ' Builds event args for the first link of nbiCreditNotes and calls its click handler
        ' directly, so it acts as if that link had been clicked; Links(0) needs at least one link
        ' to exist.
        Dim nbe As New DevExpress.XtraNavBar.NavBarLinkEventArgs(mymum.myMum.nbiCreditNotes.Links(0))
        mymum.myMum.nbiCreditNotes_LinkClicked(sender, nbe)
    End Sub
    Private Sub btFindOrder_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles btFindOrder.Click

        Dim oCmd2 As OleDb.OleDbCommand

        ' With an empty box only a prompt is shown and no query runs.
        If Not tbCopyOrder.Text = "" Then
            oCmd2 = New OleDb.OleDbCommand
            oCmd2.Connection = myDad.myOleConnection
            oCmd2.CommandText = "SELECT COUNT(SYSID) from s3ORDERS where SYSID=?"
            oCmd2.Parameters.AddWithValue("?", tbCopyOrder.Text)

            ' COUNT returns 0 or more, so any value above 0 means the SYSID exists.
            If oCmd2.ExecuteScalar > 0 Then
                s3GBCode.cMsgBoxOK("OK", "Ok to proceed", "Found.", True, True)
                ' Tag, not Text, is what Button1_Click and CopyOrder use, so only a confirmed
                ' number can be copied; on failure both are cleared, which blocks the copy.
                tbCopyOrder.Tag = tbCopyOrder.Text
            Else
                s3GBCode.cMsgBoxOK("OK", "Order number not found", "Cannot find order", True, True)
                tbCopyOrder.Text = ""
                tbCopyOrder.Tag = ""
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "Enter an order number", "Cannot find order", True, True)
        End If

    End Sub
    ''' <summary>
    ''' Returns the colour name for a colour SYSID; when no row matches, ExecuteScalar gives Nothing
    ''' and so does this function.
    ''' </summary>
    Private Function GetCarcName(ByVal cID As Long) As String
        Dim oCmd2 As OleDb.OleDbCommand
        oCmd2 = New OleDb.OleDbCommand
        oCmd2.Connection = myDad.myOleConnection
        oCmd2.CommandText = "SELECT cNAME from s3COLOURS where SYSID=" & cID.ToString
        Return oCmd2.ExecuteScalar
    End Function
    ''' <summary>
    ''' Same pattern as GetCarcName, but reads the range name from s3RANGES.
    ''' </summary>
    Private Function GetRangeName(ByVal rID As Long) As String
        Dim oCmd2 As OleDb.OleDbCommand
        oCmd2 = New OleDb.OleDbCommand
        oCmd2.Connection = myDad.myOleConnection
        oCmd2.CommandText = "SELECT rRANGENAME from s3RANGES where SYSID=" & rID.ToString
        Return oCmd2.ExecuteScalar
    End Function


    Private Sub btRangeCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRangeCopy.Click
        showRanges(False, False, True)
    End Sub

    Private Sub btCarcCopy_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles btCarcCopy.Click
        ' ShowLookUp's result lands in a Long, and Nothing for a Long is 0, so a zero result
        ' leaves tbCopyCarc unchanged.
        Dim i As Long = 0
        If tbCarcCopy.Text = "" Then
            ' An empty search box lists every colour, ordered by code.
            i = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS ORDER BY cCODE ASC", "Colour,Code,ID", tbCarcCopy)
            If Not i = Nothing Then
                tbCopyCarc.Text = i.ToString
            End If

        Else
            ' Otherwise it matches the text anywhere in either the code or the name, after passing
            ' it through CheckString.
            i = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cCODE LIKE '%" & s3GBCode.CheckString(tbCarcCopy.Text) & "%' " & "OR cNAME LIKE '%" & s3GBCode.CheckString(tbCarcCopy.Text) & "%' ORDER BY cCODE ASC", _
             "Colour,Code,ID", tbCarcCopy)
            If Not i = Nothing Then
                tbCopyCarc.Text = i.ToString
            End If
        End If

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles Button1.Click
        ' The order must come from the Tag, and the range, carcass and worktop ID boxes must all
        ' be filled; these are only set by the lookups, hence the message about qualifying each
        ' box.
        If tbCopyOrder.Tag <> "" And Not tbCopyRange.Text = "" And Not tbCopyCarc.Text = "" And Not tbCopyWtop.Text = "" Then
            ' The text is compared as a number, so "0" (the value CopyOrder resets to) counts as
            ' no handle; when either handle is zero, the copy runs only if cMsgBox returns 1.
            If tbCopyDoor.Text = 0.0 Or tbCopyDraw.Text = 0.0 Then
                If s3GBCode.cMsgBox("Yes", "No", "You haven't specified any Door/Drawer Handles for the Copy process. Is this correct?", "Please Confirm") = 1 Then
                    CopyOrder(tbCopyOrder.Tag, tbCopyRange.Text, tbCopyCarc.Text)
                    ' The panel is hidden only after CopyOrder returns; declining the prompt
                    ' leaves it open.
                    pCopy.Visible = False
                End If
            Else
                CopyOrder(tbCopyOrder.Tag, tbCopyRange.Text, tbCopyCarc.Text)
                pCopy.Visible = False
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "Please fill in All the details." & vbCrLf & _
                    "(You have to Qualify each selection by using the Lookup button on the right of each box).", "Cannot copy order", True, True)
            Exit Sub
        End If


    End Sub
    ''' <summary>
    ''' The range and carcass IDs are read from tbCopyRange and tbCopyCarc, together with the door,
    ''' drawer and worktop boxes, rather than from the MyRange and MyCarcass arguments.
    ''' </summary>
    Private Sub CopyOrder(ByVal MyOrder As String, ByVal MyRange As String, ByVal MyCarcass As String)
        Dim oCmd As OleDb.OleDbCommand
        Dim iErrorCount As Int16 = 0
        Dim oMyItems As ADODB.Recordset
        Dim sSQL As String
        rtErrors.Text = ""

        Dim lOrderID As Long
        Dim lRangeID As Long
        Dim lCarcID As Long
        Dim lDoorID As Long
        Dim lDrawID As Long
        Dim lWtopID As Long
        ' All six values must parse as Long, or nothing is inserted. Turning them back into
        ' strings means only the parsed numeric form is built into the SQL below.
        If Not (Long.TryParse(MyOrder, lOrderID) AndAlso Long.TryParse(tbCopyRange.Text, lRangeID) AndAlso _
                Long.TryParse(tbCopyCarc.Text, lCarcID) AndAlso Long.TryParse(tbCopyDoor.Text, lDoorID) AndAlso _
                Long.TryParse(tbCopyDraw.Text, lDrawID) AndAlso Long.TryParse(tbCopyWtop.Text, lWtopID)) Then
            s3GBCode.cMsgBoxOK("OK", "Please fill in All the details." & vbCrLf & _
                    "(You have to Qualify each selection by using the Lookup button on the right of each box).", "Cannot copy order", True, True)
            Exit Sub
        End If
        Dim sOrderID As String = lOrderID.ToString
        Dim sRangeID As String = lRangeID.ToString
        Dim sCarcID As String = lCarcID.ToString
        Dim sDoorID As String = lDoorID.ToString
        Dim sDrawID As String = lDrawID.ToString
        Dim sWtopID As String = lWtopID.ToString


        oCmd = New OleDb.OleDbCommand
        oCmd.Connection = myDad.myOleConnection
        ' NoIns becomes the new order's SYSID and the order key on every child row below, so it
        ' must be taken before any insert.
        Dim NoIns As String = s3GBCode.GetNewSOSeed(myDad).ToString
        iErrorCount = 0
        ' The copy always starts at the ENQ status and progress, whatever state the source order
        ' was in.
        Dim sOrderStatus As String = GetID("SYSID", "s3ORDERSTATUS", "sCODE='ENQ'").ToString
        Dim sOrderProg As String = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ENQ'").ToString

        ' INSERT…SELECT with no column list, so the values must follow the table's column order
        ' exactly. For example, copying source 1234 into new number 5678 reuses 1234's customer
        ' and delivery columns but sets new dates, user, status and flags, and nulls the rest.
        sSQL = "INSERT INTO s3ORDERS SELECT " & NoIns & ", CUSTID, USERID, DELID, '" & _
                    Format(Now(), "MM/dd/yyyy HH:mm:ss") & _
                    "', " & sOrderStatus & ", " & sOrderProg & _
                    ", ORDTYPE, AMENDPERIOD, SALESOUTLET, '" & Format(Today(), "MM/dd/yyyy") & "', " & myDad.UserId.ToString & _
                    ", '" & Format(Now(), "HH:mm:ss") & "', null, null, DELADDID, null, null, null, null, null, null, null, null, null,null,null,null,null,'True','False','False',null,null,null,null,null,null FROM s3ORDERS WHERE SYSID= " & sOrderID
        oCmd.CommandText = sSQL
        ' Each insert is wrapped on its own, so a failure is logged and the later inserts still
        ' run against NoIns, even if the header row failed.
        Try
            oCmd.ExecuteScalar()
        Catch exp As Exception
            iErrorCount = iErrorCount + 1
            rtErrors.Text = rtErrors.Text & "Main order table error" & vbCrLf
        End Try


        ' Each child row gets its own new SYSID from GetNewSeed. The info row keeps the source's
        ' sales and contact data but replaces the range, carcass, door, drawer and worktop with
        ' the chosen IDs.
        Dim lNewInfo As Long = s3GBCode.GetNewSeed(myDad)
        sSQL = "INSERT INTO s3ORDERINFO SELECT " & lNewInfo.ToString & ", sSALES, sCONTACT, sREQDELDATE, " & _
            sRangeID & ", " & sCarcID & ", " & sDoorID & ", " & sDrawID & ", " & _
            "sSOURCEMASTER, sSOURCEDETAIL, sAGE, sAPPDATE, sNOTES, sBUDGET, null, " & _
            myDad.UserId.ToString & ", '" & Format(Today(), "MM/dd/yyyy") & "', " & NoIns.ToString & _
            ", null, sCUSTREF, null, sAPPTIME, null, null, null, null, " & _
            sWtopID & ", null,null FROM s3ORDERINFO WHERE sORDERID= " & sOrderID
        oCmd.CommandText = sSQL
        Try
            oCmd.ExecuteScalar()
        Catch exp As Exception
            iErrorCount = iErrorCount + 1
            rtErrors.Text = rtErrors.Text & "Order Info Error" & vbCrLf
        End Try

        ' Prices are copied unchanged with only the order number replaced; the final message asks
        ' the user to refresh item prices on the new order.
        Dim lNewPrice As Long = s3GBCode.GetNewSeed(myDad)
        sSQL = "INSERT INTO s3ORDERPRICE SELECT " & lNewPrice.ToString & ", sFURN, sFURNv, sAPPL, sAPPLv, " & _
                "sTILE, sTILEv, sFITT, sFITTv, sFLOOR, sFLOORv, sENV, sENVv, sTILEFIT, sTILEFITv, sFLOORFIT, sFLOORFITv, " & _
                "sPARTP, sPARTPv, sCARR, sCARRv, sLOAD, sLOADv, sCOVER, sCOVERv, " & NoIns.ToString & ", sMARKUP, sDISCOUNT, " & _
                myDad.UserId.ToString & ", '" & Format(Today(), "MM/dd/yyyy") & "', " & _
                "sSOLIDSURF, sSOLIDSURFv, sOVERIDE, sOVERIDEVAT, sAPPLEXVAT, sAPPLEXVATv, sPAYOPT " & _
                " FROM s3ORDERPRICE WHERE sORDERNO= " & sOrderID
        oCmd.CommandText = sSQL
        Try
            oCmd.ExecuteScalar()
        Catch exp As Exception
            iErrorCount = iErrorCount + 1
            rtErrors.Text = rtErrors.Text & "Order Pricing Error" & vbCrLf
        End Try

        ' The classification levels and reasons are copied as-is under the new order number.
        Dim lNewType As Long = s3GBCode.GetNewSeed(myDad)
        sSQL = "INSERT INTO s3ORDERTYPE SELECT " & lNewType.ToString & ", sLEVEL1, sLEVEL2, sLEVEL3, sLEVEL4, sLEVEL5, sLEVEL6, sLEVEL7, " & _
            NoIns.ToString & ", sReason1, sReason2 FROM s3ORDERTYPE WHERE sORDID= " & sOrderID
        oCmd.CommandText = sSQL
        Try
            oCmd.ExecuteScalar()
        Catch exp As Exception
            iErrorCount = iErrorCount + 1
            rtErrors.Text = rtErrors.Text & "Order Types error" & vbCrLf
        End Try

        oMyItems = New ADODB.Recordset
        oMyItems.ActiveConnection = myDad.myConnection
        ' The join with s3ORDERINFO brings in more columns through *, so the detail row's own
        ' SYSID is aliased as mSYS. Lines are read in SYSID order.
        sSQL = "SELECT s3ORDERDETAIL.SYSID as mSYS,* from s3ORDERDETAIL inner join s3ORDERINFO on s3ORDERDETAIL.sORDERID=s3ORDERINFO.sORDERID WHERE s3ORDERDETAIL.sORDERID=" & sOrderID & " ORDER BY s3ORDERDETAIL.SYSID"
        oMyItems.Open(sSQL)
        Do While oMyItems.EOF = False
            Dim cC As String = ""
            Dim rng As String = ""

            Dim dH As String = ""
            Dim dD As String = ""
            ' Only item types 1 and 12 receive the chosen door and drawer handles; every other
            ' line gets 0 for both.
            If GetItemType(oMyItems.Fields("sITEM").Value) = 1 Or GetItemType(oMyItems.Fields("sITEM").Value) = 12 Then
                dH = sDoorID
                dD = sDrawID
            Else
                dH = "0"
                dD = "0"
            End If
            ' Type 14 lines take the worktop colour as their colour and the range named NOT
            ' REQUIRED; all others use the chosen carcass and range.
            If GetItemType(oMyItems.Fields("sITEM").Value) = 14 Then
                cC = sWtopID
                rng = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
            Else
                cC = sCarcID
                rng = sRangeID
            End If
            ' Messages are suppressed here, so a failing line only adds the returned text to
            ' rtErrors and counts one error.
            Dim sChk As String = CheckRangeCarc(oMyItems.Fields("sITEM").Value.ToString, rng, cC, False)
            If sChk = "OK" Then
                ' The new detail row reuses the source line's item, quantity, length and notes,
                ' and sets the new range, colour, handles, user, date, NoIns and the current
                ' cnstVATVALUE.
                sSQL = "INSERT INTO s3ORDERDETAIL SELECT " & s3GBCode.GetNewSeed(myDad).ToString & ", sITEM, " & rng & _
        ", " & cC & ", " & dH + ", " & dD + ", sHANDING, sDECOREND, sDECORHAND, sQTY, sLENGTH, 0, 0, " & _
        myDad.UserId.ToString & ", '" & Format(Today(), "MM/dd/yyyy") & "', " & NoIns.ToString & ", 0, sLINENOTES, " & _
        "null, null, null, sEXPLODED, sWIDTH, null, null, null, null, null, null, null, null, null, null, null, null, " & _
        "sITEMCODE, sIGNORELIST, " & s3GBCode.cnstVATVALUE.ToString & _
                        " FROM s3ORDERDETAIL where SYSID=" & oMyItems.Fields("mSYS").Value.ToString
                Dim oC As New OleDb.OleDbCommand
                oC.Connection = myDad.myOleConnection
                oC.CommandText = sSQL
                Try
                    ' Lines with sEXPLODED set are skipped without counting an error. An insert
                    ' failure here shows a message box for each failing item, unlike the other
                    ' errors.
                    If FixNullBool(oMyItems.Fields("sEXPLODED").Value) = False Then
                        oC.ExecuteScalar()
                    End If


                Catch exp As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error Copying Item.", "Item Error", False, False)
                    iErrorCount = iErrorCount + 1

                End Try
            Else
                rtErrors.Text = rtErrors.Text & sChk & vbCrLf
                iErrorCount = iErrorCount + 1
            End If


            oMyItems.MoveNext()
        Loop
        oMyItems.Close()
        ' pErrors stays hidden on a clean copy; btHide_Click closes it again.
        If iErrorCount > 0 Then
            pErrors.Visible = True
        End If
        s3GBCode.cMsgBoxOK("OK", "New Order No SO" & NoIns.ToString & vbCrLf & _
                    iErrorCount.ToString & " errors encountered. Click 'Refresh Item Prices' on the New Copied Order.", "Order Copied", False, True)
        ' Clears the visible lookup boxes and the ID boxes, with handles reset to "0" so they
        ' parse next time; tbCopyOrder and its Tag keep their values.
        tbRangeCopy.Text = ""
        tbCarcCopy.Text = ""
        tbWtopCopy.Text = ""
        tbDefDoorCopy.Text = ""
        tbDefDrawerCopy.Text = ""

        tbCopyRange.Text = ""
        tbCopyCarc.Text = ""
        tbCopyWtop.Text = ""
        tbCopyDoor.Text = "0"
        tbCopyDraw.Text = "0"
    End Sub

    Private Sub CopyOrderToolStripMenuItem_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles CopyOrderToolStripMenuItem.Click
        If dgOrders.SelectedRows.Count > 0 Then
            ' Centres the panel on the grid: a grid 800 wide and a panel 300 wide give Left = 400
            ' − 150 = 250.
            pCopy.Left = dgOrders.Width / 2 - pCopy.Width / 2
            pCopy.Top = dgOrders.Height / 2 - pCopy.Height / 2

            pCopy.Visible = True
            ' The first cell of the selected row is the order number; setting the Tag too lets the
            ' user copy without pressing Find.
            tbCopyOrder.Text = Trim(dgOrders.SelectedRows(0).Cells(0).Value.ToString)
            tbCopyOrder.Tag = Trim(dgOrders.SelectedRows(0).Cells(0).Value.ToString)
            tbRangeCopy.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns "OK" or a message such as "CODE : Product not published". bShowMsg controls only the
    ''' warning boxes; the error box in the catch always appears.
    ''' </summary>
    Private Function CheckRangeCarc(ByVal myItemCode As String, _
                            ByVal myRange As String, ByVal myCarcass As String, Optional ByVal bShowMsg As Boolean = True) As String
        Dim sRet As String = "OK"
        ' Always False, so the check below always runs.
        Dim bNotifyCode As Boolean = False

        ' Resets the shared CodeTextChanged flag on every call, including calls from the copy
        ' loop.
        CodeTextChanged = False 'Validate Code
        If bNotifyCode = False Then
            Try
                Dim myBSRanges As ADODB.Recordset
                Dim bsClauseWhere As String
                Dim bsClauseFrom As String
                Dim mySQL As String
                Dim sNewCode As String
                Cursor.Current = Cursors.WaitCursor
                myBSRanges = New ADODB.Recordset

                bsClauseWhere = "(s3RANGES.SYSID = " & myRange & ") AND "
                bsClauseWhere += "(s3COLOURS.SYSID = " & myCarcass & ")"
                bsClauseFrom = "SELECT s3STOCKDESCRIPTION.sDESCRIPTION AS LDESC, s3STOCKDESCRIPTION.sSHORTDESC AS SDESC, "
                bsClauseFrom += "s3STOCKDESCRIPTION.sOURCODE AS CODE, s3STOCKTYPES.sTYPEDESC AS ITEMTYPE, "
                bsClauseFrom += "s3STOCKDESCRIPTION.sSTOCKID AS STOCKID,s3STOCKRANGECOSTING.sCOSTPRICE AS COSTPRICE, "
                bsClauseFrom += "s3STOCKRANGECOSTING.sLISTPRICE AS LISTPRICE, s3RANGES.rRANGENAME AS RANGENAME, "
                bsClauseFrom += "s3STOCKSTRUCTURE.sX AS LENGTH, s3STOCKDESCRIPTION.sPUBLISH, s3KBBTYPE.sKBBTYPECODE, "
                bsClauseFrom += "s3STOCKTYPES.sTYPECODE, s3RANGES.rAVAILABLE, s3COLOURS.cNAME,s3STOCKDESCRIPTION.sSOLDBY "
                bsClauseFrom += "FROM s3COLOURS RIGHT OUTER JOIN "
                bsClauseFrom += "s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID RIGHT OUTER JOIN "
                bsClauseFrom += "s3STOCKMASTER ON s3STOCKCOLOURS.sSTOCKID = s3STOCKMASTER.SYSID LEFT OUTER JOIN "
                bsClauseFrom += "s3KBBTYPE ON s3STOCKMASTER.sKBBTYPE = s3KBBTYPE.SYSID RIGHT OUTER JOIN "
                bsClauseFrom += "s3STOCKSTRUCTURE ON s3STOCKMASTER.SYSID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
                bsClauseFrom += "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                bsClauseFrom += "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                bsClauseFrom += "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN "
                bsClauseFrom += "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "


                'Base sql on ENTERED CODE NO MATTER WHAT
                bsClauseFrom = bsClauseFrom & "WHERE (s3STOCKDESCRIPTION.sSTOCKID =" & myItemCode & ") AND "

                mySQL = bsClauseFrom & bsClauseWhere & " ORDER BY s3STOCKDESCRIPTION.sSTOCKID"
                ' A keyset cursor is used so that RecordCount gives a real count.
                myBSRanges.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                ' Fallback order when nothing is found: NOT REQUIRED range and colour, then NOT
                ' REQUIRED range with the given colour, then the given range with the NOT REQUIRED
                ' colour. The first query that returns rows is used.
                If myBSRanges.RecordCount = 0 Then
                    myBSRanges.Close()
                    bsClauseWhere = "(s3RANGES.SYSID = (SELECT SYSID from s3RANGES where rRANGENAME='NOT REQUIRED') AND "
                    bsClauseWhere += "s3COLOURS.SYSID = (SELECT SYSID from s3COLOURS WHERE cNAME='NOT REQUIRED'))"

                    mySQL = bsClauseFrom & bsClauseWhere
                    myBSRanges.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                    If myBSRanges.RecordCount = 0 Then
                        myBSRanges.Close()
                        bsClauseWhere = "(s3RANGES.SYSID = (SELECT SYSID from s3RANGES where rRANGENAME='NOT REQUIRED') AND "
                        bsClauseWhere = bsClauseWhere & "s3COLOURS.SYSID = " & myCarcass & ")"

                        mySQL = bsClauseFrom & bsClauseWhere
                        myBSRanges.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                        If myBSRanges.RecordCount = 0 Then
                            myBSRanges.Close()
                            bsClauseWhere = "(s3RANGES.SYSID = " & myRange & " AND "
                            bsClauseWhere += "s3COLOURS.SYSID = (SELECT SYSID from s3COLOURS WHERE cNAME='NOT REQUIRED'))"

                            mySQL = bsClauseFrom & bsClauseWhere
                            myBSRanges.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

                        End If
                    End If
                End If
                ' Only the first matching row's publish and availability flags are tested.
                If myBSRanges.RecordCount > 0 Then 'YES - it was found in that carcass,range, etc... But is it ok to use?
                    ' sPUBLISH is compared as the text "True"; an unpublished item returns its
                    ' code plus " : Product not published".
                    If myBSRanges.Fields("sPUBLISH").Value = "True" Then


                        ' A published item in a disabled range returns its code plus " : Range not
                        ' available"; otherwise sRet stays "OK".
                        If myBSRanges.Fields("rAVAILABLE").Value = False Then
                            If bShowMsg = True Then
                                s3GBCode.cMsgBoxOK("Ok", "The Item is Available in this Range but the Range itself" & _
                                        " has been Disabled. Check with the relevant person to see if they can make it available for you.", _
                                        "Range Availability Error")
                            End If
                            sRet = myBSRanges.Fields("CODE").Value.ToString & " : Range not available"
                        End If
                    Else
                        If bShowMsg = True Then
                            s3GBCode.cMsgBoxOK("Ok", "This Code has been flagged as being NOT PUBLISHED" & _
                                " at this time. Choose another Code or contact the relevant person to see" & _
                                " if they can make it PUBLISHED for you.", "Code Error")
                        End If

                        sRet = myBSRanges.Fields("CODE").Value.ToString & " : Product not published"
                    End If
                Else 'No it wasn't available

                    ' Runs the exact item, range and colour match again, without sSOLDBY and
                    ' ordered by code.
                    myBSRanges.Close() 'Do this to see if the item is available in other colours or ranges
                    bsClauseFrom = "SELECT s3STOCKDESCRIPTION.sDESCRIPTION AS LDESC, s3STOCKDESCRIPTION.sSHORTDESC AS SDESC, "
                    bsClauseFrom += "s3STOCKDESCRIPTION.sOURCODE AS CODE, s3STOCKTYPES.sTYPEDESC AS ITEMTYPE, "
                    bsClauseFrom += "s3STOCKDESCRIPTION.sSTOCKID AS STOCKID,s3STOCKRANGECOSTING.sCOSTPRICE AS COSTPRICE, "
                    bsClauseFrom += "s3STOCKRANGECOSTING.sLISTPRICE AS LISTPRICE, s3RANGES.rRANGENAME AS RANGENAME, "
                    bsClauseFrom += "s3STOCKSTRUCTURE.sX AS LENGTH, s3STOCKDESCRIPTION.sPUBLISH, s3KBBTYPE.sKBBTYPECODE, "
                    bsClauseFrom += "s3STOCKTYPES.sTYPECODE, s3RANGES.rAVAILABLE, s3COLOURS.cNAME "
                    bsClauseFrom += "FROM s3COLOURS RIGHT OUTER JOIN "
                    bsClauseFrom += "s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID RIGHT OUTER JOIN "
                    bsClauseFrom += "s3STOCKMASTER ON s3STOCKCOLOURS.sSTOCKID = s3STOCKMASTER.SYSID LEFT OUTER JOIN "
                    bsClauseFrom += "s3KBBTYPE ON s3STOCKMASTER.sKBBTYPE = s3KBBTYPE.SYSID RIGHT OUTER JOIN "
                    bsClauseFrom += "s3STOCKSTRUCTURE ON s3STOCKMASTER.SYSID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
                    bsClauseFrom += "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                    bsClauseFrom += "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                    bsClauseFrom += "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN "
                    bsClauseFrom += "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "


                    'You must be searching for an item code - not a group here
                    bsClauseFrom = bsClauseFrom & "WHERE (s3STOCKDESCRIPTION.sSTOCKID =" & myItemCode & ") AND "
                    bsClauseFrom = bsClauseFrom & "(s3RANGES.SYSID = " & myRange & ") AND "
                    bsClauseFrom = bsClauseFrom & "(s3COLOURS.SYSID = " & myCarcass & ") ORDER BY s3STOCKDESCRIPTION.sOURCODE"

                    myBSRanges.Open(bsClauseFrom, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                    If myBSRanges.RecordCount > 0 Then
                        sRet = "OK"
                    Else
                        ' Nothing matched, so the item's own code is read to build the message,
                        ' and btnAddItem is disabled as a side effect.
                        sNewCode = GetText("s3STOCKDESCRIPTION", "sOURCODE", "sSTOCKID=" & myItemCode)
                        btnAddItem.Enabled = False
                        If bShowMsg = True Then
                            s3GBCode.cMsgBoxOK("Ok", "No Matches were Found for a '" & sNewCode & "' in the Range/Carcass Colour you are choosing.", _
                                     "Not Found")
                        End If
                        sRet = sNewCode & " : Range/Carcass Combination Error"
                    End If
                End If
                myBSRanges.Close()
                Cursor.Current = Cursors.Default
            Catch exp As Exception
                ' Any database error becomes a failure string built from the stock ID, so
                ' CopyOrder logs it and moves on.
                s3GBCode.cMsgBoxOK("Ok", "Error Checking Code Exists.", "Error")
                sRet = myItemCode & " : Error checking code"
            End Try
        End If
        Return sRet
    End Function


    Private Sub btGetWorktop_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles btGetWorktop.Click
        Dim i As Long = 0
        If txtDefWorktop.Text = "" Then
            ' Unlike the copy-panel lookups, only colours with cAVAILABLE='True' are offered; the
            ' chosen ID is stored in iDefWorktopID, not in a text box.
            i = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cAVAILABLE='True' ORDER BY cCODE ASC", _
             "Colour,Code,ID", Me.txtDefWorktop)
            If Not i = Nothing Then
                Me.iDefWorktopID = i
            End If

        Else
            i = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE (cCODE LIKE '%" & s3GBCode.CheckString(Me.txtDefWorktop.Text) & "%' " & _
            "OR cNAME LIKE '%" & s3GBCode.CheckString(Me.txtDefWorktop.Text) & "%') AND cAVAILABLE='True' ORDER BY cCODE ASC", _
             "Colour,Code,ID", Me.txtDefWorktop)
            If Not i = Nothing Then
                Me.iDefWorktopID = i
            End If
        End If

    End Sub
    Private Sub btHide_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles btHide.Click
        pErrors.Visible = False
    End Sub

    Private Sub tbRangeCopy_KeyPress(ByVal sender As Object, _
         ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbRangeCopy.KeyPress
        ' The Enter key starts the lookup, but only when there is text to search; an empty box
        ' does nothing.
        If Asc(e.KeyChar) = Keys.Return Then
            If Not Me.tbRangeCopy.Text = "" Then
                btRangeCopy.PerformClick()
            End If
        End If
    End Sub
    Private Sub tbCarcCopy_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCarcCopy.KeyPress
        ' Same Enter-key behaviour for the carcass search box.
        If Asc(e.KeyChar) = Keys.Return Then
            If Not Me.tbCarcCopy.Text = "" Then
                btCarcCopy.PerformClick()
            End If
        End If
    End Sub


End Class
