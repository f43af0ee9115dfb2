' Loads header details for the order numbered in lblOrderNo into text boxes, shows a box's items
' in a grid, moves ticked order lines into a box, and prints two documents per box. GetDelStuff
' runs four queries through OpenForOrder, each bound to lblOrderNo.Text and each in its own Try,
' so one failing query does not stop the others. Choosing an entry in lbBoxes takes the box ID
' from the entry's text and fills GridBoxItems through PopulateBox. UpdateBox works on the box
' selected in TreeListDoors and needs CheckPacked to pass; it inserts s3FOBOM rows for ticked
' GridViewItems lines whose type fits the box, then refreshes both grids. btnPrint_Click fills
' GridTemp through PopTempGrid, choosing the query form with IsSpecialBox, and sets GlblBoxID for
' each box before printing through PrintDocumentOnPrintPageFromDLL and
' PrintDocumentOnPrintPageFromDLL2.
Imports System.Drawing.Printing


Partial Public Class frmBoxColl
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The text boxes are cleared first so that values from an earlier order do not remain when a
    ''' query returns no row or fails.
    ''' </summary>
    Private Sub GetDelStuff()
        txtActDelDate.Text = ""
        txtActWkNo.Text = ""
        txtCustName.Text = ""
        txtCustRef.Text = ""
        txtDelName.Text = ""
        txtOrdDate.Text = ""
        txtShowroomNo.Text = ""

        Dim strSQL As String = ""
        Dim rstCustomer As New ADODB.Recordset
        Dim rstOrder As New ADODB.Recordset
        Dim rstOrderTypes As New ADODB.Recordset
        Dim rstDeliveryDetails As New ADODB.Recordset
        Dim rstItems As New ADODB.Recordset
        Dim rstVendor As New ADODB.Recordset

        '--------------Customer---------------
        Try


            ' The invoice filter in the WHERE clause also drops the outer-joined rows that have no
            ' address, so a customer with no invoice address gives no row and both fields stay
            ' blank; with several invoice addresses only the first row returned is used.
            strSQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.CUSTOMERNO, s3CUSTOMER.ACCOUNTNO, s3CUSTOMER.NAME, s3CUSTOMERADDRESSES.ADDRESS1, s3CUSTOMERADDRESSES.ADDRESS2, "
            strSQL += "s3CUSTOMERADDRESSES.ADDRESS3, s3CUSTOMERADDRESSES.ADDRESS4, s3CUSTOMERADDRESSES.ADDRESS5, s3CUSTOMERADDRESSES.POSTCODE, s3CUSTOMERADDRESSES.INVOICE, "
            strSQL += "s3CUSTOMERADDRESSES.DELIVERY, s3CUSTOMERADDRESSES.HEADOFFICE FROM s3CUSTOMERADDRESSES RIGHT OUTER JOIN "
            strSQL += "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
            strSQL += "s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID "
            strSQL += "WHERE (s3ORDERS.SYSID = ?) AND (s3CUSTOMERADDRESSES.INVOICE = 'Y')"

            ' OpenForOrder binds the single ? to lblOrderNo.Text, so every query passed to it must
            ' hold exactly one placeholder.
            OpenForOrder(rstCustomer, strSQL)
            If rstCustomer.RecordCount > 0 Then
                txtShowroomNo.Text = s3GBCode.FixNull(rstCustomer.Fields("CUSTOMERNO").Value)
                txtCustName.Text = s3GBCode.FixNull(rstCustomer.Fields("NAME").Value)

            End If
            rstCustomer.Close()

        Catch myex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Customer Information.", "Error", False, False)
        End Try

        '--------------Main Order-------------
        Try
            ' Every other table is outer-joined to s3ORDERS, so an order with no info, status,
            ' progress or staff record still returns one row with nulls in those columns.
            strSQL = "SELECT s3STAFF.FORENAME AS TAKENBYF, s3STAFF.SURNAME AS TAKENBYS, "
            strSQL += "s3ORDERINFO.sREQDELDATE AS REQDELDATE, s3ORDERINFO.sCUSTREF AS CUSTREF, "
            strSQL += "s3ORDERINFO.sACTDATE AS ACTDELDATE, s3ORDERINFO.sNOTES AS NOTES, s3ORDERS.SYSID, "
            strSQL += "s3ORDERSTATUS.sCODE AS STATUSCODE, s3ORDERSTATUS.sDESCRIPTION AS STATUSDESC, "
            strSQL += "s3ORDERPROGRESS.oCODE AS PROGCODE, s3ORDERPROGRESS.oDESCRIPTION AS PROGDESC, s3ORDERS.ORDDATE "
            strSQL += "FROM s3ORDERPROGRESS RIGHT OUTER JOIN "
            strSQL += "s3ORDERS ON s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS LEFT OUTER JOIN "
            strSQL += "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN "
            strSQL += "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
            strSQL += "s3STAFF ON s3ORDERINFO.sSALES = s3STAFF.SYSID "
            strSQL += "WHERE(s3ORDERS.SYSID = ?)"

            OpenForOrder(rstOrder, strSQL)
            If rstOrder.RecordCount > 0 Then
                txtOrdDate.Text = s3GBCode.FixNull(rstOrder.Fields("ORDDATE").Value)

                ' A null delivery date must be caught here, because both Format and the CDate call
                ' below would fail on DBNull.
                If rstOrder.Fields("ACTDELDATE").Value Is DBNull.Value Then
                    txtActDelDate.Text = ""
                Else
                    txtActDelDate.Text = Format(rstOrder.Fields("ACTDELDATE").Value, "dd/MM/yyyy")
                End If
                ' The week number is taken from the raw field value, not from the formatted text,
                ' and only when a date was present.
                If txtActDelDate.Text <> "" Then
                    txtActWkNo.Text = CStr(s3GBCode.WeekNumber(CDate(rstOrder.Fields("ACTDELDATE").Value)))
                End If
                txtCustRef.Text = s3GBCode.FixNull(rstOrder.Fields("CUSTREF").Value)

            End If
            rstOrder.Close()


        Catch myex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Main Order Information.", "Error", False, False)
        End Try

        '--------------Vendor/Range/Handle/Carcass---------------
        Try


            ' Every join is a LEFT join from s3ORDERINFO, so a row comes back whenever the order
            ' has an info record, even if its default range, carcass, handle or contact is unset.
            strSQL = "SELECT s3STOCKDESCRIPTION.sOURCODE AS DEFHANDLE, s3COLOURS.cNAME AS DEFCARC, s3COLOURS.cCODE AS DEFCARCCODE, "
            strSQL += "s3ORDERINFO.sORDERID, s3RANGES.rRANGENAME AS DEFRANGE, s3STAFF.FORENAME AS CONTACTF, "
            strSQL += "s3STAFF.SURNAME AS CONTACTS "
            strSQL += "FROM s3ORDERINFO LEFT OUTER JOIN "
            strSQL += "s3STAFF ON s3ORDERINFO.sCONTACT = s3STAFF.SYSID LEFT OUTER JOIN "
            strSQL += "s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
            strSQL += "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID LEFT OUTER JOIN "
            strSQL += "s3STOCKDESCRIPTION ON s3ORDERINFO.sDEFHANDLE = s3STOCKDESCRIPTION.sSTOCKID "
            strSQL += "WHERE(s3ORDERINFO.sORDERID = ?)"

            OpenForOrder(rstVendor, strSQL)
            If rstVendor.RecordCount > 0 Then
                If Not rstVendor.Fields("DEFCARCCODE").Value Is DBNull.Value Then
                End If
            End If
            rstVendor.Close()

        Catch myex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Range/Carcass Information.", "Error", False, False)
        End Try


        Try
            ' The address comes through s3ORDERS.DELADDID and must be flagged for delivery;
            ' because of the descending sort, the row with the highest address SYSID is read
            ' first.
            strSQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.ACCOUNTNO AS CUSTREF, s3CUSTOMER.NAME AS CUSTNAME, "
            strSQL += "s3CUSTOMERADDRESSES.ADDRESS1 AS CUSTADD1, s3CUSTOMERADDRESSES.ADDRESS2 AS CUSTADD2, "
            strSQL += "s3CUSTOMERADDRESSES.ADDRESS3 AS CUSTADD3, s3CUSTOMERADDRESSES.ADDRESS4 AS CUSTADD4, "
            strSQL += "s3CUSTOMERADDRESSES.ADDRESS5 AS CUSTADD5, s3CUSTOMERADDRESSES.POSTCODE AS CUSTPCODE, "
            strSQL += "s3CUSTOMERADDRESSES.SYSID "
            strSQL += "FROM s3CUSTOMERADDRESSES LEFT OUTER JOIN "
            strSQL += "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
            strSQL += "s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID "
            strSQL += "WHERE(s3ORDERS.SYSID = ?)  AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') "
            strSQL += "ORDER BY s3CUSTOMERADDRESSES.SYSID DESC"

            ' rstCustomer is reused here, which works only because it was closed after the
            ' customer query above.
            OpenForOrder(rstCustomer, strSQL)
            If rstCustomer.RecordCount > 0 Then
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rstCustomer.Fields("CUSTADD1").Value) & ","
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rstCustomer.Fields("CUSTADD2").Value) & ","
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rstCustomer.Fields("CUSTADD3").Value) & ","
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rstCustomer.Fields("CUSTADD4").Value) & ","
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rstCustomer.Fields("CUSTADD5").Value) & ","
                txtDelName.Text = txtDelName.Text & s3GBCode.FixNull(rstCustomer.Fields("CUSTPCODE").Value)
            End If
            rstCustomer.Close()
        Catch myex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Delivery Information.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens rst on a text command over myDad.myConnection, bound to one input parameter that holds
    ''' the order number. Because rst is an object reference, the caller's recordset is the one
    ''' opened, and the caller must close it.
    ''' </summary>
    Private Sub OpenForOrder(ByVal rst As ADODB.Recordset, ByVal strSQL As String)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = myDad.myConnection
        cmd.CommandText = strSQL
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        ' Math.Max keeps the declared parameter size at 1 or more, so an empty order number still
        ' gives the parameter a positive size.
        cmd.Parameters.Append(cmd.CreateParameter("ORDERNO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(lblOrderNo.Text)), lblOrderNo.Text))
        ' A keyset cursor is asked for so that the callers can test RecordCount before reading the
        ' first row.
        rst.Open(cmd, Type.Missing, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
    End Sub

    Private Sub lbBoxes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbBoxes.SelectedIndexChanged
        Dim myBoxID As String

        If lbBoxes.SelectedIndices.Count > 0 Then

            Try
                ' Takes the text that starts two characters after the first colon, skipping the
                ' colon and the character after it. For "Box: 1234" the colon is at 4, so the text
                ' starts at 6 and the length is 9 − 4 = 5; Mid stops at the end of the string and
                ' returns "1234". Text with no colon starts at 2 and loses only its first
                ' character.
                myBoxID = Mid(CStr(lbBoxes.SelectedItems(0)), (InStr(CStr(lbBoxes.SelectedItems(0)), ":") + 2), Len(lbBoxes.SelectedItems(0)) - InStr(CStr(lbBoxes.SelectedItems(0)), ":"))

                ' The barcode data is set before the grid is loaded, so it changes even when
                ' PopulateBox fails.
                Barcode2.DataToEncode = myBoxID
                Call PopulateBox(myBoxID)
            Catch ex As Exception
            End Try
            ' Any error above is swallowed, and the three buttons are still enabled whenever an
            ' entry is selected.
            btnUpdate.Enabled = True
            btnRemoveItems.Enabled = True
            btnPrint.Enabled = True
        Else
            btnUpdate.Enabled = False
            btnRemoveItems.Enabled = False
            btnPrint.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Fills GridBoxItems with the order lines held in box BoxToGet, plus a leading Tick column of
    ''' booleans that the user can edit.
    ''' </summary>
    Private Sub PopulateBox(ByVal BoxToGet As String)
        Dim col As DataColumn = New DataColumn("Tick")
        Dim MyColumn As String
        col.DataType = GetType(System.Boolean)
        col.DefaultValue = False


        ' Because the joins are inner joins, a line whose item, carcass colour or range has no
        ' matching row is left out. A null bMISSING reads as 'False' in MISS.
        Dim myColl As String = "SELECT s3ORDERDETAIL.SYSID AS ID,s3FOBOM.SYSID as FOID, s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], s3COLOURS.cNAME AS Colour, s3RANGES.rRANGENAME AS Range, s3ORDERDETAIL.sQTY as Qty ,ISNULL(bMISSING,'False') as MISS FROM s3FOBOM INNER JOIN s3ORDERDETAIL ON s3ORDERDETAIL.SYSID=s3FOBOM.ORDLINEID  INNER JOIN s3STOCKDESCRIPTION ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM INNER JOIN  s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN  s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID where s3FOBOM.FOCOLLID=? ORDER BY s3FOBOM.SYSID"


        Dim myOleDbDataAdapter As OleDb.OleDbDataAdapter

        Dim colItemsTable As DataTable

        Dim RowNum As Integer
        Try
            myOleDbDataAdapter = New OleDb.OleDbDataAdapter(myColl, myDad.myOleConnection)
            ' OleDb binds parameters by position to the ? marks, so the name given here is not
            ' used to match them.
            myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@FOCOLLID", BoxToGet)

            colItemsTable = New DataTable("Items")

            RowNum = 0
            ' The Tick column is added before Fill, so it becomes column 0 and the query's columns
            ' follow it; new rows take False from its default value.
            colItemsTable.Columns.Add(col)

            myOleDbDataAdapter.Fill(colItemsTable)
            GridBoxItems.DataSource = colItemsTable
            GridViewBoxItems.Columns("ID").Visible = False
            GridViewBoxItems.Columns("FOID").Visible = False
            GridViewBoxItems.Columns("Tick").Width = 40
            ' These indexes depend on that order: 0 Tick, 1 ID, 2 FOID, 3 Code, 4 Desc, 5 Colour,
            ' 6 Range, 7 Qty, 8 MISS. Adding a column to the SELECT or moving one shifts the
            ' widths onto other columns.
            GridViewBoxItems.Columns(4).Width = 120  'desc
            GridViewBoxItems.Columns(5).Width = 85   'Colour
            GridViewBoxItems.Columns(6).Width = 90   'range
            GridViewBoxItems.Columns(7).Width = 40   'qty


            GridViewBoxItems.Columns("MISS").Visible = False

            ' The loop variable runs over columns, not rows. Only the column whose Name equals
            ' colTick stays editable, so the tick box is the only cell a user can change.
            For RowNum = 0 To GridViewBoxItems.Columns.Count - 1
                MyColumn = GridViewBoxItems.Columns(RowNum).Name
                If GridViewBoxItems.Columns(RowNum).Name = "colTick" Then
                    GridViewBoxItems.Columns(RowNum).OptionsColumn.AllowEdit = True
                Else
                    GridViewBoxItems.Columns(RowNum).OptionsColumn.AllowEdit = False
                End If
            Next RowNum


        Catch ex As Exception
            ' An error whose text contains "BOF or EOF" just empties the grid; any other error
            ' shows the support message and leaves the grid as it was.
            If (InStr(ex.ToString, "BOF or EOF") < 1) Then
                s3GBCode.cMsgBoxOK("OK", "On error occured! Contact Support Quote 0X0876754521", "Error on populate box", True, True)
            Else
                ClearGrid(GridBoxItems)
            End If

        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' False means the ticked lines are packed into the box rather than recorded as missing.
        Call UpdateBox(False)
    End Sub

    ''' <summary>
    ''' Adds each ticked GridViewItems row to the box selected in TreeListDoors, writing bMissing
    ''' into the new s3FOBOM row, and sets the order line's progress to missing or packed. It does
    ''' nothing unless CheckPacked passes.
    ''' </summary>
    Private Sub UpdateBox(ByVal bMissing As Boolean)
        Dim BoxID As String
        Dim BoxType As String
        Dim corowno As Integer
        Dim cmdBoxUpdate As OleDb.OleDbCommand
        Dim bAllOk As Boolean
        Dim myType As String
        Dim myBoxTypeLng As Long
        Dim myBoxType As String
        Dim AllItems As String
        Dim NewBomID As String
        Dim myQ As String

        If TreeListDoors.Selection.Count > 0 Then
            BoxID = CStr(TreeListDoors.Selection(0).Tag)

            If CheckPacked(BoxID) = True Then
                cmdBoxUpdate = New OleDb.OleDbCommand
                corowno = 0
                AllItems = ""
                bAllOk = True
                For corowno = 0 To GridViewItems.RowCount - 1
                    ' Each row is handled on its own, so an error on one ticked row does not undo
                    ' the rows that were added before it.
                    If GridViewItems.GetRowCellValue(corowno, "Tick") = True Then
                        ' The box type is looked up again for every ticked row, although BoxID
                        ' does not change inside the loop.
                        myBoxTypeLng = s3GBCode.GetID("SYSFOCOLLTYPES", "s3FOCOLL", "SYSID=" & BoxID, myDad)
                        myBoxType = myBoxTypeLng.ToString
                        BoxType = s3GBCode.GetText("sBOXPRODTYPES", "agFOCOLLTYPES", "SYSFOCOLLTYPES=" & myBoxType, myDad)
                        ' mySelRow is a form-level field, so it keeps the last ticked row index
                        ' after the loop ends.
                        mySelRow = corowno
                        AllItems = GridViewItems.GetRowCellValue(mySelRow, "ID").ToString

                        myType = CStr(GridViewItems.GetRowCellValue(corowno, "Type"))

                        ' The test is a case-insensitive containment test, not an equality test: a
                        ' box type text of "AB" accepts row types "A", "b" and "AB". A row whose
                        ' Type is empty matches any box, because InStr returns the start position
                        ' when the searched-for string is empty.
                        If InStr(BoxType, CStr(GridViewItems.GetRowCellValue(corowno, "Type")), CompareMethod.Text) > 0 Then
                            'add the item
                            myBoxTypeLng = s3GBCode.GetNewSeed(myDad)
                            NewBomID = myBoxTypeLng.ToString
                            myQ = "INSERT INTO s3FOBOM (SYSID,FOCOLLID,ORDLINEID,bMISSING) VALUES (" & NewBomID & ",?,?,'" & bMissing.ToString & "')"
                            cmdBoxUpdate.Connection = myDad.myOleConnection
                            cmdBoxUpdate.CommandText = myQ
                            ' The same command object is reused for every row and every statement,
                            ' so its parameters must be cleared before each new set is added.
                            cmdBoxUpdate.Parameters.Clear()
                            cmdBoxUpdate.Parameters.AddWithValue("@FOCOLLID", BoxID)
                            cmdBoxUpdate.Parameters.AddWithValue("@ORDLINEID", AllItems)
                            Try
                                ' An insert failure is reported, and the line is left with its
                                ' status, as it is not in the box; the loop goes on to the next.
                                cmdBoxUpdate.ExecuteScalar()
                            Catch ex As Exception
                                s3GBCode.cMsgBoxOK("OK", "On error occured! Contact Support Quote 0x38353698", "Error on Box Update", True, True)
                                Continue For
                            End Try

                            'update detail record
                            Try
                                ' This step runs only after the insert has succeeded. If it fails,
                                ' the error is shown but the s3FOBOM row stays in place while the
                                ' line keeps its old progress.
                                If bMissing = True Then
                                    s3GBCode.GetUserForAlert("MISSBOXITEM", myDad, "Box Collated item marked as missing on SO" & lblOrderNo.Text & ". " & GridViewItems.GetRowCellValue(mySelRow, "Code").ToString & " in " & GridViewItems.GetRowCellValue(mySelRow, "Range").ToString & ".")
                                    cmdBoxUpdate.CommandText = "UPDATE s3ORDERDETAIL set sDETPROG =" & s3GBCode.cnstMISSING & " WHERE SYSID=?"
                                    cmdBoxUpdate.Parameters.Clear()
                                    cmdBoxUpdate.Parameters.AddWithValue("@SYSID", AllItems)
                                    cmdBoxUpdate.ExecuteScalar()
                                Else
                                    cmdBoxUpdate.CommandText = "UPDATE s3ORDERDETAIL set sDETPROG =" & s3GBCode.cnstPACKED & " WHERE SYSID=?"
                                    cmdBoxUpdate.Parameters.Clear()
                                    cmdBoxUpdate.Parameters.AddWithValue("@SYSID", AllItems)
                                    cmdBoxUpdate.ExecuteScalar()
                                End If
                            Catch ex As Exception
                                s3GBCode.cMsgBoxOK("Ok", "Error setting Item Status.", "Error", True, True)
                            End Try

                        Else
                            ' A type mismatch skips the row and is reported only once, after the
                            ' loop.
                            bAllOk = False

                        End If

                    End If

                Next corowno

                ' Both grids are refreshed after all the rows have been handled, so the ticked
                ' lines are shown in their new places.
                Call PopulateBox(BoxID)
                Call PopulateDetail(lblOrderNo.Text)
                If bAllOk = False Then
                    s3GBCode.cMsgBoxOK("Ok", "1 or more Items were not added to the Box as their Product Types do not match the Type of Box being added to.", "Item Type Problem", False, False)
                End If
            Else
                ' CheckPacked passes only when the box's status equals cnstPACKED, so any other
                ' status, or a box that does not exist, ends up here.
                s3GBCode.cMsgBoxOK("OK", "Cannot update a box when it is In Bay/Awaiting Delivery or Delivered.", "Cannot Update Box", True, True)
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "Cannot update a box without a valid box selected.", "Error on Box Update", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Counts s3FOCOLL rows with this SYSID whose status is cnstPACKED. Any error is swallowed and
    ''' gives False, so a database failure blocks the update just as a wrong status does.
    ''' </summary>
    Private Function CheckPacked(ByVal boxNo As String) As Boolean
        CheckPacked = False
        Dim myComm As String = "SELECT COUNT(SYSID) from s3FOCOLL where SYSID=? AND sSTATUS=" & s3GBCode.cnstPACKED.ToString

        Dim cmdCheckOrder As New OleDb.OleDbCommand

        cmdCheckOrder.Connection = myDad.myOleConnection
        cmdCheckOrder.CommandText = myComm
        cmdCheckOrder.Parameters.AddWithValue("@SYSID", boxNo)

        Try
            If cmdCheckOrder.ExecuteScalar > 0 Then
                CheckPacked = True
            End If
        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Fills GridTemp with a box's contents in one of two forms. An ordinary box gets one row per
    ''' code, description, colour and range, with quantities summed, so two lines of the same item
    ''' with Qty 2 and 3 show as one row with Qty 5. A special box gets one row per s3FOBOM line in
    ''' insertion order, with the X and Y sizes from the stock structure and the parent line's code.
    ''' This method has no Try, so an error goes up to btnPrint_Click.
    ''' </summary>
    Private Sub PopTempGrid(ByVal myBox As String, ByVal bSpecialBox As Boolean)
        Dim myComm As String = ""

        Dim myOleDbDataAdapter As OleDb.OleDbDataAdapter

        Dim TstTable As DataTable

        If bSpecialBox = False Then
            'Ok we have a box, so we need to expand it to the 'Normal' form
            myComm = "SELECT DISTINCT "
            myComm += "s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], s3COLOURS.cNAME AS Colour, s3RANGES.rRANGENAME AS Range, "
            myComm += "SUM(s3ORDERDETAIL.sQTY) AS Qty "
            myComm += "FROM s3FOBOM INNER JOIN "
            myComm += "s3ORDERDETAIL ON s3ORDERDETAIL.SYSID = s3FOBOM.ORDLINEID INNER JOIN "
            myComm += "s3STOCKDESCRIPTION ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM INNER JOIN "
            myComm += "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN "
            myComm += "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID "
            myComm += "WHERE (s3FOBOM.FOCOLLID = ?) "
            myComm += "GROUP BY s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3COLOURS.cNAME, s3RANGES.rRANGENAME "
            myComm += "ORDER BY code"
        Else
            myComm = "SELECT s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKSTRUCTURE.sX AS X, s3STOCKSTRUCTURE.sY AS Y, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], "
            myComm += "ISNULL(s3STOCKDESCRIPTION_1.sOURCODE, '') AS [From Item], s3ORDERDETAIL.sQTY AS Qty, ISNULL(s3FOBOM.bMISSING, 'False') AS MISS, ISNULL(s3ORDERDETAIL_1.SYSID, 0) AS ORDLINEID, "
            myComm += "s3ORDERDETAIL.SYSID AS ORDDETID "
            myComm += "FROM s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 INNER JOIN "
            ' The parent item is outer-joined through sPARENT, so a line with no parent still
            ' appears, with an empty From Item and ORDLINEID 0.
            myComm += "s3ORDERDETAIL AS s3ORDERDETAIL_1 ON s3STOCKDESCRIPTION_1.sSTOCKID = s3ORDERDETAIL_1.sITEM RIGHT OUTER JOIN "
            myComm += "s3FOBOM INNER JOIN "
            myComm += "s3ORDERDETAIL ON s3ORDERDETAIL.SYSID = s3FOBOM.ORDLINEID INNER JOIN "
            myComm += "s3STOCKDESCRIPTION ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM INNER JOIN "
            myComm += "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN "
            myComm += "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID INNER JOIN "
            myComm += "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID ON s3ORDERDETAIL_1.SYSID = s3ORDERDETAIL.sPARENT "
            myComm += "WHERE (s3FOBOM.FOCOLLID = ?) "
            myComm += "ORDER BY s3FOBOM.SYSID"
        End If

        myOleDbDataAdapter = New OleDb.OleDbDataAdapter(myComm, myDad.myOleConnection)
        myOleDbDataAdapter.SelectCommand.Parameters.AddWithValue("@FOCOLLID", myBox)
        TstTable = New DataTable("TmpItems")
        myOleDbDataAdapter.Fill(TstTable)
        GridTemp.DataSource = TstTable

    End Sub

    ''' <summary>
    ''' A box whose type lookup returns 0 counts as not special, and its bSPECIALBOX flag is never
    ''' read.
    ''' </summary>
    Private Function IsSpecialBox(ByVal myBox As String) As Boolean
        Dim BoxType As Long
        IsSpecialBox = False

        BoxType = s3GBCode.GetID("SYSFOCOLLTYPES", "s3FOCOLL", "SYSID=" & myBox, myDad)
        If BoxType <> 0 Then
            If s3GBCode.GetBool("bSPECIALBOX", "agFOCOLLTYPES", "SYSFOCOLLTYPES=" & BoxType.ToString, myDad) = True Then
                IsSpecialBox = True
            Else
                IsSpecialBox = False
            End If
        End If
    End Function
    ''' <summary>
    ''' True when the box holds at least one s3FOBOM row whose bMISSING is the string 'True', the
    ''' form that UpdateBox writes.
    ''' </summary>
    Private Function IsMissing(ByVal myBox As String) As Boolean
        IsMissing = False
        If s3GBCode.CondRecordCount(myDad, "s3FOBOM", "FOCOLLID=" & myBox & " AND bMISSING='True'") > 0 Then
            IsMissing = True
        End If
    End Function

    ''' <summary>
    ''' Prints a barcode document and a contents document for the box selected in TreeListDoors, or
    ''' for that box and its sub-boxes when chkboxIncSubBoxes is checked.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim BoxID As String
        Dim a As Short
        If TreeListDoors.Selection.Count = 0 Then
            Exit Sub
        End If
        BoxID = CStr(TreeListDoors.Selection(0).Tag)
        If chkboxIncSubBoxes.Checked = True Then
            ' Ok we want all subboxes, so lets get em!
            myListBox.Items.Clear()
            ' GetAllBoxIDs fills myListBox with the box IDs to print; the list is cleared first in
            ' both branches, so IDs from an earlier print do not carry over.
            Call GetAllBoxIDs(BoxID, myListBox)

        Else
            myListBox.Items.Clear()
            myListBox.Items.Add(BoxID)
        End If
        For a = 0 To myListBox.Items.Count - 1
            BoxID = CStr(myListBox.Items(a))
            ' GlblBoxID and GridTemp are both set for the current box before its two documents
            ' print, so both hold that box's data while Print runs.
            GlblBoxID = BoxID

            If IsSpecialBox(BoxID) = True Then
                PopTempGrid(BoxID, True)
            Else
                PopTempGrid(BoxID, False)
            End If

            Dim MyPrintDoc As New PrintDocument
            Dim MyPrintDocItems As New PrintDocument

            ' The dialog is never shown; it is used only to read the default paper size from its
            ' printer settings.
            Dim myPrinterDlg As New PrintDialog

            MyPrintDoc.DocumentName = "Printing a Barcode"
            MyPrintDocItems.DocumentName = "Printing box contents"
            MyPrintDoc.DefaultPageSettings.PaperSize = myPrinterDlg.PrinterSettings.DefaultPageSettings.PaperSize
            MyPrintDocItems.DefaultPageSettings.PaperSize = myPrinterDlg.PrinterSettings.DefaultPageSettings.PaperSize

            ' New documents are created for each box, so each handler is attached once per
            ' document.
            AddHandler MyPrintDoc.PrintPage, AddressOf Me.PrintDocumentOnPrintPageFromDLL
            AddHandler MyPrintDocItems.PrintPage, AddressOf Me.PrintDocumentOnPrintPageFromDLL2

            ' Print runs its print loop before returning, so the barcode document prints before
            ' the contents document and before the loop moves on to the next box.
            MyPrintDoc.Print()

            MyPrintDocItems.Print()

        Next a
    End Sub


End Class
