' Loads everything about one order into this purchase-order collation form and then works through
' its order lines. Five queries each run inside their own Try block, all keyed on a numeric form
' of the order number, and write into text boxes. A failing block shows its own message and the
' method moves on to the next block. The order-line query then binds a DataTable to dgItems, and
' the loop passes each qualifying row to GetBoughtInItems. ShowSingleItems and ShowSingleSummary
' run after that, and any text left in the form-level sMsgCodeErr is reported. The method needs a
' selected item in lviewFactOrders, because it reads the outlet name from that selection.
Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    Private Sub GetOrdDetail(ByVal myOrdNo As String)

        Cursor.Current = Cursors.WaitCursor

        ' Later steps append to txtOrderLevels, txtShowroomAdd and txtDelName instead of assigning
        ' them. These boxes must therefore start empty for each order, or text from the previous
        ' order would stay in front.
        ResetTextBoxs()

        Dim s As String = ""
        ' Val keeps only the leading numeric part of the order number and turns the rest into a
        ' number, so "1234" gives "1234", "12ab" gives "12" and "" gives "0". The invariant
        ' culture keeps a decimal point from becoming a comma, and this numeric text is pasted
        ' directly into every WHERE clause below.
        Dim sOrdId As String = Val(myOrdNo).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Dim rsTemp6 As New ADODB.Recordset
        Dim rsTemp7 As New ADODB.Recordset
        'CUSTOMER AND DELIVER INFO
        Dim rsTemp2 As New ADODB.Recordset
        Dim rsTemp3 As New ADODB.Recordset
        Dim rsTemp4 As New ADODB.Recordset
        Dim rsTemp As New ADODB.Recordset
        Dim myDA As System.Data.OleDb.OleDbDataAdapter
        Dim myDT As DataTable

        Dim myColIndex As Int16
        Dim bComm As Boolean = False

        Try
            ' Reads the seven order-type level descriptions and two FOC reason codes with their
            ' descriptions. Every lookup joins to s3ORDERTYPE by an outer join, and s3ORDERS is
            ' the preserved side, so the query still returns a row for an order with no type
            ' record.
            s = "SELECT s3ORDERTYPELEVEL1.lDESC AS LEVEL1, s3ORDERTYPELEVEL2.lDESC AS LEVEL2, s3ORDERTYPELEVEL3.lDESC AS LEVEL3, "
            s = s & "s3ORDERTYPELEVEL4.lDESC AS LEVEL4, s3ORDERTYPELEVEL5.lDESC AS LEVEL5, s3ORDERTYPELEVEL6.lDESC AS LEVEL6, "
            s = s & "s3ORDERTYPELEVEL7.lDESC AS LEVEL7, s3ORDERS.SYSID AS ORDERNO, s3ORDERFOCREASONS.fCODE AS FOCCODE1, "
            s = s & "s3ORDERFOCREASONS.lDESC AS FOCDESC1, s3ORDERFOCREASONS_1.fCODE AS FOCCODE2, "
            s = s & "s3ORDERFOCREASONS_1.lDESC AS FOCDESC2 "

            s = s & "FROM s3ORDERTYPE LEFT OUTER JOIN "
            s = s & "s3ORDERFOCREASONS AS s3ORDERFOCREASONS_1 ON s3ORDERTYPE.sReason2 = s3ORDERFOCREASONS_1.SYSID LEFT OUTER JOIN "
            s = s & "s3ORDERFOCREASONS ON s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID RIGHT OUTER JOIN "
            s = s & "s3ORDERS ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID LEFT OUTER JOIN "
            s = s & "s3ORDERTYPELEVEL7 ON s3ORDERTYPE.sLEVEL7 = s3ORDERTYPELEVEL7.SYSID LEFT OUTER JOIN "
            s = s & "s3ORDERTYPELEVEL6 ON s3ORDERTYPE.sLEVEL6 = s3ORDERTYPELEVEL6.SYSID LEFT OUTER JOIN "
            s = s & "s3ORDERTYPELEVEL5 ON s3ORDERTYPE.sLEVEL5 = s3ORDERTYPELEVEL5.SYSID LEFT OUTER JOIN "
            s = s & "s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID LEFT OUTER JOIN "
            s = s & "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN "
            s = s & "s3ORDERTYPELEVEL2 ON s3ORDERTYPE.sLEVEL2 = s3ORDERTYPELEVEL2.SYSID LEFT OUTER JOIN "
            s = s & "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID "
            s = s & "WHERE(s3ORDERS.SYSID = " & sOrdId & ")"


            ' A keyset cursor is used so that RecordCount reports a real count. Only the first row
            ' is read.
            rsTemp6.Open(s, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If rsTemp6.RecordCount > 0 Then
                ' The levels build one line like "1.A 2.B ... 7.G", with a space after each level
                ' except the last.
                txtOrderLevels.Text = txtOrderLevels.Text + "1." + rsTemp6.Fields("LEVEL1").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "2." + rsTemp6.Fields("LEVEL2").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "3." + rsTemp6.Fields("LEVEL3").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "4." + rsTemp6.Fields("LEVEL4").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "5." + rsTemp6.Fields("LEVEL5").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "6." + rsTemp6.Fields("LEVEL6").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "7." + rsTemp6.Fields("LEVEL7").Value

                txtFOC1.Text = rsTemp6.Fields("FOCCODE1").Value + " " + rsTemp6.Fields("FOCDESC1").Value
                txtFOC2.Text = rsTemp6.Fields("FOCCODE2").Value + " " + rsTemp6.Fields("FOCDESC2").Value
            End If

            rsTemp6.Close()
        Catch ex As Exception
            ' The message is shown without rethrowing, so the showroom, main order, range and
            ' delivery sections still run.
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Order Level Information.", "Error", False, False)
        End Try


        Try
            ' The showroom comes from the order's sales outlet and that outlet's address. The
            ' right outer joins keep the order row even when it has no outlet.
            s = "SELECT s3ORDERS.SYSID AS ORDERNO, s3SALESOUTLETS.CUSTOMERNO AS SHOWROOMNO, "
            s = s & "s3SALESOUTLETS.ACCOUNTNO AS SHOWROOMACCNO, s3SALESOUTLETS.NAME AS SHOWROOMNAME, "
            s = s & "s3SALESOUTLETSADDRESSES.ADDRESS1 AS SHOWROOMADD1, s3SALESOUTLETSADDRESSES.ADDRESS2 AS SHOWROOMADD2, "
            s = s & "s3SALESOUTLETSADDRESSES.ADDRESS3 AS SHOWROOMADD3, s3SALESOUTLETSADDRESSES.ADDRESS4 AS SHOWROOMADD4, "
            s = s & "s3SALESOUTLETSADDRESSES.ADDRESS5 AS SHOWROOMADD5, s3SALESOUTLETSADDRESSES.POSTCODE AS SHOWROOMPCODE, "
            s = s & "s3SALESOUTLETS.SYSID AS OUTLETID "
            s = s & "FROM s3SALESOUTLETSADDRESSES RIGHT OUTER JOIN "
            s = s & "s3SALESOUTLETS ON s3SALESOUTLETSADDRESSES.CUSTOMERID = s3SALESOUTLETS.SYSID RIGHT OUTER JOIN "
            s = s & "s3ORDERS ON s3SALESOUTLETS.SYSID = s3ORDERS.SALESOUTLET "
            s = s & "WHERE(s3ORDERS.SYSID = " & sOrdId & ")"

            rsTemp7.Open(s, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If rsTemp7.RecordCount > 0 Then

                ' This branch runs when there is no outlet, or when the outlet id is exactly
                ' 27060310. The recordset is then reopened on the order's customer and customer
                ' address instead. The query uses the same SHOWROOM* aliases, so the assignments
                ' below read either result unchanged.
                If s3GBCode.FixNull(rsTemp7.Fields("OUTLETID").Value) = "" Or s3GBCode.FixNull(rsTemp7.Fields("OUTLETID").Value) = "27060310" Then
                    rsTemp7.Close()
                    s = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.CUSTOMERNO AS SHOWROOMNO, s3CUSTOMER.ACCOUNTNO AS SHOWROOMACCNO, "
                    s = s & "s3CUSTOMER.NAME AS SHOWROOMNAME, s3CUSTOMERADDRESSES.ADDRESS1 AS SHOWROOMADD1, "
                    s = s & "s3CUSTOMERADDRESSES.ADDRESS2 AS SHOWROOMADD2, s3CUSTOMERADDRESSES.ADDRESS3 AS SHOWROOMADD3, "
                    s = s & "s3CUSTOMERADDRESSES.ADDRESS4 AS SHOWROOMADD4, s3CUSTOMERADDRESSES.ADDRESS5 AS SHOWROOMADD5, "
                    s = s & "s3CUSTOMERADDRESSES.POSTCODE AS SHOWROOMPCODE "
                    s = s & "FROM s3CUSTOMERADDRESSES RIGHT OUTER JOIN "
                    s = s & "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
                    s = s & "s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID "
                    s = s & "WHERE(s3ORDERS.SYSID = " & sOrdId & ")"

                    rsTemp7.Open(s, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

                End If

                txtShowroomNo.Text = s3GBCode.FixNull(rsTemp7.Fields("SHOWROOMNO").Value)

                txtShowroomAccNo.Text = s3GBCode.FixNull(rsTemp7.Fields("SHOWROOMACCNO").Value)
                ' The address block is the name and five address lines, each followed by CRLF,
                ' then the postcode with no break after it. Empty parts still leave a blank line.
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsTemp7.Fields("SHOWROOMNAME").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsTemp7.Fields("SHOWROOMADD1").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsTemp7.Fields("SHOWROOMADD2").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsTemp7.Fields("SHOWROOMADD3").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsTemp7.Fields("SHOWROOMADD4").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsTemp7.Fields("SHOWROOMADD5").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsTemp7.Fields("SHOWROOMPCODE").Value)

            End If

            rsTemp7.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Showroom Information.", "Error", False, False)
        End Try

        Try
            ' The main order query gets the salesperson, requested and actual delivery dates,
            ' status, progress, order date, linked order and both note fields. The ISNULL calls on
            ' both note fields make them come back as empty strings rather than DBNull.
            s = "SELECT s3STAFF.FORENAME AS TAKENBYF, s3STAFF.SURNAME AS TAKENBYS, "
            s = s & "s3ORDERINFO.sREQDELDATE AS REQDELDATE, "
            s = s & "s3ORDERINFO.sACTDATE AS ACTDELDATE, ISNULL(s3ORDERINFO.sNOTES,'') AS NOTES, s3ORDERS.SYSID, "
            s = s & "s3ORDERSTATUS.sCODE AS STATUSCODE, s3ORDERSTATUS.sDESCRIPTION AS STATUSDESC, "
            s = s & "s3ORDERPROGRESS.oCODE AS PROGCODE, s3ORDERPROGRESS.oDESCRIPTION AS PROGDESC, s3ORDERS.ORDDATE, "
            s = s & "s3ORDERS.LINKORDER, ISNULL(s3ORDERINFO.sNOTES2,'') AS INTNOTES "

            s = s & "FROM s3ORDERPROGRESS RIGHT OUTER JOIN "
            s = s & "s3ORDERS ON s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS LEFT OUTER JOIN "
            s = s & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN "
            s = s & "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
            s = s & "s3STAFF ON s3ORDERINFO.sSALES = s3STAFF.SYSID "
            s = s & "WHERE(s3ORDERS.SYSID = " & sOrdId & ")"

            rsTemp.Open(s, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If rsTemp.RecordCount > 0 Then

                txtTakenBy.Text = s3GBCode.FixNull(rsTemp.Fields("TAKENBYF").Value) & " " & s3GBCode.FixNull(rsTemp.Fields("TAKENBYS").Value)
                txtOrdDate.Text = s3GBCode.FixNull(rsTemp.Fields("ORDDATE").Value)

                ' The actual delivery date is shown as dd/MM/yyyy when present. The week number is
                ' computed only in that case, and it uses the raw field value rather than the
                ' formatted text.
                If rsTemp.Fields("ACTDELDATE").Value Is DBNull.Value Then
                    txtActDelDate.Text = ""
                Else
                    txtActDelDate.Text = Format(rsTemp.Fields("ACTDELDATE").Value, "dd/MM/yyyy")
                End If

                If txtActDelDate.Text <> "" Then
                    txtActWkNo.Text = s3GBCode.WeekNumber(CDate(rsTemp.Fields("ACTDELDATE").Value))
                End If

                txtOrdStatus.Text = s3GBCode.FixNull(rsTemp.Fields("STATUSCODE").Value) & " (" & s3GBCode.FixNull(rsTemp.Fields("STATUSDESC").Value) & ")"
                txtOrdProgress.Text = s3GBCode.FixNull(rsTemp.Fields("PROGCODE").Value) & " (" & s3GBCode.FixNull(rsTemp.Fields("PROGDESC").Value) & ")"
                ' The same NOTES value fills both txtNotes and txtOrderNotes. Because ISNULL was
                ' applied in the SQL, no FixNull call is needed here.
                txtNotes.Text = rsTemp.Fields("NOTES").Value
                txtOrderNotes.Text = rsTemp.Fields("NOTES").Value
                txtIntOrderNotes.Text = rsTemp.Fields("INTNOTES").Value
                If rsTemp.Fields("LINKORDER").Value Is DBNull.Value Then
                    txtLinkOrder.Text = ""
                Else
                    ' A linked order number is shown with an "SO" prefix, so 5521 appears as
                    ' "SO5521".
                    txtLinkOrder.Text = "SO" & rsTemp.Fields("LINKORDER").Value.ToString
                End If
            End If

            rsTemp.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Main Order Information.", "Error", False, False)
        End Try

        Try
            ' The defaults query filters on s3ORDERINFO.sORDERID, not s3ORDERS. An order without
            ' an info row returns nothing, and the contact, range, carcass and handle boxes keep
            ' their reset values.
            s = "SELECT s3STOCKDESCRIPTION.sOURCODE AS DEFHANDLE, s3COLOURS.cNAME AS DEFCARC, s3COLOURS.cCODE AS DEFCARCCODE, "
            s = s & "s3ORDERINFO.sORDERID, s3RANGES.rRANGENAME AS DEFRANGE, s3STAFF.FORENAME AS CONTACTF, "
            s = s & "s3STAFF.SURNAME AS CONTACTS "
            s = s & "FROM s3ORDERINFO LEFT OUTER JOIN "
            s = s & "s3STAFF ON s3ORDERINFO.sCONTACT = s3STAFF.SYSID LEFT OUTER JOIN "
            s = s & "s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
            s = s & "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID LEFT OUTER JOIN "
            s = s & "s3STOCKDESCRIPTION ON s3ORDERINFO.sDEFHANDLE = s3STOCKDESCRIPTION.sSTOCKID "
            s = s & "WHERE(s3ORDERINFO.sORDERID = " & sOrdId & ")"

            rsTemp4.Open(s, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If rsTemp4.RecordCount > 0 Then
                txtContact.Text = s3GBCode.FixNull(rsTemp4.Fields("CONTACTF").Value) & " " & s3GBCode.FixNull(rsTemp4.Fields("CONTACTS").Value)
                txtDefRange.Text = s3GBCode.FixNull(rsTemp4.Fields("DEFRANGE").Value)
                ' The carcass box is filled only when a colour code exists, in the form "code
                ' (name)".
                If Not rsTemp4.Fields("DEFCARCCODE").Value Is DBNull.Value Then
                    txtDefCarc.Text = rsTemp4.Fields("DEFCARCCODE").Value + " (" + rsTemp4.Fields("DEFCARC").Value + ")"
                End If
                txtDefHandle.Text = s3GBCode.FixNull(rsTemp4.Fields("DEFHANDLE").Value)

            End If

            rsTemp4.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Range/Carcass Information.", "Error", False, False)
        End Try


        Try
            ' The delivery query gets the customer and the delivery address the order points to
            ' through DELADDID.
            s = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.ACCOUNTNO AS CUSTREF, s3CUSTOMER.NAME AS CUSTNAME, "
            s = s & "s3CUSTOMERADDRESSES.ADDRESS1 AS CUSTADD1, s3CUSTOMERADDRESSES.ADDRESS2 AS CUSTADD2, "
            s = s & "s3CUSTOMERADDRESSES.ADDRESS3 AS CUSTADD3, s3CUSTOMERADDRESSES.ADDRESS4 AS CUSTADD4, "
            s = s & "s3CUSTOMERADDRESSES.ADDRESS5 AS CUSTADD5, s3CUSTOMERADDRESSES.POSTCODE AS CUSTPCODE, "
            s = s & "s3CUSTOMERADDRESSES.SYSID "
            s = s & "FROM s3CUSTOMERADDRESSES RIGHT OUTER JOIN "
            s = s & "s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID RIGHT OUTER JOIN "
            s = s & "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID "
            ' The DELIVERY = 'Y' test also drops outer-join rows that have no address. Sorting by
            ' address SYSID descending makes the first row read the highest matching address id.
            s = s & "WHERE(s3ORDERS.SYSID = " & sOrdId & ") AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') "
            s = s & "ORDER BY s3CUSTOMERADDRESSES.SYSID DESC"


            rsTemp3.Open(s, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If rsTemp3.RecordCount > 0 Then
                ' The delivery address id is kept on lblDELADDID alongside the displayed address.
                lblDELADDID.Text = rsTemp3.Fields("SYSID").Value
                txtCustRef.Text = s3GBCode.FixNull(rsTemp3.Fields("CUSTREF").Value)
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsTemp3.Fields("CUSTNAME").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsTemp3.Fields("CUSTADD1").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsTemp3.Fields("CUSTADD2").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsTemp3.Fields("CUSTADD3").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsTemp3.Fields("CUSTADD4").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsTemp3.Fields("CUSTADD5").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsTemp3.Fields("CUSTPCODE").Value)
            End If

            rsTemp3.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Delivery Information.", "Error", False, False)
        End Try

        ' This query lists the order lines with stock, handing, decor, handle, range, carcass,
        ' dimensions and type. The loop below reads grid cells by position: 0 SYSID, 1 STOCKID, 2
        ' Qty, 3 Code, 4 HANDING, 16 TYPECODE and 17 RANGEID. Adding or reordering columns in this
        ' SELECT shifts those indexes.
        s = "SELECT s3ORDERDETAIL.SYSID, s3ORDERDETAIL.sITEM AS STOCKID, ISNULL(s3ORDERDETAIL.sQTY,0) AS Qty, s3STOCKDESCRIPTION_1.sOURCODE AS Code, "
        s = s & "ISNULL(s3ORDERHANDING.hCODE,'') AS HANDING, s3ORDERDECOREND.dCODE AS DECCODE, s3ORDERDECORENDHAND.dCODE AS DECHAND, "
        s = s & "s3STOCKDESCRIPTION.sOURCODE AS HANDLE, s3STOCKDESCRIPTION_1.sSHORTDESC AS Description, s3RANGES.rRANGENAME AS RANGE, "
        s = s & "s3COLOURS.cNAME AS CARCASS, s3STOCKSTRUCTURE.sX AS WIDTH, s3STOCKSTRUCTURE.sY AS HEIGHT, s3STOCKSTRUCTURE.sZ AS DEPTH, "
        s = s & "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED,'False') AS TAGGED, s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, "
        s = s & "s3RANGES.SYSID AS RANGEID, ISNULL(s3ORDERDETAIL.sPONO,'0') AS PONO, ISNULL(s3ORDERDETAIL.sLINENOTES,'') AS [Item Notes] "
        s = s & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
        s = s & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE RIGHT OUTER JOIN "
        s = s & "s3ORDERDETAIL LEFT OUTER JOIN "
        s = s & "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
        s = s & "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
        s = s & "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
        s = s & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        s = s & "s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN "
        s = s & "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN "
        s = s & "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID ON s3STOCKDESCRIPTION_1.sSTOCKID = s3ORDERDETAIL.sITEM "

        ' Lines whose sEXPLODED is 'True' are left out. A null sEXPLODED counts as 'False', so
        ' those lines are included.
        s = s & "WHERE(s3ORDERDETAIL.sORDERID = " & sOrdId & ") AND ISNULL(sEXPLODED,'False')='False' "
        s = s & "ORDER BY SYSID"

        ' The grid data goes through the OleDb connection myOleConnection, not the ADODB
        ' connection used by the queries above.
        myDA = New System.Data.OleDb.OleDbDataAdapter(s, myDad.myOleConnection)
        myDT = New DataTable("Order Items")
        myDA.Fill(myDT)

        dgItems.DataSource = myDT

        myColIndex = 0

        ' The outlet name is the fourth column of the first selected row in lviewFactOrders. bComm
        ' is true only when that text reads "COMMERCIAL" in any letter case.
        lblOutlet.Text = lviewFactOrders.SelectedItems(0).SubItems(3).Text

        If UCase(lblOutlet.Text) = "COMMERCIAL" Then
            bComm = True
        Else
            bComm = False
        End If

        ' The progress panel is centred over dgSuppItems. For example, a grid 800 wide and a panel
        ' 300 wide give Left = 400 - 150 = 250.
        pSingleStat.Left = (dgSuppItems.Width / 2) - (pSingleStat.Width / 2)
        pSingleStat.Top = (dgSuppItems.Height / 2) - (pSingleStat.Height / 2)

        pbSingleStat.Value = 0
        ' The maximum equals the row count and the loop adds exactly one step per row, so the bar
        ' fills to the end on the last row.
        pbSingleStat.Maximum = (dgItems.Rows.Count)
        pSingleStat.Visible = True
        pSingleStat.Refresh()

        ' myColIndex is used here as a row index. Each pass sends the order number, the commercial
        ' flag, iSinglePOType, and the row's SYSID, STOCKID, Qty, HANDING and RANGEID to
        ' GetBoughtInItems.
        For myColIndex = 0 To dgItems.Rows.Count - 1
            ' A row with TYPECODE 14 is skipped when its Code starts with "W"; every other row is
            ' passed on. For example, type 14 with code "W600" is skipped, type 14 with code
            ' "B600" is passed, and type 3 with code "W600" is passed. A null TYPECODE gives ""
            ' and goes to the Else branch.
            If dgItems.Rows(myColIndex).Cells(16).Value.ToString = "14" Then
                If Not Mid(dgItems.Rows(myColIndex).Cells(3).Value.ToString, 1, 1) = "W" Then
                    Call GetBoughtInItems(myOrdNo, bComm, iSinglePOType, dgItems.Rows(myColIndex).Cells(0).Value.ToString, dgItems.Rows(myColIndex).Cells(1).Value, dgItems.Rows(myColIndex).Cells(2).Value, dgItems.Rows(myColIndex).Cells(4).Value.ToString, dgItems.Rows(myColIndex).Cells(17).Value.ToString, False)
                End If
            Else

                Call GetBoughtInItems(myOrdNo, bComm, iSinglePOType, dgItems.Rows(myColIndex).Cells(0).Value.ToString, dgItems.Rows(myColIndex).Cells(1).Value, dgItems.Rows(myColIndex).Cells(2).Value, dgItems.Rows(myColIndex).Cells(4).Value.ToString, dgItems.Rows(myColIndex).Cells(17).Value.ToString, False)

            End If
            pbSingleStat.Value = pbSingleStat.Value + 1
        Next
        pSingleStat.Visible = False

        ' ShowSingleItems and ShowSingleSummary run only after every row has been sent through
        ' GetBoughtInItems.
        Call ShowSingleItems(myOrdNo)

        Call ShowSingleSummary(myOrdNo)


        Cursor.Current = Cursors.Default

        ' If sMsgCodeErr holds any text at this point, it is shown in one large message under a
        ' note that those codes lack supplier information.
        If sMsgCodeErr <> "" Then
            s3GBCode.cMsgBoxBig("Ok", "Cancel", "The Following Codes have some Supplier information Missing and may not show in the list to be Purchased. Please Check." & vbCrLf & vbCrLf & sMsgCodeErr, "Supplier Information Errors")
        End If

    End Sub


End Class
