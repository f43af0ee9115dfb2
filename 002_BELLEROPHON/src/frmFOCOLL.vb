' Lets the user pack the lines of one sales order into named boxes and print a label and a
' contents sheet for each box. An order is chosen by pressing Enter in txtFindOrder or through the
' Find picker. That fills the customer and delivery fields, lists the order lines that are not yet
' in a box (lvdetails), and lists the order's boxes (lbBoxes). Boxes are s3FOCOLL rows, and each
' s3FOBOM row links one box to one order line. Packing a line into a box or taking it out also
' sets that line's sDETPROG. Almost every handler reads the order number from txtFindOrder and the
' box id from the selected lbBoxes entry, so those two controls carry the state between calls.
Imports System.Drawing.Printing
Imports ADODB
Imports IDAutomation.Windows.Forms.LinearBarCode

Public Class frmFOCOLL
    ''' <summary>
    ''' Owning main form; it supplies both connections used here: myConnection for ADODB recordsets
    ''' and myOleConnection for OleDb commands.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Gets its bFOCOLL flag cleared when this form is disposed.
    ''' </summary>
    Public mymum As frmBellerophon

    ''' <summary>
    ''' Paints a diagonal gradient from white to the shared stdCRed/stdCGreen/stdCBlue colour; On
    ''' Error Resume Next ignores any failure, for example when the client area is empty and the
    ''' brush cannot be built.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next

        Dim brBack As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)

        e.Graphics.FillRectangle(brBack, Me.ClientRectangle)
        brBack.Dispose()
    End Sub

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Declarations"
#End Region

#Region "Global Events"
    ''' <summary>
    ''' Each clean-up step has its own Try, so a missing mymum does not stop the screen from being
    ''' unregistered with DelUserScreen.
    ''' </summary>
    Private Sub frmFOCOLL_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bFOCOLL = False
        Catch myERR As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on Load, not on activation, despite its name.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
#End Region

