' Loads one order into the form by running six ADO queries in a fixed sequence against
' myDad.myConnection, each keyed on the same normalised order number. Each query sits in its own
' Try, so a failure shows its own message and the next query still runs. The first five fill text
' boxes with order-type levels, showroom or customer address, main order facts, defaults and
' delivery address. The last walks the order's line items into lviewItems, calling GetSuppCodes
' for each line, then runs SaveTempPo, GroupItems and ShowSummary in that order. The blocks share
' state through the form's controls: the actual delivery date written by the main-order block is
' read again by the item loop, and the selected row of lviewFactOrders decides isinstore.
Imports ADODB
Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the order number as text and fills every detail control for it. A row must be selected
    ''' in lviewFactOrders, because the item block reads from it.
    ''' </summary>
    Private Sub GetOrdDetail(ByVal myOrdNo As String)
        Cursor.Current = Cursors.WaitCursor
        ' ResetTextBoxs runs before any query. Several boxes below are built by appending to their
        ' current Text, so whatever it leaves there becomes the start of the new text.
        ResetTextBoxs()

        ' Val reads the leading numeric part and CStr turns it back into text, so " 00123" becomes
        ' "123", "123abc" becomes "123", and "abc" or an empty string becomes "0". That result is
        ' what goes into every WHERE clause below.
        myOrdNo = CStr(Val(myOrdNo))

        Dim myStr As String = ""
        Dim rsOrdLevel As New Recordset
        Dim rsCustomer As New Recordset
        Dim rsMainOrd As New Recordset
        Dim rsCarc As New Recordset
        Dim rsDelAdd As New Recordset
        Dim rsItems As New Recordset

        Try
            ' Joins the order-type row to its seven level descriptions and two reason rows.
            ' s3ORDERS is the preserved side of the RIGHT join, so an existing order still returns
            ' a row when it has no order-type row, with the other columns null.
            myStr = "SELECT s3ORDERTYPELEVEL1.lDESC AS LEVEL1, s3ORDERTYPELEVEL2.lDESC AS LEVEL2, s3ORDERTYPELEVEL3.lDESC AS LEVEL3, "
            myStr = myStr & "s3ORDERTYPELEVEL4.lDESC AS LEVEL4, s3ORDERTYPELEVEL5.lDESC AS LEVEL5, s3ORDERTYPELEVEL6.lDESC AS LEVEL6, "
            myStr = myStr & "s3ORDERTYPELEVEL7.lDESC AS LEVEL7, s3ORDERS.SYSID AS ORDERNO, s3ORDERFOCREASONS.fCODE AS FOCCODE1, "
            myStr = myStr & "s3ORDERFOCREASONS.lDESC AS FOCDESC1, s3ORDERFOCREASONS_1.fCODE AS FOCCODE2, "
            myStr = myStr & "s3ORDERFOCREASONS_1.lDESC AS FOCDESC2 "
            myStr = myStr & "FROM s3ORDERTYPE LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERFOCREASONS AS s3ORDERFOCREASONS_1 ON s3ORDERTYPE.sReason2 = s3ORDERFOCREASONS_1.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERFOCREASONS ON s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID RIGHT OUTER JOIN "
            myStr = myStr & "s3ORDERS ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERTYPELEVEL7 ON s3ORDERTYPE.sLEVEL7 = s3ORDERTYPELEVEL7.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERTYPELEVEL6 ON s3ORDERTYPE.sLEVEL6 = s3ORDERTYPELEVEL6.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERTYPELEVEL5 ON s3ORDERTYPE.sLEVEL5 = s3ORDERTYPELEVEL5.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERTYPELEVEL2 ON s3ORDERTYPE.sLEVEL2 = s3ORDERTYPELEVEL2.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID "
            myStr = myStr & "WHERE(s3ORDERS.SYSID = " & myOrdNo & ")"

            ' A keyset cursor gives a real RecordCount for the > 0 test; only the first row is
            ' read.
            rsOrdLevel.Open(myStr, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsOrdLevel.RecordCount > 0 Then
                ' Builds text such as "1.A 2.B 3.C 4.D 5.E 6.F 7.G", separated by spaces with none
                ' after level 7, and appends it to the box's existing text.
                txtOrderLevels.Text = txtOrderLevels.Text + "1." + rsOrdLevel.Fields("LEVEL1").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "2." + rsOrdLevel.Fields("LEVEL2").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "3." + rsOrdLevel.Fields("LEVEL3").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "4." + rsOrdLevel.Fields("LEVEL4").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "5." + rsOrdLevel.Fields("LEVEL5").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "6." + rsOrdLevel.Fields("LEVEL6").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "7." + rsOrdLevel.Fields("LEVEL7").Value

                ' Each box shows the code, one space, then the description, so code X1 with
                ' description Y gives "X1 Y".
                txtFOC1.Text = rsOrdLevel.Fields("FOCCODE1").Value + " " + rsOrdLevel.Fields("FOCDESC1").Value
                txtFOC2.Text = rsOrdLevel.Fields("FOCCODE2").Value + " " + rsOrdLevel.Fields("FOCDESC2").Value
            End If
            rsOrdLevel.Close()
        Catch ex As Exception
            ' Any failure in this block only shows this message. Exit Try then leaves the block
            ' and the showroom query still runs, and the same holds for the later blocks.
            cMsgBoxOK("Ok", "Error Retrieving the Order Level Information.", "Error", False, False)
            Exit Try
        End Try

        Try
            ' Reads outlet details through s3ORDERS.SALESOUTLET. The SHOWROOM* aliases are reused
            ' by the fallback query below, so the same assignments read either result.
            myStr = "SELECT s3ORDERS.SYSID AS ORDERNO, s3SALESOUTLETS.CUSTOMERNO AS SHOWROOMNO, "
            myStr = myStr & "s3SALESOUTLETS.ACCOUNTNO AS SHOWROOMACCNO, s3SALESOUTLETS.NAME AS SHOWROOMNAME, "
            myStr = myStr & "s3SALESOUTLETSADDRESSES.ADDRESS1 AS SHOWROOMADD1, s3SALESOUTLETSADDRESSES.ADDRESS2 AS SHOWROOMADD2, "
            myStr = myStr & "s3SALESOUTLETSADDRESSES.ADDRESS3 AS SHOWROOMADD3, s3SALESOUTLETSADDRESSES.ADDRESS4 AS SHOWROOMADD4, "
            myStr = myStr & "s3SALESOUTLETSADDRESSES.ADDRESS5 AS SHOWROOMADD5, s3SALESOUTLETSADDRESSES.POSTCODE AS SHOWROOMPCODE, "
            myStr = myStr & "s3SALESOUTLETS.SYSID AS OUTLETID "
            myStr = myStr & "FROM s3SALESOUTLETSADDRESSES RIGHT OUTER JOIN "
            myStr = myStr & "s3SALESOUTLETS ON s3SALESOUTLETSADDRESSES.CUSTOMERID = s3SALESOUTLETS.SYSID RIGHT OUTER JOIN "
            myStr = myStr & "s3ORDERS ON s3SALESOUTLETS.SYSID = s3ORDERS.SALESOUTLET "
            myStr = myStr & "WHERE(s3ORDERS.SYSID = " & myOrdNo & ")"

            rsCustomer.Open(myStr, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsCustomer.RecordCount > 0 Then
                ' Falls back to the order's own customer through s3ORDERS.CUSTID when the outlet
                ' id is empty after FixNull or equals the fixed id tested here. The outlet
                ' recordset is closed first because the same object is reopened with the new SQL.
                If s3GBCode.FixNull(rsCustomer.Fields("OUTLETID").Value) = "" Or s3GBCode.FixNull(rsCustomer.Fields("OUTLETID").Value) = "27060310" Then
                    rsCustomer.Close()

                    myStr = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.CUSTOMERNO AS SHOWROOMNO, s3CUSTOMER.ACCOUNTNO AS SHOWROOMACCNO, "
                    myStr = myStr & "s3CUSTOMER.NAME AS SHOWROOMNAME, s3CUSTOMERADDRESSES.ADDRESS1 AS SHOWROOMADD1, "
                    myStr = myStr & "s3CUSTOMERADDRESSES.ADDRESS2 AS SHOWROOMADD2, s3CUSTOMERADDRESSES.ADDRESS3 AS SHOWROOMADD3, "
                    myStr = myStr & "s3CUSTOMERADDRESSES.ADDRESS4 AS SHOWROOMADD4, s3CUSTOMERADDRESSES.ADDRESS5 AS SHOWROOMADD5, "
                    myStr = myStr & "s3CUSTOMERADDRESSES.POSTCODE AS SHOWROOMPCODE "
                    myStr = myStr & "FROM s3CUSTOMERADDRESSES RIGHT OUTER JOIN "
                    myStr = myStr & "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
                    myStr = myStr & "s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID "
                    myStr = myStr & "WHERE(s3ORDERS.SYSID = " & myOrdNo & ")"

                    rsCustomer.Open(myStr, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                End If
                ' Runs for either source. The address box gets the name, five address lines and
                ' the postcode, each followed by a new line except the postcode.
                txtShowroomNo.Text = s3GBCode.FixNull(rsCustomer.Fields("SHOWROOMNO").Value)
                txtShowroomAccNo.Text = s3GBCode.FixNull(rsCustomer.Fields("SHOWROOMACCNO").Value)
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsCustomer.Fields("SHOWROOMNAME").Value) & vbNewLine
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsCustomer.Fields("SHOWROOMADD1").Value) & vbNewLine
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsCustomer.Fields("SHOWROOMADD2").Value) & vbNewLine
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsCustomer.Fields("SHOWROOMADD3").Value) & vbNewLine
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsCustomer.Fields("SHOWROOMADD4").Value) & vbNewLine
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsCustomer.Fields("SHOWROOMADD5").Value) & vbNewLine
                txtShowroomAdd.Text = txtShowroomAdd.Text & s3GBCode.FixNull(rsCustomer.Fields("SHOWROOMPCODE").Value)
            End If
            ' Closes whichever query is open at this point, the outlet one or the customer one.
            rsCustomer.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Showroom Information.", "Error", False, False)
            Exit Try
        End Try

        Try
            ' Joins the main order row to its status, progress, info row and the staff member in
            ' sSALES. The LEFT joins keep the order row when any of these is missing, leaving
            ' their columns null.
            myStr = "SELECT s3STAFF.FORENAME AS TAKENBYF, s3STAFF.SURNAME AS TAKENBYS, "
            myStr = myStr & "s3ORDERINFO.sREQDELDATE AS REQDELDATE, "
            myStr = myStr & "s3ORDERINFO.sACTDATE AS ACTDELDATE, s3ORDERINFO.sNOTES AS NOTES, s3ORDERS.SYSID, "
            myStr = myStr & "s3ORDERSTATUS.sCODE AS STATUSCODE, s3ORDERSTATUS.sDESCRIPTION AS STATUSDESC, "
            myStr = myStr & "s3ORDERPROGRESS.oCODE AS PROGCODE, s3ORDERPROGRESS.oDESCRIPTION AS PROGDESC, s3ORDERS.ORDDATE, "
            myStr = myStr & "s3ORDERS.LINKORDER "
            myStr = myStr & "FROM s3ORDERPROGRESS RIGHT OUTER JOIN "
            myStr = myStr & "s3ORDERS ON s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
            myStr = myStr & "s3STAFF ON s3ORDERINFO.sSALES = s3STAFF.SYSID "
            myStr = myStr & "WHERE(s3ORDERS.SYSID = " & myOrdNo & ")"

            rsMainOrd.Open(myStr, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsMainOrd.RecordCount > 0 Then
                txtTakenBy.Text = s3GBCode.FixNull(rsMainOrd.Fields("TAKENBYF").Value) & " " & s3GBCode.FixNull(rsMainOrd.Fields("TAKENBYS").Value)
                txtOrdDate.Text = s3GBCode.FixNull(rsMainOrd.Fields("ORDDATE").Value)
                ' DBNull is tested before Format, so an order without an actual date leaves the
                ' box empty; a date is shown as two-digit day, two-digit month and four-digit
                ' year.
                If rsMainOrd.Fields("ACTDELDATE").Value Is DBNull.Value Then
                    txtActDelDate.Text = ""
                Else
                    txtActDelDate.Text = Format(rsMainOrd.Fields("ACTDELDATE").Value, "dd/MM/yyyy")
                End If
                ' WeekNumber is called only when the box above was filled, so it always gets a
                ' real date. The item loop reads this box again and puts today's date in it when
                ' it is still empty.
                If txtActDelDate.Text <> "" Then
                    txtActWkNo.Text = WeekNumber(rsMainOrd.Fields("ACTDELDATE").Value)
                End If
                ' Shows the code followed by the description in brackets, so code 3 with
                ' description X gives "3 (X)".
                txtOrdStatus.Text = s3GBCode.FixNull(rsMainOrd.Fields("STATUSCODE").Value) & " (" & s3GBCode.FixNull(rsMainOrd.Fields("STATUSDESC").Value) & ")"
                txtOrdProgress.Text = s3GBCode.FixNull(rsMainOrd.Fields("PROGCODE").Value) & " (" & s3GBCode.FixNull(rsMainOrd.Fields("PROGDESC").Value) & ")"
                txtNotes.Text = s3GBCode.FixNull(rsMainOrd.Fields("NOTES").Value)
                ' A linked order number gets the prefix "SO", so 456 gives "SO456"; a null leaves
                ' the box empty.
                If rsMainOrd.Fields("LINKORDER").Value Is DBNull.Value Then
                    txtLinkOrder.Text = ""
                Else
                    txtLinkOrder.Text = "SO" & rsMainOrd.Fields("LINKORDER").Value.ToString
                End If
            End If
            rsMainOrd.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Main Order Information.", "Error", False, False)
            Exit Try
        End Try

        Try
            ' Keyed on s3ORDERINFO.sORDERID rather than s3ORDERS, so an order with no info row
            ' returns nothing and these boxes keep their current text.
            myStr = "SELECT s3STOCKDESCRIPTION.sOURCODE AS DEFHANDLE, s3COLOURS.cNAME AS DEFCARC, s3COLOURS.cCODE AS DEFCARCCODE, "
            myStr = myStr & "s3ORDERINFO.sORDERID, s3RANGES.rRANGENAME AS DEFRANGE, s3STAFF.FORENAME AS CONTACTF, "
            myStr = myStr & "s3STAFF.SURNAME AS CONTACTS "
            myStr = myStr & "FROM s3ORDERINFO LEFT OUTER JOIN "
            myStr = myStr & "s3STAFF ON s3ORDERINFO.sCONTACT = s3STAFF.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3STOCKDESCRIPTION ON s3ORDERINFO.sDEFHANDLE = s3STOCKDESCRIPTION.sSTOCKID "
            myStr = myStr & "WHERE(s3ORDERINFO.sORDERID = " & myOrdNo & ")"

            rsCarc.Open(myStr, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsCarc.RecordCount > 0 Then
                txtContact.Text = s3GBCode.FixNull(rsCarc.Fields("CONTACTF").Value) & " " & s3GBCode.FixNull(rsCarc.Fields("CONTACTS").Value)
                txtDefRange.Text = s3GBCode.FixNull(rsCarc.Fields("DEFRANGE").Value)
                ' Only the code is tested for null; when it is null, txtDefCarc is not written at
                ' all.
                If Not (rsCarc.Fields("DEFCARCCODE").Value Is DBNull.Value) Then
                    txtDefCarc.Text = rsCarc.Fields("DEFCARCCODE").Value + " (" + rsCarc.Fields("DEFCARC").Value + ")"
                End If
                txtDefHandle.Text = s3GBCode.FixNull(rsCarc.Fields("DEFHANDLE").Value)
            End If
            rsCarc.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Range/Carcass Information.", "Error", False, False)
            Exit Try
        End Try

        Try
            ' Reads the delivery address through s3ORDERS.DELADDID. The DELIVERY = 'Y' test on the
            ' address table drops rows where no delivery-flagged address matched, so such an order
            ' returns no rows.
            myStr = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.ACCOUNTNO AS CUSTREF, s3CUSTOMER.NAME AS CUSTNAME, "
            myStr = myStr & "s3CUSTOMERADDRESSES.ADDRESS1 AS CUSTADD1, s3CUSTOMERADDRESSES.ADDRESS2 AS CUSTADD2, "
            myStr = myStr & "s3CUSTOMERADDRESSES.ADDRESS3 AS CUSTADD3, s3CUSTOMERADDRESSES.ADDRESS4 AS CUSTADD4, "
            myStr = myStr & "s3CUSTOMERADDRESSES.ADDRESS5 AS CUSTADD5, s3CUSTOMERADDRESSES.POSTCODE AS CUSTPCODE, "
            myStr = myStr & "s3CUSTOMERADDRESSES.SYSID "
            myStr = myStr & "FROM s3CUSTOMERADDRESSES RIGHT OUTER JOIN "
            myStr = myStr & "s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID RIGHT OUTER JOIN "
            myStr = myStr & "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID "
            myStr = myStr & "WHERE(s3ORDERS.SYSID = " & myOrdNo & ") AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') "
            ' Descending SYSID puts the highest address id first. Only the first row is read
            ' below, so that row wins when several come back.
            myStr = myStr & "ORDER BY s3CUSTOMERADDRESSES.SYSID DESC"


            rsDelAdd.Open(myStr, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsDelAdd.RecordCount > 0 Then
                txtCustRef.Text = s3GBCode.FixNull(rsDelAdd.Fields("CUSTREF").Value)
                ' Uses the same layout as the showroom box: name, five lines and postcode,
                ' appended to the existing text.
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsDelAdd.Fields("CUSTNAME").Value) & vbNewLine
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsDelAdd.Fields("CUSTADD1").Value) & vbNewLine
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsDelAdd.Fields("CUSTADD2").Value) & vbNewLine
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsDelAdd.Fields("CUSTADD3").Value) & vbNewLine
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsDelAdd.Fields("CUSTADD4").Value) & vbNewLine
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsDelAdd.Fields("CUSTADD5").Value) & vbNewLine
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rsDelAdd.Fields("CUSTPCODE").Value)
            End If
            rsDelAdd.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Delivery Information.", "Error", False, False)
            Exit Try
        End Try

        Try
            ' Returns one row per order line. ISNULL supplies defaults of '' for HANDING, 'False'
            ' for TAGGED and '0' for PONO. The final ON clause joins the line to its own stock
            ' description through the alias s3STOCKDESCRIPTION_1, while the unaliased
            ' s3STOCKDESCRIPTION is the handle's description.
            myStr = "SELECT s3ORDERDETAIL.SYSID, s3ORDERDETAIL.sITEM AS STOCKID, s3ORDERDETAIL.sQTY AS QTY, s3STOCKDESCRIPTION_1.sOURCODE AS CODE, "
            myStr = myStr & "ISNULL(s3ORDERHANDING.hCODE,'') AS HANDING, s3ORDERDECOREND.dCODE AS DECCODE, s3ORDERDECORENDHAND.dCODE AS DECHAND, "
            myStr = myStr & "s3STOCKDESCRIPTION.sOURCODE AS HANDLE, s3STOCKDESCRIPTION_1.sSHORTDESC AS ITEMDESC, s3RANGES.rRANGENAME AS RANGE, "
            myStr = myStr & "s3COLOURS.cNAME AS CARCASS, s3STOCKSTRUCTURE.sX AS WIDTH, s3STOCKSTRUCTURE.sY AS HEIGHT, s3STOCKSTRUCTURE.sZ AS DEPTH, "
            myStr = myStr & "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED,'False') AS TAGGED, s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, "
            myStr = myStr & "s3RANGES.SYSID AS RANGEID, ISNULL(s3ORDERDETAIL.sPONO,'0') AS PONO "
            myStr = myStr & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
            myStr = myStr & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE RIGHT OUTER JOIN "
            myStr = myStr & "s3ORDERDETAIL LEFT OUTER JOIN "
            myStr = myStr & "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
            myStr = myStr & "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN "
            myStr = myStr & "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID ON s3STOCKDESCRIPTION_1.sSTOCKID = s3ORDERDETAIL.sITEM "
            ' Lines with sEXPLODED 'True' are left out. A null sEXPLODED counts as 'False', so
            ' that line is kept.
            myStr = myStr & "WHERE(s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND ISNULL(sEXPLODED,'False')='False' "

            ' Only MoveFirst, MoveNext and the BOF/EOF flags are used on this recordset; its
            ' RecordCount is never read.
            rsItems.Open(myStr, myDad.myConnection, CursorTypeEnum.adOpenDynamic)
            ' Column 3 of the selected lviewFactOrders row is shown here and tested again below.
            ' With nothing selected, SelectedItems(0) throws and the outer Catch reports it.
            lblOutlet.Text = lviewFactOrders.SelectedItems(0).SubItems(3).Text

            ' All three lists are emptied so that lines from a previously loaded order do not
            ' remain.
            lviewItems.Items.Clear()
            lviewSuppItems.Items.Clear()
            lviewSummary.Items.Clear()

            Dim stockid As Long
            Dim quantity As Integer
            Dim rangeid As Long

            Dim errcount As Integer = 0
            Dim itemcount As Integer = 0
            Dim isinstore As Boolean = False
            Dim allgroupedlines As Boolean

            Try
                ' MoveFirst throws on an empty recordset and the bare Catch swallows it. An order
                ' with no unexploded lines still reaches SaveTempPo, GroupItems and ShowSummary
                ' with empty lists. An error outside the inner Try, such as CInt on a null QTY,
                ' goes to the outer Catch, and no saving, grouping or summary step runs.
                rsItems.MoveFirst()
                Dim rsTemp As New Recordset
                rsItems.MoveFirst()
                ' Only the exact text "Commercial" sets isinstore. The value is fixed before the
                ' loop and passed to GetSuppCodes, SaveTempPo and ShowSummary.
                If lviewFactOrders.SelectedItems(0).SubItems(3).Text = "Commercial" Then
                    isinstore = True
                Else
                    isinstore = False
                End If
                Do Until rsItems.EOF = True
                    Dim lvitm As ListViewItem

                    ' FixNullInt is applied to the two ids, but QTY goes straight through CInt.
                    stockid = FixNullInt(rsItems.Fields("STOCKID").Value)
                    rangeid = FixNullInt(rsItems.Fields("RANGEID").Value)
                    quantity = CInt(rsItems.Fields("QTY").Value)

                    ' Each lviewItems row holds quantity, code, description, stock id, detail
                    ' SYSID and range id. For example, a quantity of 3 of stock 1001 in range 7
                    ' gives "3", the code, the description, "1001", the line's SYSID and "7".
                    lvitm = New ListViewItem(CStr(quantity))
                    lvitm.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("CODE").Value))
                    lvitm.SubItems.Add(s3GBCode.FixNull(rsItems.Fields("ITEMDESC").Value))
                    lvitm.SubItems.Add(CStr(stockid))
                    lvitm.SubItems.Add(rsItems.Fields("SYSID").Value)
                    lvitm.SubItems.Add(CStr(rangeid))
                    lviewItems.Items.AddRange(New ListViewItem() {lvitm})

                    ' When the order has no actual delivery date, the first line processed writes
                    ' today's date into the visible box. Later lines then see that text, so every
                    ' GetSuppCodes call gets the same date string.
                    If txtActDelDate.Text = "" Then
                        txtActDelDate.Text = Format(Now(), "dd/MM/yyyy")
                    End If

                    ' Each line has its own Try. A failing line shows a message naming its CODE,
                    ' and the loop still moves on to MoveNext.
                    Try
                        GetSuppCodes(quantity, stockid, rangeid, txtActDelDate.Text, isinstore, rsItems.Fields("SYSID").Value, rsItems.Fields("HANDING").Value, rsItems.Fields("PONO").Value)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "An Error has occurred in getting the Supplier Code Information for a " + rsItems.Fields("CODE").Value + "", "Error ERRSUPPO1", False, False)
                    End Try

                    rsItems.MoveNext()
                Loop
            Catch When rsItems.BOF AndAlso rsItems.EOF
            End Try
            rsItems.Close()

            ' SaveTempPo runs first, then GroupItems, whose Boolean result is handed to
            ' ShowSummary, in that order.
            SaveTempPo(isinstore)

            allgroupedlines = GroupItems()
            ShowSummary(allgroupedlines, isinstore)

        Catch ex As Exception
            ' The error may arise before or after the Close above, so the state is checked before
            ' closing again.
            If rsItems.State = ObjectStateEnum.adStateOpen Then rsItems.Close()
            ' ex.ToString puts the full exception text, including the stack trace, into the
            ' message.
            cMsgBoxBig("Ok", "Cancel", "Error Retrieving the Item Information. " & ex.ToString, "Error")
            Exit Try
        End Try

        ' Every block handles its own errors, so the cursor is restored however the queries turned
        ' out.
        Cursor.Current = Cursors.Default

        ' sMsgCodeErr is not reset in this method, so any text it holds at this point is listed
        ' here in a single message.
        If sMsgCodeErr <> "" Then
            cMsgBoxBig("Ok", "Cancel", "The Following Codes have some Supplier information Missing and may not show in the list to be Purchased. Please Check." & vbNewLine & vbNewLine & sMsgCodeErr, "Supplier Information Errors")
        End If
    End Sub

End Class
