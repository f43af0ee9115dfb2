' Fills the order detail view of frmFactOrders2 for one order by running six SQL queries through
' ADO recordsets on myDad.myConnection and copying the results into text boxes and the lviewItems
' list. GetOrdDetail is the single entry point. It calls ResetTextBoxs and turns the order number
' into a numeric literal or NULL. It then works through the order type levels, invoice address,
' sales outlet, main order info, default range and carcass, delivery address and finally the line
' items. Each query sits in its own Try block, so a failure shows a message through cMsgBoxOK and
' the later sections still load; only the first row of each recordset is read, except for the line
' items, which are all listed.
Imports System.Data.SqlClient
Imports System.Resources
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ADODB

Partial Public Class frmFactOrders2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the order number as text and returns nothing; the result is the state of the form's
    ''' controls. Several boxes are built by appending to their current text, so they start from
    ''' whatever ResetTextBoxs leaves in them, and that call must stay ahead of every query.
    ''' </summary>
    Private Sub GetOrdDetail(ByVal myOrdNo As String)
        ResetTextBoxs()
        Dim sSQLCmd As String = ""
        ' rsCustDetails serves both the invoice address and the delivery address queries, so the
        ' invoice section must close it before the delivery section opens it again.
        Dim rsOrderLevels As New ADODB.Recordset
        Dim rsCustDetails As New ADODB.Recordset
        Dim rsOutletDetails As New ADODB.Recordset
        Dim rsMainDetails As New ADODB.Recordset
        Dim rsRangeDetails As New ADODB.Recordset
        Dim rsARAProc As New ADODB.Recordset
        Dim lngOrdNo As Long
        ' Only text that parses as a Long is spliced into the SQL. Anything else, such as "12a",
        ' becomes the literal NULL, giving WHERE(s3ORDERS.SYSID = NULL), which under SQL's usual
        ' null comparison matches no row. Every section then finds RecordCount 0 and leaves its
        ' controls as they were.
        If Not Long.TryParse(myOrdNo, lngOrdNo) Then myOrdNo = "NULL"
        'Get The Order Level information
        Try
            ' s3ORDERS comes in by RIGHT OUTER JOIN, so the order row is returned even without an
            ' s3ORDERTYPE row; the seven level tables and both reason tables (the second aliased
            ' s3ORDERFOCREASONS_1) are LEFT OUTER JOINs, each on its own s3ORDERTYPE column.
            sSQLCmd = "SELECT s3ORDERTYPELEVEL1.lDESC AS LEVEL1, s3ORDERTYPELEVEL2.lDESC AS LEVEL2, s3ORDERTYPELEVEL3.lDESC AS LEVEL3, "
            sSQLCmd = sSQLCmd & "s3ORDERTYPELEVEL4.lDESC AS LEVEL4, s3ORDERTYPELEVEL5.lDESC AS LEVEL5, s3ORDERTYPELEVEL6.lDESC AS LEVEL6, "
            sSQLCmd = sSQLCmd & "s3ORDERTYPELEVEL7.lDESC AS LEVEL7, s3ORDERS.SYSID AS ORDERNO, s3ORDERFOCREASONS.fCODE AS FOCCODE1, "
            sSQLCmd = sSQLCmd & "s3ORDERFOCREASONS.lDESC AS FOCDESC1, s3ORDERFOCREASONS_1.fCODE AS FOCCODE2, "
            sSQLCmd = sSQLCmd & "s3ORDERFOCREASONS_1.lDESC AS FOCDESC2 "
            sSQLCmd = sSQLCmd & "FROM s3ORDERTYPE LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERFOCREASONS AS s3ORDERFOCREASONS_1 ON s3ORDERTYPE.sReason2 = s3ORDERFOCREASONS_1.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERFOCREASONS ON s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID RIGHT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERS ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERTYPELEVEL7 ON s3ORDERTYPE.sLEVEL7 = s3ORDERTYPELEVEL7.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERTYPELEVEL6 ON s3ORDERTYPE.sLEVEL6 = s3ORDERTYPELEVEL6.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERTYPELEVEL5 ON s3ORDERTYPE.sLEVEL5 = s3ORDERTYPELEVEL5.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERTYPELEVEL2 ON s3ORDERTYPE.sLEVEL2 = s3ORDERTYPELEVEL2.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID "
            sSQLCmd = sSQLCmd & "WHERE(s3ORDERS.SYSID = " & myOrdNo & ")"

            rsOrderLevels.Open(sSQLCmd, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Produces one line such as "1.A 2.B 3.C 4.D 5.E 6.F 7.G", with a space between
            ' entries and none after level 7; unlike later sections these values are used without
            ' FixNull.
            If rsOrderLevels.RecordCount > 0 Then
                txtOrderLevels.Text = txtOrderLevels.Text + "1." + rsOrderLevels.Fields("LEVEL1").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "2." + rsOrderLevels.Fields("LEVEL2").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "3." + rsOrderLevels.Fields("LEVEL3").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "4." + rsOrderLevels.Fields("LEVEL4").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "5." + rsOrderLevels.Fields("LEVEL5").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "6." + rsOrderLevels.Fields("LEVEL6").Value + " "
                txtOrderLevels.Text = txtOrderLevels.Text + "7." + rsOrderLevels.Fields("LEVEL7").Value
                ' The two FOC boxes pair a reason code with its description, separated by a space:
                ' reason 1 comes through sReason1 and reason 2 through sReason2 of s3ORDERTYPE.
                txtFOC1.Text = rsOrderLevels.Fields("FOCCODE1").Value + " " + rsOrderLevels.Fields("FOCDESC1").Value
                txtFOC2.Text = rsOrderLevels.Fields("FOCCODE2").Value + " " + rsOrderLevels.Fields("FOCDESC2").Value
            End If
            rsOrderLevels.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Order Level Information.", "Error", False, False)
        End Try

        'Get all the customer's main details
        Try
            ' The INVOICE = 'Y' test in the WHERE drops the rows that the outer joins keep without
            ' an address, so an order whose customer has no invoice address leaves these boxes
            ' unchanged; with several invoice addresses only the first row returned is shown.
            sSQLCmd = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.CUSTOMERNO, s3CUSTOMER.ACCOUNTNO, s3CUSTOMER.NAME, s3CUSTOMERADDRESSES.ADDRESS1, s3CUSTOMERADDRESSES.ADDRESS2, s3CUSTOMERADDRESSES.ADDRESS3, s3CUSTOMERADDRESSES.ADDRESS4, s3CUSTOMERADDRESSES.ADDRESS5, s3CUSTOMERADDRESSES.POSTCODE, s3CUSTOMERADDRESSES.INVOICE, s3CUSTOMERADDRESSES.DELIVERY, s3CUSTOMERADDRESSES.HEADOFFICE FROM s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID WHERE (s3ORDERS.SYSID = " & myOrdNo & ") AND (s3CUSTOMERADDRESSES.INVOICE = 'Y')"
            rsCustDetails.Open(sSQLCmd, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsCustDetails.RecordCount > 0 Then
                ' The customer's number and account go into the txtShowroom boxes. The address is
                ' appended as seven CRLF-separated lines (name, five address lines, postcode),
                ' with no break after the postcode and FixNull applied to each value.
                txtShowroomNo.Text = FixNull(rsCustDetails.Fields("CUSTOMERNO").Value)
                txtShowroomAccNo.Text = FixNull(rsCustDetails.Fields("ACCOUNTNO").Value)
                'Now the address details
                txtShowroomAdd.Text = txtShowroomAdd.Text & FixNull(rsCustDetails.Fields("NAME").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & FixNull(rsCustDetails.Fields("ADDRESS1").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & FixNull(rsCustDetails.Fields("ADDRESS2").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & FixNull(rsCustDetails.Fields("ADDRESS3").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & FixNull(rsCustDetails.Fields("ADDRESS4").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & FixNull(rsCustDetails.Fields("ADDRESS5").Value) & vbCrLf
                txtShowroomAdd.Text = txtShowroomAdd.Text & FixNull(rsCustDetails.Fields("POSTCODE").Value)
            End If
            rsCustDetails.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Customer Information.", "Error", False, False)
        End Try

        'Get all the showroom's main details
        Try
            ' The outlet is found through s3ORDERS.SALESOUTLET; the query also returns number,
            ' account, address and ID columns, but only SHOWROOMNAME is copied to the form.
            sSQLCmd = "SELECT s3ORDERS.SYSID AS ORDERNO, s3SALESOUTLETS.CUSTOMERNO AS SHOWROOMNO, "
            sSQLCmd = sSQLCmd & "s3SALESOUTLETS.ACCOUNTNO AS SHOWROOMACCNO, s3SALESOUTLETS.NAME AS SHOWROOMNAME, "
            sSQLCmd = sSQLCmd & "s3SALESOUTLETSADDRESSES.ADDRESS1 AS SHOWROOMADD1, s3SALESOUTLETSADDRESSES.ADDRESS2 AS SHOWROOMADD2, "
            sSQLCmd = sSQLCmd & "s3SALESOUTLETSADDRESSES.ADDRESS3 AS SHOWROOMADD3, s3SALESOUTLETSADDRESSES.ADDRESS4 AS SHOWROOMADD4, "
            sSQLCmd = sSQLCmd & "s3SALESOUTLETSADDRESSES.ADDRESS5 AS SHOWROOMADD5, s3SALESOUTLETSADDRESSES.POSTCODE AS SHOWROOMPCODE, "
            sSQLCmd = sSQLCmd & "s3SALESOUTLETS.SYSID AS OUTLETID "
            sSQLCmd = sSQLCmd & "FROM s3SALESOUTLETSADDRESSES RIGHT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3SALESOUTLETS ON s3SALESOUTLETSADDRESSES.CUSTOMERID = s3SALESOUTLETS.SYSID RIGHT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERS ON s3SALESOUTLETS.SYSID = s3ORDERS.SALESOUTLET "
            sSQLCmd = sSQLCmd & "WHERE(s3ORDERS.SYSID = " & myOrdNo & ")"
            rsOutletDetails.Open(sSQLCmd, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsOutletDetails.RecordCount > 0 Then
                txtOutlet.Text = FixNull(rsOutletDetails.Fields("SHOWROOMNAME").Value)
            End If
            rsOutletDetails.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Showroom Information.", "Error", False, False)
        End Try

        'Get all the order's main details
        Try
            ' Joins the order to its progress, status and info rows, and to the s3STAFF member
            ' held in s3ORDERINFO.sSALES.
            sSQLCmd = "SELECT s3STAFF.FORENAME AS TAKENBYF, s3STAFF.SURNAME AS TAKENBYS, "
            sSQLCmd = sSQLCmd & "s3ORDERINFO.sREQDELDATE AS REQDELDATE, s3ORDERINFO.sCUSTREF AS CUSTREF, "
            sSQLCmd = sSQLCmd & "s3ORDERINFO.sACTDATE AS ACTDELDATE, s3ORDERINFO.sNOTES AS NOTES, s3ORDERS.SYSID, "
            sSQLCmd = sSQLCmd & "s3ORDERSTATUS.sCODE AS STATUSCODE, s3ORDERSTATUS.sDESCRIPTION AS STATUSDESC, "
            sSQLCmd = sSQLCmd & "s3ORDERPROGRESS.oCODE AS PROGCODE, s3ORDERPROGRESS.oDESCRIPTION AS PROGDESC, s3ORDERS.ORDDATE, "
            sSQLCmd = sSQLCmd & "s3ORDERS.LINKORDER "
            sSQLCmd = sSQLCmd & "FROM s3ORDERPROGRESS RIGHT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERS ON s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3STAFF ON s3ORDERINFO.sSALES = s3STAFF.SYSID "
            sSQLCmd = sSQLCmd & "WHERE(s3ORDERS.SYSID = " & myOrdNo & ")"
            rsMainDetails.Open(sSQLCmd, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Names join forename and surname with a space, so a missing staff record shows a
            ' single space; status and progress read as code then description in brackets, e.g.
            ' code A with description B gives "A (B)".
            If rsMainDetails.RecordCount > 0 Then
                txtTakenBy.Text = FixNull(rsMainDetails.Fields("TAKENBYF").Value) & " " & FixNull(rsMainDetails.Fields("TAKENBYS").Value)
                txtOrdDate.Text = FixNull(rsMainDetails.Fields("ORDDATE").Value)
                ' A null actual delivery date blanks the date box, and txtActWkNo is then not
                ' assigned. Otherwise the date is shown as two-digit day, two-digit month and
                ' four-digit year separated by slashes, and that non-empty text is the signal to
                ' compute the week number from the same raw value.
                If rsMainDetails.Fields("ACTDELDATE").Value Is DBNull.Value Then
                    txtActDelDate.Text = ""
                Else
                    txtActDelDate.Text = Format(rsMainDetails.Fields("ACTDELDATE").Value, "dd/MM/yyyy")
                End If
                If txtActDelDate.Text <> "" Then
                    txtActWkNo.Text = WeekNumber(CDate(rsMainDetails.Fields("ACTDELDATE").Value))
                End If
                txtCustRef.Text = FixNull(rsMainDetails.Fields("CUSTREF").Value)
                txtOrdStatus.Text = FixNull(rsMainDetails.Fields("STATUSCODE").Value) & " (" & FixNull(rsMainDetails.Fields("STATUSDESC").Value) & ")"
                txtOrdProgress.Text = FixNull(rsMainDetails.Fields("PROGCODE").Value) & " (" & FixNull(rsMainDetails.Fields("PROGDESC").Value) & ")"
                txtNotes.Text = FixNull(rsMainDetails.Fields("NOTES").Value)
                ' Linked order numbers are shown with an "SO" prefix, so a LINKORDER of 1234
                ' displays as "SO1234"; a null shows nothing.
                If rsMainDetails.Fields("LINKORDER").Value Is DBNull.Value Then
                    txtLinkOrder.Text = ""
                Else
                    txtLinkOrder.Text = "SO" & rsMainDetails.Fields("LINKORDER").Value.ToString
                End If
            End If
            rsMainDetails.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Main Order Information.", "Error", False, False)
        End Try

        'Get all the range/carcass/handle details for the order
        Try
            ' Filters on s3ORDERINFO.sORDERID, so an order without an s3ORDERINFO row fills none
            ' of these boxes. s3STOCKDESCRIPTION is joined twice: on sDEFDRAWER for DRAWER, and
            ' aliased _1 on sDEFHANDLE for DEFHANDLE. s3STAFF here comes through sCONTACT, not
            ' sSALES as in the previous section.
            sSQLCmd = "SELECT s3STOCKDESCRIPTION_1.sOURCODE AS DEFHANDLE, s3COLOURS.cNAME AS DEFCARC, s3COLOURS.cCODE AS DEFCARCCODE, "
            sSQLCmd = sSQLCmd & "s3ORDERINFO.sORDERID, s3RANGES.rRANGENAME AS DEFRANGE, s3STAFF.FORENAME AS CONTACTF, "
            sSQLCmd = sSQLCmd & "s3STAFF.SURNAME AS CONTACTS, s3STOCKDESCRIPTION.sOURCODE AS DRAWER "
            sSQLCmd = sSQLCmd & "FROM s3ORDERINFO LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3STOCKDESCRIPTION ON s3ORDERINFO.sDEFDRAWER = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3STAFF ON s3ORDERINFO.sCONTACT = s3STAFF.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3ORDERINFO.sDEFHANDLE = s3STOCKDESCRIPTION_1.sSTOCKID "
            sSQLCmd = sSQLCmd & "WHERE(s3ORDERINFO.sORDERID = " & myOrdNo & ")"
            rsRangeDetails.Open(sSQLCmd, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsRangeDetails.RecordCount > 0 Then
                txtContact.Text = FixNull(rsRangeDetails.Fields("CONTACTF").Value) & " " & FixNull(rsRangeDetails.Fields("CONTACTS").Value)
                txtDefRange.Text = FixNull(rsRangeDetails.Fields("DEFRANGE").Value)
                ' The carcass box is written only when a colour code exists, as code then name in
                ' brackets; with no code it keeps its earlier text.
                If Not rsRangeDetails.Fields("DEFCARCCODE").Value Is DBNull.Value Then
                    txtDefCarc.Text = rsRangeDetails.Fields("DEFCARCCODE").Value + " (" + rsRangeDetails.Fields("DEFCARC").Value + ")"
                End If
                txtDefDrwHandle.Text = ""
                txtDefHandle.Text = FixNull(rsRangeDetails.Fields("DEFHANDLE").Value)
                txtDefDrwHandle.Text = FixNull(rsRangeDetails.Fields("DRAWER").Value)
            End If
            rsRangeDetails.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Range/Carcass Information.", "Error", False, False)
        End Try

        'Get all the delivery information for the order
        Try
            ' Picks the address named by s3ORDERS.DELADDID and requires DELIVERY = 'Y', so a
            ' delivery address not flagged for delivery shows no text. Rows are sorted by address
            ' SYSID descending and only the first is read; the layout matches the invoice address
            ' block, appended into txtDelName.
            sSQLCmd = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.ACCOUNTNO AS CUSTREF, s3CUSTOMER.NAME AS CUSTNAME, "
            sSQLCmd = sSQLCmd & "s3CUSTOMERADDRESSES.ADDRESS1 AS CUSTADD1, s3CUSTOMERADDRESSES.ADDRESS2 AS CUSTADD2, "
            sSQLCmd = sSQLCmd & "s3CUSTOMERADDRESSES.ADDRESS3 AS CUSTADD3, s3CUSTOMERADDRESSES.ADDRESS4 AS CUSTADD4, "
            sSQLCmd = sSQLCmd & "s3CUSTOMERADDRESSES.ADDRESS5 AS CUSTADD5, s3CUSTOMERADDRESSES.POSTCODE AS CUSTPCODE, "
            sSQLCmd = sSQLCmd & "s3CUSTOMERADDRESSES.SYSID "
            sSQLCmd = sSQLCmd & "FROM s3CUSTOMERADDRESSES LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID "
            sSQLCmd = sSQLCmd & "WHERE(s3ORDERS.SYSID = " & myOrdNo & ") AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') "
            sSQLCmd = sSQLCmd & "ORDER BY s3CUSTOMERADDRESSES.SYSID DESC"
            rsCustDetails.Open(sSQLCmd, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsCustDetails.RecordCount > 0 Then
                txtDelName.Text = txtDelName.Text & FixNull(rsCustDetails.Fields("CUSTNAME").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & FixNull(rsCustDetails.Fields("CUSTADD1").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & FixNull(rsCustDetails.Fields("CUSTADD2").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & FixNull(rsCustDetails.Fields("CUSTADD3").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & FixNull(rsCustDetails.Fields("CUSTADD4").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & FixNull(rsCustDetails.Fields("CUSTADD5").Value) & vbCrLf
                txtDelName.Text = txtDelName.Text & FixNull(rsCustDetails.Fields("CUSTPCODE").Value)
            End If
            rsCustDetails.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Delivery Information.", "Error", False, False)
        End Try

        'Get all the line item information for the order
        Try
            ' Lists every line of the order whose sEXPLODED is not true, with a null sEXPLODED
            ' counted as 'False'. s3STOCKDESCRIPTION appears three times: _1 on sITEM for code,
            ' description, tag, made-in and stock type; _2 on sHANDLE for the handle; and the
            ' unaliased copy on sDRAWER for the drawer. The nested "ON ... ON" joins attach
            ' handing and stock type while keeping detail rows that have neither.
            sSQLCmd = "SELECT s3ORDERDETAIL.SYSID, s3ORDERDETAIL.sITEM AS STOCKID, s3ORDERDETAIL.sQTY AS QTY, s3STOCKDESCRIPTION_1.sOURCODE AS CODE, "
            sSQLCmd = sSQLCmd & "s3ORDERHANDING.hCODE AS HANDING, s3ORDERDECOREND.dCODE AS DECCODE, s3ORDERDECORENDHAND.dCODE AS DECHAND, "
            sSQLCmd = sSQLCmd & "s3STOCKDESCRIPTION_2.sOURCODE AS HANDLE, s3STOCKDESCRIPTION_1.sSHORTDESC AS ITEMDESC, s3RANGES.rRANGENAME AS RANGE, "
            sSQLCmd = sSQLCmd & "s3COLOURS.cNAME AS CARCASS, s3STOCKSTRUCTURE.sX AS WIDTH, s3STOCKSTRUCTURE.sY AS HEIGHT, s3STOCKSTRUCTURE.sZ AS DEPTH, "
            sSQLCmd = sSQLCmd & "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED, 'False') AS TAGGED, s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, "
            sSQLCmd = sSQLCmd & "CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, s3STOCKDESCRIPTION.sOURCODE AS DRAWER,"
            sSQLCmd = sSQLCmd & "s3ORDERDETAIL.sLENGTH,s3ORDERDETAIL.sWIDTH "
            sSQLCmd = sSQLCmd & "FROM s3ORDERHANDING RIGHT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERDETAIL LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sDRAWER = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_2 ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION_2.sSTOCKID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID ON "
            sSQLCmd = sSQLCmd & "s3ORDERHANDING.SYSID = s3ORDERDETAIL.sHANDING LEFT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3STOCKTYPES RIGHT OUTER JOIN "
            sSQLCmd = sSQLCmd & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE ON "
            sSQLCmd = sSQLCmd & "s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID "
            sSQLCmd = sSQLCmd & "WHERE(s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND ISNULL(sEXPLODED,'False')='False' "
            ' Tagged lines come first, then lines ordered by stock type code as an integer (the
            ' CAST makes 2 sort before 10), then MADEIN descending, then item code; the list shows
            ' rows in this order.
            sSQLCmd = sSQLCmd & "ORDER BY s3ORDERDETAIL.sORDERID, TAGGED DESC, TYPECODE, MADEIN DESC, CODE"
            rsARAProc.Open(sSQLCmd, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ' The list is cleared before the RecordCount check, so an order with no lines, or an
            ' unparsable order number, leaves it empty rather than holding the previous order's
            ' items.
            lviewItems.Items.Clear()
            If rsARAProc.RecordCount > 0 Then
                rsARAProc.MoveFirst()
                Dim myRow As System.Windows.Forms.ListViewItem
                Dim clsRowBack As System.Drawing.Color
                Dim clsFont As System.Drawing.Font
                Dim shtQty As Short
                Dim clsShade As System.Drawing.Color

                'Loop through the recordset and add all the records
                For i As Short = 1 To rsARAProc.RecordCount
                    ' Default styling is dark red on misty rose with no font set. A tagged line
                    ' turns black and a line whose MADEIN is not true by FixNullBool turns blue,
                    ' both taking txtNotes' font; the MADEIN test runs second, so a tagged line
                    ' that is not made in shows blue.
                    clsShade = Color.DarkRed
                    clsRowBack = Color.MistyRose
                    clsFont = Nothing
                    ' QTY is held in a Short, so a quantity outside -32768 to 32767 raises an
                    ' error that ends the loop through the catch; the Short then becomes the first
                    ' column's text.
                    shtQty = rsARAProc.Fields("QTY").Value
                    If rsARAProc.Fields("TAGGED").Value = True Then
                        clsShade = Color.Black
                        clsFont = txtNotes.Font
                    End If
                    If Not FixNullBool(rsARAProc.Fields("MADEIN").Value) Then
                        clsShade = Color.Blue
                        clsFont = txtNotes.Font
                    End If
                    ' The subitem order fixes the column positions: quantity, stock ID, code,
                    ' handing, decor code, decor hand, handle, description, range, carcass, three
                    ' dimension columns, tagged, detail SYSID and drawer.
                    myRow = New System.Windows.Forms.ListViewItem(shtQty)
                    myRow.SubItems.Add(rsARAProc.Fields("STOCKID").Value)
                    myRow.SubItems.Add(FixNull(rsARAProc.Fields("CODE").Value))
                    myRow.SubItems.Add(FixNull(rsARAProc.Fields("HANDING").Value))
                    myRow.SubItems.Add(FixNull(rsARAProc.Fields("DECCODE").Value))
                    myRow.SubItems.Add(FixNull(rsARAProc.Fields("DECHAND").Value))
                    myRow.SubItems.Add(FixNull(rsARAProc.Fields("HANDLE").Value))
                    myRow.SubItems.Add(FixNull(rsARAProc.Fields("ITEMDESC").Value))
                    myRow.SubItems.Add(FixNull(rsARAProc.Fields("RANGE").Value))
                    myRow.SubItems.Add(FixNull(rsARAProc.Fields("CARCASS").Value))

                    'If this looks like a doorbox pack show it in litres!
                    If FixNullInt(rsARAProc.Fields("sLENGTH").Value) <= 0 Then
                        ' The first dimension column uses the line's own sLENGTH, as stored, when
                        ' it is above zero; otherwise it uses the structure WIDTH, divided by 1000
                        ' when the type code is 14. For example, sLENGTH 0 with type 14 and WIDTH
                        ' 2500 shows 2.5, while sLENGTH 800 shows 800 whatever the type.
                        If FixNullInt(rsARAProc.Fields("TYPECODE").Value) = 14 Then
                            myRow.SubItems.Add(FixNull(rsARAProc.Fields("WIDTH").Value) / 1000)
                        Else
                            myRow.SubItems.Add(FixNull(rsARAProc.Fields("WIDTH").Value))
                        End If
                    Else
                        myRow.SubItems.Add(FixNull(rsARAProc.Fields("sLENGTH").Value))
                    End If

                    ' Height has no per-line override and follows only the type-14 rule, e.g.
                    ' HEIGHT 720 shows 0.72 for type 14 and 720 otherwise.
                    If FixNullInt(rsARAProc.Fields("TYPECODE").Value) = 14 Then
                        myRow.SubItems.Add(FixNull(rsARAProc.Fields("HEIGHT").Value) / 1000)
                    Else
                        myRow.SubItems.Add(FixNull(rsARAProc.Fields("HEIGHT").Value))
                    End If
                    ' The third column mirrors the first: a positive sWIDTH on the line replaces
                    ' the structure DEPTH, which is otherwise divided by 1000 only for type 14.
                    If FixNullInt(rsARAProc.Fields("sWIDTH").Value) <= 0 Then
                        If FixNullInt(rsARAProc.Fields("TYPECODE").Value) = 14 Then
                            myRow.SubItems.Add(FixNull(rsARAProc.Fields("DEPTH").Value) / 1000)
                        Else
                            myRow.SubItems.Add(FixNull(rsARAProc.Fields("DEPTH").Value))
                        End If
                    Else
                        myRow.SubItems.Add(FixNull(rsARAProc.Fields("sWIDTH").Value))
                    End If
                    ' TAGGED and SYSID go in without FixNull; SYSID ties each list row back to its
                    ' s3ORDERDETAIL record.
                    myRow.SubItems.Add(rsARAProc.Fields("TAGGED").Value)
                    myRow.SubItems.Add(rsARAProc.Fields("SYSID").Value)
                    myRow.SubItems.Add(FixNull(rsARAProc.Fields("DRAWER").Value))
                    myRow.ForeColor = clsShade
                    myRow.BackColor = clsRowBack
                    myRow.Font = clsFont
                    ' The loop runs RecordCount times and calls MoveNext once per pass after the
                    ' row is added, so the pass count and the cursor position stay in step from
                    ' the MoveFirst above.
                    lviewItems.Items.AddRange(New System.Windows.Forms.ListViewItem() {myRow})

                    'Move to the next row of data
                    rsARAProc.MoveNext()
                Next
            End If
            rsARAProc.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Item Information.", "Error", False, False)
        End Try

    End Sub

End Class