#Region "Populate"
    ''' <summary>
    ''' Clears the header fields, then runs four queries for the order number in txtFindOrder. Each
    ''' query has its own Try, so a failure shows a message for that section and the later sections
    ''' still load.
    ''' </summary>
    Private Sub getDelStuff()
        ' populates the delivery section
        txtActDelDate.Text = ""
        txtActWkNo.Text = ""
        txtCustName.Text = ""
        txtCustRef.Text = ""
        txtDElName.Text = ""
        txtOrdDate.Text = ""
        txtShowroomNo.Text = ""

        Dim MySQL As String
        Dim rsDel, rsOrdInfo, rsContact, rsRanges, rsStockDesc, rsOrders As New Recordset
        MySQL = ""
        'customer Info
        Try
            ' Only the customer's invoice address row (INVOICE = 'Y') is matched. If the order has
            ' none, no row comes back and the showroom and name fields stay empty.
            MySQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.CUSTOMERNO, s3CUSTOMER.ACCOUNTNO, s3CUSTOMER.NAME, s3CUSTOMERADDRESSES.ADDRESS1, s3CUSTOMERADDRESSES.ADDRESS2, s3CUSTOMERADDRESSES.ADDRESS3, s3CUSTOMERADDRESSES.ADDRESS4, s3CUSTOMERADDRESSES.ADDRESS5, s3CUSTOMERADDRESSES.POSTCODE, s3CUSTOMERADDRESSES.INVOICE, s3CUSTOMERADDRESSES.DELIVERY, s3CUSTOMERADDRESSES.HEADOFFICE FROM s3CUSTOMERADDRESSES RIGHT OUTER JOIN s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID WHERE (s3ORDERS.SYSID = " & CLng(txtFindOrder.Text) & ") AND (s3CUSTOMERADDRESSES.INVOICE = 'Y')"
            rsDel.Open(MySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsDel.RecordCount > 0 Then
                txtShowroomNo.Text = FixNull(rsDel.Fields("CUSTOMERNO").Value)
                txtCustName.Text = FixNull(rsDel.Fields("NAME").Value)
            End If
            rsDel.Close()
        Catch myERR As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Customer Information.", "Error", False, False)
        End Try

        'ORDER INFO
        Try
            MySQL = "SELECT s3STAFF.FORENAME AS TAKENBYF, s3STAFF.SURNAME AS TAKENBYS, "
            MySQL = MySQL & "s3ORDERINFO.sREQDELDATE AS REQDELDATE, s3ORDERINFO.sCUSTREF AS CUSTREF, "
            MySQL = MySQL & "s3ORDERINFO.sACTDATE AS ACTDELDATE, s3ORDERINFO.sNOTES AS NOTES, s3ORDERS.SYSID, "
            MySQL = MySQL & "s3ORDERSTATUS.sCODE AS STATUSCODE, s3ORDERSTATUS.sDESCRIPTION AS STATUSDESC, "
            MySQL = MySQL & "s3ORDERPROGRESS.oCODE AS PROGCODE, s3ORDERPROGRESS.oDESCRIPTION AS PROGDESC, s3ORDERS.ORDDATE "
            MySQL = MySQL & "FROM s3ORDERPROGRESS RIGHT OUTER JOIN "
            MySQL = MySQL & "s3ORDERS ON s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS LEFT OUTER JOIN "
            MySQL = MySQL & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN "
            MySQL = MySQL & "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
            MySQL = MySQL & "s3STAFF ON s3ORDERINFO.sSALES = s3STAFF.SYSID "
            MySQL = MySQL & "WHERE(s3ORDERS.SYSID = " & CLng(txtFindOrder.Text) & ")"
            rsOrdInfo.Open(MySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsOrdInfo.RecordCount > 0 Then
                txtOrdDate.Text = FixNull(rsOrdInfo.Fields("ORDDATE").Value)
                ' A null actual delivery date leaves both the date and the week number blank,
                ' because the week number is only worked out when the date text is not empty.
                If rsOrdInfo.Fields("ACTDELDATE").Value Is DBNull.Value Then
                    txtActDelDate.Text = ""
                Else
                    txtActDelDate.Text = Format(rsOrdInfo.Fields("ACTDELDATE").Value, "dd/MM/yyyy")
                End If
                If txtActDelDate.Text <> "" Then txtActWkNo.Text = WeekNumber(rsOrdInfo.Fields("ACTDELDATE").Value)
                txtCustRef.Text = FixNull(rsOrdInfo.Fields("CUSTREF").Value)
            End If
            rsOrdInfo.Close()
        Catch myERR As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Main Order Information.", "Error", False, False)
        End Try
        ' ranges and carcass
        Try
            MySQL = "SELECT s3STOCKDESCRIPTION.sOURCODE AS DEFHANDLE, s3COLOURS.cNAME AS DEFCARC, s3COLOURS.cCODE AS DEFCARCCODE, "
            MySQL = MySQL & "s3ORDERINFO.sORDERID, s3RANGES.rRANGENAME AS DEFRANGE, s3STAFF.FORENAME AS CONTACTF, "
            MySQL = MySQL & "s3STAFF.SURNAME AS CONTACTS "
            MySQL = MySQL & "FROM s3ORDERINFO LEFT OUTER JOIN "
            MySQL = MySQL & "s3STAFF ON s3ORDERINFO.sCONTACT = s3STAFF.SYSID LEFT OUTER JOIN "
            MySQL = MySQL & "s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
            MySQL = MySQL & "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID LEFT OUTER JOIN "
            MySQL = MySQL & "s3STOCKDESCRIPTION ON s3ORDERINFO.sDEFHANDLE = s3STOCKDESCRIPTION.sSTOCKID "
            MySQL = MySQL & "WHERE(s3ORDERINFO.sORDERID = " & CLng(txtFindOrder.Text) & ")"
            rsRanges.Open(MySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsRanges.RecordCount > 0 Then
                If rsRanges.Fields("DEFCARCCODE").Value Is DBNull.Value = False Then
                End If
            End If
            rsRanges.Close()
        Catch myERR As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Range/Carcass Information.", "Error", False, False)
        End Try
        'delivery Info
        Try
            ' The delivery address is the one the order points to through DELADDID, restricted to
            ' rows flagged DELIVERY = 'Y'. Only the first row of the descending SYSID order is
            ' used.
            MySQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.ACCOUNTNO AS CUSTREF, s3CUSTOMER.NAME AS CUSTNAME, "
            MySQL = MySQL & "s3CUSTOMERADDRESSES.ADDRESS1 AS CUSTADD1, s3CUSTOMERADDRESSES.ADDRESS2 AS CUSTADD2, "
            MySQL = MySQL & "s3CUSTOMERADDRESSES.ADDRESS3 AS CUSTADD3, s3CUSTOMERADDRESSES.ADDRESS4 AS CUSTADD4, "
            MySQL = MySQL & "s3CUSTOMERADDRESSES.ADDRESS5 AS CUSTADD5, s3CUSTOMERADDRESSES.POSTCODE AS CUSTPCODE, "
            MySQL = MySQL & "s3CUSTOMERADDRESSES.SYSID "
            MySQL = MySQL & "FROM s3CUSTOMERADDRESSES LEFT OUTER JOIN "
            MySQL = MySQL & "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
            MySQL = MySQL & "s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID "
            MySQL = MySQL & "WHERE(s3ORDERS.SYSID = " & CLng(txtFindOrder.Text) & ")  AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') "
            MySQL = MySQL & "ORDER BY s3CUSTOMERADDRESSES.SYSID DESC"
            ' rsDel was closed after the customer query, so it can be reopened here for the
            ' delivery query.
            rsDel.Open(MySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsDel.RecordCount > 0 Then
                ' Joins the five address lines and the postcode with commas, and keeps empty parts
                ' as empty slots; for example "1 High St,,Town,,,AB1 2CD". The label print later
                ' splits this text at 41 characters.
                txtDElName.Text = txtDElName.Text & FixNull(rsDel.Fields("CUSTADD1").Value) & ","
                txtDElName.Text = txtDElName.Text & FixNull(rsDel.Fields("CUSTADD2").Value) & ","
                txtDElName.Text = txtDElName.Text & FixNull(rsDel.Fields("CUSTADD3").Value) & ","
                txtDElName.Text = txtDElName.Text & FixNull(rsDel.Fields("CUSTADD4").Value) & ","
                txtDElName.Text = txtDElName.Text & FixNull(rsDel.Fields("CUSTADD5").Value) & ","
                txtDElName.Text = txtDElName.Text & FixNull(rsDel.Fields("CUSTPCODE").Value)
            End If
            rsDel.Close()
        Catch myERR As Exception
            cMsgBoxOK("Ok", "Error Retrieving the Delivery Information.", "Error", False, False)
        End Try


    End Sub
    ''' <summary>
    ''' Refills lvdetails with the order lines that are not in any box yet, after refreshing the
    ''' header fields. The order is read from txtFindOrder. SubItem 5 holds the s3ORDERDETAIL SYSID
    ''' that btUpdate links into a box.
    ''' </summary>
    Private Sub PopulateDetail(ByVal orderNo As String)
        getDelStuff()
        Dim MyRS As New Recordset
        Dim MySQL As String
        MySQL = ""
        ' ISIN is the first s3FOBOM row that points at the line, so it is null only for lines that
        ' are in no box. The inner joins leave out any line without a matching stock, colour or
        ' range row.
        MySQL = "SELECT     s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3COLOURS.cNAME, s3RANGES.rRANGENAME, s3ORDERDETAIL.sQTY,s3ORDERDETAIL.SYSID ,(SELECT TOP 1 SYSID from s3FOBOM where ORDLINEID=s3ORDERDETAIL.SYSID) as ISIN FROM         s3STOCKDESCRIPTION INNER JOIN               s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM INNER JOIN               s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN               s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID where s3ORDERDETAIL.sORDERID=" & CLng(txtFindOrder.Text) & " ORDER BY s3STOCKDESCRIPTION.sOURCODE"
        MyRS.ActiveConnection = myDad.myConnection
        MyRS.Open(MySQL)
        ' MoveFirst raises an error when the order has no lines; the callers' Try blocks catch it.
        MyRS.MoveFirst()
        lvdetails.Items.Clear()
        While Not MyRS.EOF

            If MyRS.Fields("ISIN").Value Is DBNull.Value Then
                Dim myLVI As New ListViewItem(MyRS.Fields("sOURCODE").Value.ToString())
                myLVI.SubItems.Add(MyRS.Fields("sSHORTDESC").Value.ToString())
                myLVI.SubItems.Add(MyRS.Fields("cNAME").Value.ToString())
                myLVI.SubItems.Add(MyRS.Fields("rRANGENAME").Value.ToString())
                myLVI.SubItems.Add(MyRS.Fields("sQTY").Value.ToString())
                myLVI.SubItems.Add(MyRS.Fields("SYSID").Value.ToString())
                lvdetails.Items.Add(myLVI)

            End If
            MyRS.MoveNext()
        End While
        MyRS.Close()
    End Sub
    ''' <summary>
    ''' Searches orders by a partial order number or box label, shows the matches in DbPicker, and
    ''' loads the chosen order.
    ''' </summary>
    Private Sub btFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFind.Click
        If txtFindOrder.Text <> "" Then
            Dim myLV As New ListView
            Dim mySel As ListView
            myLV.Columns.Add("ORDER NUMBER", 100, HorizontalAlignment.Center)
            ' Doubles single quotes, so a typed quote stays inside the LIKE literals.
            Dim myFind As String = Replace(txtFindOrder.Text, "'", "''")
            ' The left join to s3FOCOLL lets the search match box labels. An order with several
            ' boxes can therefore appear once for each box row joined.
            Dim MySQL As String = "SELECT s3ORDERS.SYSID FROM s3ORDERS LEFT OUTER JOIN s3FOCOLL ON s3ORDERS.SYSID = s3FOCOLL.ORDERID WHERE (CONVERT(VARCHAR, s3ORDERS.SYSID) LIKE '%" & myFind & "%') OR (LABEL LIKE '%" & myFind & "%') ORDER BY s3ORDERS.SYSID"
            mySel = DbPicker("Select and Order from the list", myDad.myConnection, myLV, MySQL, False)
            myLV.Dispose()
            Try
                ' If nothing was picked, SelectedItems(0) throws and the catch clears the line
                ' list.
                txtFindOrder.Text = mySel.SelectedItems(0).SubItems(0).Text
                If txtFindOrder.Text <> "" Then
                    ' Setting the text above fires TextChanged, which turns the box grey. The
                    ' Honeydew colour must be set after it, because btCreateBox uses that colour
                    ' as the sign that a valid order is loaded.
                    txtFindOrder.BackColor = Color.Honeydew
                    PopulateDetail(txtFindOrder.Text)
                    RefreshBoxes(txtFindOrder.Text)
                End If
            Catch myERR As Exception
                lvdetails.Items.Clear()
            End Try
        Else
            cMsgBoxOK("OK", "Enter a valid order number", "Error on Find", True, True)
        End If
    End Sub

    Private Sub txtFindOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then btFind.PerformClick()
    End Sub


    ''' <summary>
    ''' Lists the order's boxes as "LABEL : SYSID". Every other handler parses the box id back out
    ''' of this text, from after the first colon.
    ''' </summary>
    Private Sub RefreshBoxes(ByVal orderID As String)
        Dim myRS As New Recordset
        myRS = SelectDataA("s3FOCOLL", "SYSID,ORDERID,LABEL", "ORDERID=" & CLng(txtFindOrder.Text), myDad)
        lbBoxes.Items.Clear()
        lvBoxDet.Items.Clear()
        Try
            ' An order with no boxes makes MoveFirst raise a "BOF or EOF" error. That error is
            ' matched below by its text and treated as an empty list instead of a fault.
            myRS.MoveFirst()
            While Not myRS.EOF
                Dim tb As New TextBox
                tb.Text = myRS.Fields("LABEL").Value.ToString()
                tb.Tag = myRS.Fields("SYSID").Value.ToString()
                lbBoxes.Items.Add(myRS.Fields("LABEL").Value.ToString() & " : " & myRS.Fields("SYSID").Value.ToString())
                myRS.MoveNext()
            End While
        Catch myERR As Exception
            If InStr(myERR.ToString(), "BOF or EOF") < 1 Then
                cMsgBoxOK("OK", "Contact Support quote 0x294392749", "Error on RefreshBoxes", True, True)
            Else
                lbBoxes.Items.Clear()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' True when no box of the current order already carries this label. Labels only have to be
    ''' unique within one order.
    ''' </summary>
    Private Function isUnique(ByVal myLab As String) As Boolean
        Dim myCommand As OleDb.OleDbCommand
        isUnique = False
        ' The label is passed as an OleDb parameter (the "?" placeholder), so its text is never
        ' spliced into the SQL.
        Dim myMsg = "SELECT count(label) as myCOUNT from s3FOCOLL where orderid=" & CLng(txtFindOrder.Text) & " and label=? "
        myCommand = New OleDb.OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = myMsg
        myCommand.Parameters.AddWithValue("@label", myLab)
        If myCommand.ExecuteScalar() = 0 Then
            isUnique = True
        End If
    End Function
    ''' <summary>
    ''' Creates a box for the loaded order with status cnstPACKED, then refreshes the box list. The
    ''' checks are joined with AndAlso, so isUnique only queries the database once a valid order and
    ''' a non-empty label are present.
    ''' </summary>
    Private Sub btCreateBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCreateBox.Click
        If txtFindOrder.BackColor = Color.Honeydew AndAlso tLabel.Text <> "" AndAlso isUnique(tLabel.Text) = True Then

            Dim Mycommand As New System.Data.OleDb.OleDbCommand
            Dim myMSG, mySYSID As String
            ' Box ids come from GetNewSeed rather than from the database.
            mySYSID = GetNewSeed(myDad).ToString()

            myMSG = "INSERT INTO s3FOCOLL (SYSID,ORDERID,LABEL,sSTATUS) VALUES (" & mySYSID & "," & CLng(txtFindOrder.Text) & ",?," & cnstPACKED.ToString() & ")"
            Mycommand.Connection = myDad.myOleConnection
            Mycommand.CommandText = myMSG
            Mycommand.Parameters.AddWithValue("@label", tLabel.Text)
            Try
                ' tbFind shows the new id while the insert runs. It is only cleared, together with
                ' the label, once the insert and refresh have succeeded, so after a failure it
                ' still shows the id that was tried.
                tbFind.Text = mySYSID.ToString()
                Mycommand.ExecuteScalar()
                RefreshBoxes(txtFindOrder.Text)
                tbFind.Text = ""
                tLabel.Text = ""
            Catch myERR As Exception
                cMsgBoxOK("OK", "On error occured! Contact Support Quote 0x326327228", "Error on Box Create", True, True)
            End Try
        Else
            cMsgBoxOK("OK", "Cannot create a box without a valid order selected" & vbCrLf & "Make sure you give the box a UNIQUE name", "Error on Box create", True, True)
        End If
    End Sub
    ''' <summary>
    ''' Fills lvBoxDet with the order lines packed in the given box. SubItem 5 here is the s3FOBOM
    ''' link id (FOSYS), not the order line id; btTakeOut relies on this.
    ''' </summary>
    Private Sub PopulateBox(ByVal BoxToGet As String)
        Dim MySQL As String
        Dim myRS As Recordset
        MySQL = "SELECT     s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3COLOURS.cNAME, s3RANGES.rRANGENAME, s3ORDERDETAIL.sQTY,s3ORDERDETAIL.SYSID,s3FOBOM.SYSID as FOSYS FROM s3FOBOM INNER JOIN s3ORDERDETAIL ON s3ORDERDETAIL.SYSID=s3FOBOM.ORDLINEID  INNER JOIN s3STOCKDESCRIPTION ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM INNER JOIN  s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN  s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID where s3FOBOM.FOCOLLID=" & CLng(BoxToGet)
        myRS = New Recordset
        Try
            myRS.ActiveConnection = myDad.myConnection
            myRS.Open(MySQL)
            myRS.MoveFirst()
            lvBoxDet.Items.Clear()
            While Not myRS.EOF

                Dim myLVI As New ListViewItem(myRS.Fields("sOURCODE").Value.ToString())
                myLVI.SubItems.Add(myRS.Fields("sSHORTDESC").Value.ToString())
                myLVI.SubItems.Add(myRS.Fields("cNAME").Value.ToString())
                myLVI.SubItems.Add(myRS.Fields("rRANGENAME").Value.ToString())
                myLVI.SubItems.Add(myRS.Fields("sQTY").Value.ToString())
                myLVI.SubItems.Add(myRS.Fields("FOSYS").Value.ToString())
                lvBoxDet.Items.Add(myLVI)

                myRS.MoveNext()
            End While
        Catch myERR As Exception
            ' Same "BOF or EOF" text test as RefreshBoxes: an empty box just clears the list.
            If InStr(myERR.ToString(), "BOF or EOF") < 1 Then
                cMsgBoxOK("OK", "On error occured! Contact Support Quote 0X0876754521", "Error on populate box", True, True)
            Else
                lvBoxDet.Items.Clear()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Selecting a box loads its contents and enables Update, Take Out and Print. Clicking where no
    ''' item is selected disables all three.
    ''' </summary>
    Private Sub lbBoxes_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbBoxes.MouseClick
        If lbBoxes.SelectedIndices.Count > 0 Then
            Try
                ' Takes the text after ": " as the box id. For "BOX1 : 123", InStr finds the colon
                ' at 6, so Mid starts at 8 and asks for 4 characters; only "123" is left, and that
                ' is what it returns.
                Dim myval As String = Mid(lbBoxes.SelectedItems(0), InStr(lbBoxes.SelectedItems(0), ":") + 2, Len(lbBoxes.SelectedItems(0)) - InStr(lbBoxes.SelectedItems(0), ":"))
                Barcode2.DataToEncode = myval
                PopulateBox(myval)
            Catch ex As Exception

            End Try

            btUpdate.Enabled = True
            btTakeOut.Enabled = True
            btPrint.Enabled = True

        Else
            btUpdate.Enabled = False
            btTakeOut.Enabled = False
            btPrint.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Puts every ticked line of lvdetails into the selected box, as long as the box is still at
    ''' the packed status.
    ''' </summary>
    Private Sub btUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdate.Click
        If lbBoxes.SelectedIndices.Count > 0 Then
            Dim myVal As String
            myVal = Mid(lbBoxes.SelectedItems(0), InStr(lbBoxes.SelectedItems(0), ":") + 2, Len(lbBoxes.SelectedItems(0)) - InStr(lbBoxes.SelectedItems(0), ":"))
            If CheckPacked(myVal) = True Then
                Dim Mycommand As New System.Data.OleDb.OleDbCommand
                ' Each line gets its own new seed id, link row and progress update. A failure on
                ' one line shows a message and the loop moves on to the next ticked line.
                For Each mlvi As ListViewItem In lvdetails.CheckedItems
                    Dim myMSG, mySYSID As String
                    mySYSID = GetNewSeed(myDad).ToString()
                    myMSG = "INSERT INTO s3FOBOM (SYSID,FOCOLLID,ORDLINEID) VALUES (" & mySYSID & "," & CLng(myVal) & "," & CLng(mlvi.SubItems(5).Text) & ")"
                    Mycommand.Connection = myDad.myOleConnection
                    Mycommand.CommandText = myMSG
                    Try
                        Mycommand.ExecuteScalar()
                        ' Marks the order line itself as packed, so its progress matches its new
                        ' s3FOBOM link.
                        Mycommand.CommandText = "UPDATE s3ORDERDETAIL set sDETPROG =" & cnstPACKED & " WHERE SYSID=" & CLng(mlvi.SubItems(5).Text)
                        Mycommand.ExecuteScalar()
                        PopulateBox(myVal)
                        PopulateDetail(txtFindOrder.Text)
                    Catch myERR As Exception
                        cMsgBoxOK("OK", "On error occured! Contact Support Quote 0x38353698", "Error on Box Create", True, True)
                    End Try
                Next
            Else
                cMsgBoxOK("OK", "Cannot update a box when it has been put on a vehicle or delivered", "Error on Box Delete", True, True)
            End If

        Else
            cMsgBoxOK("OK", "Cannot update a box without a valid box selected", "Error on Box Update", True, True)
        End If
    End Sub
    ''' <summary>
    ''' True only when the box row still exists with status cnstPACKED. Any error also gives False,
    ''' which blocks update, take-out and delete for that box.
    ''' </summary>
    Private Function CheckPacked(ByVal boxNo As String) As Boolean
        CheckPacked = False
        Dim MySQL As String
        ' The box id is bound as a parameter, so a non-numeric id simply fails the query and the
        ' function returns False.
        MySQL = "SELECT COUNT(SYSID) from s3FOCOLL where SYSID=? AND sSTATUS=" & cnstPACKED.ToString()
        Dim mycount As New OleDb.OleDbCommand
        mycount.Connection = myDad.myOleConnection
        mycount.CommandText = MySQL
        mycount.Parameters.AddWithValue("@SYSID", boxNo)
        Try
            Dim myResult = mycount.ExecuteScalar()
            If myResult > 0 Then
                CheckPacked = True
            End If
        Catch myerr As Exception

        End Try

    End Function
    ''' <summary>
    ''' After confirmation, empties and deletes the selected box and puts its lines back in the
    ''' unboxed list. cMsgBox returns 1 for the first button, OK.
    ''' </summary>
    Private Sub btRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveItem.Click
        If lbBoxes.SelectedIndices.Count > 0 Then
            If cMsgBox("OK", "Cancel", "Are you sure? This will empty the contents of the box.", "Empty and Delete Box?", False, False) = 1 Then
                Dim myVal As String
                myVal = Mid(lbBoxes.SelectedItems(0), InStr(lbBoxes.SelectedItems(0), ":") + 2, Len(lbBoxes.SelectedItems(0)) - InStr(lbBoxes.SelectedItems(0), ":"))
                Dim Mycommand As New System.Data.OleDb.OleDbCommand
                If CheckPacked(myVal) = True Then
                    Try
                        ' The box's lines are set back to assembled and both deletes follow, in one batch. The
                        ' link rows go before the box, so no s3FOBOM row is left pointing at the box removed.
                        Dim myMsg = "UPDATE s3ORDERDETAIL set sDETPROG =" & cnstASSEMBLED & " WHERE SYSID IN (SELECT ORDLINEID FROM s3FOBOM where FOCOLLID=?);DELETE FROM s3FOBOM where FOCOLLID=" & CLng(myVal) & ";DELETE FROM s3FOCOLL where SYSID=" & CLng(myVal)
                        Mycommand.Connection = myDad.myOleConnection
                        Mycommand.CommandText = myMsg
                        ' Binds the one "?" in the first statement; the two DELETE statements have
                        ' the id written into them directly.
                        Mycommand.Parameters.AddWithValue("@FOCOLLID", CLng(myVal))
                        Mycommand.ExecuteScalar()
                    Catch myERR As Exception
                        cMsgBoxOK("OK", myERR.ToString(), "Error on Box Delete", True, True)
                    End Try
                    ' Refilling lvdetails fails when the order has no lines, and the list is then
                    ' just cleared.
                    Try
                        PopulateDetail(txtFindOrder.Text)
                    Catch myERR As Exception
                        lvdetails.Items.Clear()
                    End Try
                    RefreshBoxes(txtFindOrder.Text)
                Else
                    cMsgBoxOK("OK", "Cannot delete a box when it has been put on a vehicle or delivered", "Error on Box Delete", True, True)
                End If
                ' These run even when the delete was refused, so the user has to pick a box again
                ' before updating.
                btUpdate.Enabled = False
                lvBoxDet.Items.Clear()
            End If
        Else
            cMsgBoxOK("OK", "Cannot delete a box without a valid box selected", "Error on Box Delete", True, True)
        End If
    End Sub


    ''' <summary>
    ''' Takes the ticked lines of the selected box out again and sets those order lines back to
    ''' cnstASSEMBLED.
    ''' </summary>
    Private Sub btTakeOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTakeOut.Click
        If lbBoxes.SelectedIndices.Count > 0 Then
            If cMsgBox("OK", "Cancel", "Are you sure? This will take the itmes out of the box.", "Take out of Box?", False, False) = 1 Then
                Dim myVal As String
                myVal = Mid(lbBoxes.SelectedItems(0), InStr(lbBoxes.SelectedItems(0), ":") + 2, Len(lbBoxes.SelectedItems(0)) - InStr(lbBoxes.SelectedItems(0), ":"))
                If CheckPacked(myVal) = True Then
                    Dim Mycommand As New System.Data.OleDb.OleDbCommand
                    For Each mlvi As ListViewItem In lvBoxDet.CheckedItems

                        Try
                            Dim myMsg = "DELETE FROM s3FOBOM where SYSID=" & CLng(mlvi.SubItems(5).Text)
                            Mycommand.Connection = myDad.myOleConnection
                            ' The UPDATE finds the order line through the s3FOBOM row, so it must
                            ' run before that row is deleted; in the other order it would match
                            ' nothing and the line would keep its packed progress.
                            Mycommand.CommandText = "UPDATE s3ORDERDETAIL set sDETPROG =" & cnstASSEMBLED & " WHERE SYSID IN (SELECT ORDLINEID FROM s3FOBOM where SYSID=" & CLng(mlvi.SubItems(5).Text) & ")"
                            Mycommand.ExecuteScalar()
                            Mycommand.CommandText = myMsg
                            Mycommand.ExecuteScalar()
                        Catch myERR As Exception
                            cMsgBoxOK("OK", myERR.ToString(), "Error on Box Take Out", True, True)
                        End Try
                    Next
                    PopulateDetail(txtFindOrder.Text)
                    PopulateBox(myVal)
                Else
                    cMsgBoxOK("OK", "Cannot amend a box when it has been put on a vehicle or delivered", "Error on Box Delete", True, True)
                End If
            End If
        Else
            cMsgBoxOK("OK", "Cannot remove an item without a valid item checked and Box Selected", "Error on Box Take Out", True, True)
        End If
    End Sub
    ''' <summary>
    ''' Sends two one-page jobs to the printer: first the box label, then the contents summary. Both
    ''' use the paper size from a PrintDialog that is never shown, which is the default printer's
    ''' paper size.
    ''' </summary>
    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        ' just print the content

        Dim doc As New PrintDocument()
        Dim doc1 As New PrintDocument()
        Dim pdialog As New PrintDialog()

        doc.DocumentName = "Printing a Barcode"
        doc1.DocumentName = "Printing box contents"
        doc.DefaultPageSettings.PaperSize = pdialog.PrinterSettings.DefaultPageSettings.PaperSize
        doc1.DefaultPageSettings.PaperSize = pdialog.PrinterSettings.DefaultPageSettings.PaperSize
        ' Both page handlers draw from the current form state, so a box must be selected in
        ' lbBoxes when Print is pressed.
        AddHandler doc.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL
        AddHandler doc1.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL2

        Try
            doc.Print()
            doc1.Print()
        Catch ex As Exception
            cMsgBoxOK("OK", "", "Error Printing", True, True)
        End Try

    End Sub
    ''' <summary>
    ''' Draws the box label in millimetres: order and customer text at the top, the order barcode at
    ''' y=26, and the box barcode at y=50.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As PrintPageEventArgs)
        Dim myVal, myLab As String
        myVal = Mid(lbBoxes.SelectedItems(0), InStr(lbBoxes.SelectedItems(0), ":") + 2, Len(lbBoxes.SelectedItems(0)) - InStr(lbBoxes.SelectedItems(0), ":"))
        ' myLab is everything before the colon, including the trailing space. "BOX1 : 123" gives
        ' myVal "123" and myLab "BOX1 ", so the box barcode encodes "123|@BOX1 |1".
        myLab = Mid(lbBoxes.SelectedItems(0), 1, InStr(lbBoxes.SelectedItems(0), ":") - 1)
        Barcode2.DataToEncode = myVal & "|@" & myLab & "|1"
        Barcode3.DataToEncode = txtFindOrder.Text
        ' this is the PDI box label
        Dim g As Graphics
        g = ppea.Graphics
        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1
        Dim myFontN As New Font("Tahoma", 9.75, FontStyle.Regular)
        Dim myFontB As New Font("Tahoma", 13, FontStyle.Bold)
        Dim myFontS As New Font("Tahoma", 8, FontStyle.Regular)
        Barcode2.RefreshPrinterDPI()
        Barcode3.RefreshPrinterDPI()

        ' RefreshPrinterDPI is called above so that the metafile matches the printer's resolution.
        Dim myMetaFile As Imaging.Metafile = Barcode2.Picture  ' most efficient way, avoids saving and loading to the harddrive
        Dim myMetaFile2 As Imaging.Metafile = Barcode3.Picture  ' most efficient way, avoids saving and loading to the harddrive

        g.DrawImage(myMetaFile2, 0, 26)
        g.DrawImage(myMetaFile, 0, 50)
        g.DrawString("Order No:SO" & txtFindOrder.Text, myFontB, Brushes.Black, 2, 4)
        g.DrawString("Customer No:" & txtShowroomNo.Text, myFontN, Brushes.Black, 2, 9)
        g.DrawString("Customer Ref:" & txtCustRef.Text, myFontN, Brushes.Black, 2, 12)
        ' A delivery address longer than 41 characters is split across two lines, and the date
        ' line moves 3 mm down to make room. For a 50-character address, characters 1-41 go at
        ' y=16, characters 42-50 at y=19, and the date at y=22.
        If Len(txtDElName.Text) > 41 Then
            g.DrawString(Mid(txtDElName.Text, 1, 41), myFontS, Brushes.Black, 2, 16)
            g.DrawString(Mid(txtDElName.Text, 42, Len(txtDElName.Text)), myFontS, Brushes.Black, 2, 19)
            g.DrawString("Act Del Date:" & txtActDelDate.Text, myFontN, Brushes.Black, 2, 22)
        Else
            g.DrawString(txtDElName.Text, myFontS, Brushes.Black, 2, 16)
            g.DrawString("Act Del Date:" & txtActDelDate.Text, myFontN, Brushes.Black, 2, 19)
        End If

        g.DrawString("*COLLATED ITEMS LABEL*", myFontB, Brushes.Black, 2, 38)
        g.DrawString(lbBoxes.SelectedItem.ToString(), myFontB, Brushes.Black, 2, 44)
    End Sub
    Private Sub PrintDocumentOnPrintPageFromDLL2(ByVal sender As Object, ByVal ppea As PrintPageEventArgs)
        ' this is the PDI box summary
        Dim myVal As String
        myVal = Mid(lbBoxes.SelectedItems(0), InStr(lbBoxes.SelectedItems(0), ":") + 2, Len(lbBoxes.SelectedItems(0)) - InStr(lbBoxes.SelectedItems(0), ":"))
        ' This overwrites what the label page set in Barcode2, so the two pages encode different
        ' texts for the same box.
        Barcode2.DataToEncode = myVal & "|@COL"
        Dim g As Graphics
        g = ppea.Graphics
        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1
        Dim myFontN As New Font("Tahoma", 9.75, FontStyle.Regular)
        Dim myFontB As New Font("Tahoma", 13, FontStyle.Bold)
        Dim myFontS As New Font("Tahoma", 8, FontStyle.Regular)
        Dim myFontC As New Font("Arial Narrow", 6, FontStyle.Regular)
        Barcode2.RefreshPrinterDPI()
        Dim myMetaFile As Imaging.Metafile = Barcode2.Picture  ' most efficient way, avoids saving and loading to the harddrive

        g.DrawImage(myMetaFile, 0, 55)

        g.DrawString("Order No:SO" & txtFindOrder.Text, myFontB, Brushes.Black, 2, 4)
        g.DrawString("BOX NAME: " & lbBoxes.SelectedItem.ToString(), myFontN, Brushes.Black, 2, 9)
        g.DrawString("CONTAINS:-", myFontS, Brushes.Black, 2, 12)

        Dim i As Int16
        Dim lineText As String
        i = 0

        ' i is the vertical offset in millimetres from y=16; each printed line adds 2.
        For Each mlvw As ListViewItem In lvBoxDet.Items


            ' Builds "qty X code description colour range", with the description cut to its first
            ' 21 characters.
            lineText = mlvw.SubItems(4).Text + " X " + mlvw.SubItems(0).Text + " " + Mid(mlvw.SubItems(1).Text, 1, 21) + " " + mlvw.SubItems(2).Text + " " + mlvw.SubItems(3).Text
            ' A line longer than 64 characters wraps once. For a 70-character first item,
            ' characters 1-64 print at y=16 and characters 65-70 at y=18, and the next item starts
            ' at y=20.
            If lineText.Length > 64 Then
                g.DrawString(Mid(lineText, 1, 64), myFontC, Brushes.Black, 2, 16 + i)
                i += 2
                g.DrawString(Mid(lineText, 65, lineText.Length - 64), myFontC, Brushes.Black, 2, 16 + i)
            Else
                g.DrawString(lineText, myFontC, Brushes.Black, 2, 16 + i)
            End If

            i += 2
        Next

    End Sub


#End Region

    ''' <summary>
    ''' Sorts the unboxed line list by the clicked column, always as ascending text.
    ''' </summary>
    Private Sub lvdetails_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvdetails.ColumnClick
        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object. Setting this property immediately sorts the 
        ' ListView using the ListViewItemComparer object.
        lvdetails.ListViewItemSorter = New ListViewItemComparer(e.Column)
    End Sub
    Private Sub txtFindOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrder.KeyDown
    End Sub
    ''' <summary>
    ''' Enter checks that the typed number exists as an order before loading it. Only then does the
    ''' box turn Honeydew, which unlocks box creation.
    ''' </summary>
    Private Sub txtFindOrder_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrder.KeyPress
        If e.KeyChar = ControlChars.Cr Then

            Dim myfound As New System.Data.OleDb.OleDbCommand
            Dim mymsg As String
            mymsg = ""
            ' The typed text is bound as a parameter. Text that is not a number makes the query
            ' fail, and the catch shows an error.
            mymsg = "SELECT count(SYSID) from s3ORDERS where SYSID=?"
            Try
                myfound.Connection = myDad.myOleConnection
                myfound.CommandText = mymsg
                myfound.Parameters.AddWithValue("@SYSID", txtFindOrder.Text)
                Dim myCount As Int16 = myfound.ExecuteScalar()
                If myCount > 0 Then
                    txtFindOrder.BackColor = Color.Honeydew
                    PopulateDetail(txtFindOrder.Text)
                    RefreshBoxes(txtFindOrder.Text)
                Else
                    txtFindOrder.BackColor = Color.LightGray
                    cMsgBoxOK("OK", "Enter a vaild order number", "Not Found", True, True)
                End If
            Catch myERR As Exception
                cMsgBoxOK("OK", "On error occured! Contact Support Quote 0X0876754521", "Error on Find", True, True)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Any edit marks the order as unconfirmed until Enter or Find loads it again.
    ''' </summary>
    Private Sub txtFindOrder_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindOrder.TextChanged
        txtFindOrder.BackColor = Color.LightGray
    End Sub

    ''' <summary>
    ''' Ticks every line whose code matches the selected row; cmsItems_Opening disables this item
    ''' when no row is selected.
    ''' </summary>
    Private Sub TickAllByCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickAllByCodeToolStripMenuItem.Click
        Ticks(lvdetails, True, lvdetails.SelectedItems(0).SubItems(0).Text)
    End Sub

    Private Sub TickAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickAllToolStripMenuItem.Click
        Ticks(lvdetails, True)
    End Sub

    Private Sub UnTickAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnTickAllToolStripMenuItem.Click
        Ticks(lvdetails, False)
    End Sub

    ''' <summary>
    ''' With no sCode given, every item is set to myTickVal. Otherwise only items whose first column
    ''' equals sCode exactly are changed.
    ''' </summary>
    Private Sub Ticks(ByVal myLV As ListView, ByVal myTickVal As Boolean, Optional ByVal sCode As String = "")
        Dim myLVI As ListViewItem = Nothing
        For Each myLVI In myLV.Items
            If sCode = "" Then
                myLVI.Checked = myTickVal
            Else
                ' tick all code
                If myLVI.SubItems(0).Text = sCode Then
                    myLVI.Checked = myTickVal
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Retitles and enables the two by-code menu items from the selected row's code, or disables
    ''' them when nothing is selected, so their Click handlers always have a row to read.
    ''' </summary>
    Private Sub cmsItems_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsItems.Opening
        If lvdetails.SelectedItems.Count > 0 Then
            TickAllByCodeToolStripMenuItem.Enabled = True
            TickAllByCodeToolStripMenuItem.Text = "Tick All '" & lvdetails.SelectedItems(0).SubItems(0).Text & "'"
            ToolStripMenuItem1.Enabled = True
            ToolStripMenuItem1.Text = "Un-Tick All '" & lvdetails.SelectedItems(0).SubItems(0).Text & "'"
        Else
            TickAllByCodeToolStripMenuItem.Enabled = False
            TickAllByCodeToolStripMenuItem.Text = "No Code Selected"
            ToolStripMenuItem1.Enabled = False
            ToolStripMenuItem1.Text = "No Code Selected"
        End If
    End Sub

    ''' <summary>
    ''' Un-ticks every line with the selected row's code.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Ticks(lvdetails, False, lvdetails.SelectedItems(0).SubItems(0).Text)
    End Sub

    Private Sub lbBoxes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbBoxes.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Opens help for the hovered control, using its Text as the title. If the control has no Text,
    ''' or the text is empty, the title falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        ' display form level help by default
        Dim myStr As String
        Try : myStr = sender.text : Catch ex As Exception : myStr = "Help" : End Try
        If myStr = "" Then myStr = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myStr, Nothing)
    End Sub
    ''' <summary>
    ''' Recurses into child controls first, so every nested control, not just the top-level ones,
    ''' gets the hover help handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control
        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then ItterateControls(myCont)
            Try : AddHandler myCont.MouseHover, AddressOf DoHelp : Catch ex As Exception : End Try
        Next
    End Sub
    ''' <summary>
    ''' Runs on Load, alongside frmBlank_Activated.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Compares two ListView items by the text of one subitem column. Column 0 is used when no
    ''' column is given.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer

        Sub New()
            col = 0
        End Sub

        Sub New(ByVal column As Integer)
            col = column
        End Sub

        ''' <summary>
        ''' Compares as text, so numbers sort by character: "10" comes before "9".
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            On Error Resume Next
            ' If either item has no subitem at col, the error is skipped and the function returns
            ' 0, so the two items count as equal.
            Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class
End Class
