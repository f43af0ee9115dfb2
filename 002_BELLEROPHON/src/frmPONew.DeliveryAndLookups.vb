' Creates default stock child rows and runs the delivery-address, lookup, date and direct-delivery
' controls of the purchase order form. ADDCOLOURS and ADDRANGE read the rows named 'NOT REQUIRED'.
' For each one, they insert a link row under a fresh seed and then a levels row through AddLevels
' or AddRangeLevels. The pDel panel lets the user search delivery addresses with FindDel and pick
' one into lblDELADDID and txtDelAddress; in AMEND mode the choice is written straight to s3POMAIN
' through UpdateData. Cost centre and account code lookups share ShowLookUp, and on load every
' control is wired to show help on mouse hover.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Partial Public Class frmPONew
    Inherits System.Windows.Forms.Form

#Region " Types "
    Private Structure Edgeinfo
        Dim edge1 As String
        Dim edge2 As String
        Dim edge3 As String
        Dim edge4 As String
    End Structure
    Private Structure Groove
        Dim groove1 As String
        Dim groove2 As String
        Dim groove3 As String
        Dim groove4 As String
    End Structure
    Private Structure EMPNAME
        Dim SYSID As Long
        Dim FORENAME As String
        Dim SURNAME As String
        Dim DEPT As String
    End Structure
    Private Structure CUSTNAME
        Dim SYSID As Long
        Dim NAME As String
        Dim NUMBER As Integer
        Dim ADDRESS1 As String
        Dim ADDRESS2 As String
        Dim ADDRESS3 As String
        Dim ADDRESS4 As String
        Dim ADDRESS5 As String
        Dim POSTCODE As String
        Dim DELADDID As Long
    End Structure
    Private Structure SUPPNAME
        Dim SYSID As Long
        Dim CODE As String
        Dim NAME As String
        Dim CONTACTFORENAME As String
        Dim CONTACTSURNAME As String
        Dim ADDRESS1 As String
        Dim ADDRESS2 As String
        Dim ADDRESS3 As String
        Dim ADDRESS4 As String
        Dim ADDRESS5 As String
        Dim POSTCODE As String
    End Structure
    Private Structure ITEMID
        Dim ITEMROW As Integer
        Dim SYSID As Long
    End Structure

#End Region
    ' returns no value when the OPEN purchase order form is accessed.


#Region "Element Declarations"

    ''' <summary>
    ''' For each s3COLOURS row named 'NOT REQUIRED', links the stock item to that colour in
    ''' s3STOCKCOLOURS under a new seed, then adds its levels row. There is no Catch, so an insert
    ''' failure reaches the caller once the Finally has closed the recordset; otherwise the result
    ''' is 1.
    ''' </summary>
    Private Function ADDCOLOURS(ByVal MainCode As Long) As Long
        Dim myCOMM As New OleDbCommand 'STOCK TO DB Command Object
        Dim mySQL As String 'New Colour to DB SQL
        'Add the Coulour not required first (be popping new seed number in)
        'Select Not Required code
        'then iterate through the rest and add with the Not Required code
        Dim nRECORDSET As New ADODB.Recordset
        Dim strSQL As String
        Dim mySEED As String 'SEED FOR STOCK TO ALLOW
        strSQL = "SELECT * FROM s3COLOURS WHERE cNAME='NOT REQUIRED'"
        ' The recordset is opened before the Try, so if Open fails there is nothing for the
        ' Finally to close.
        nRECORDSET.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
        ' With no matching row, MoveFirst raises an ADO error, which passes out through the
        ' Finally.
        nRECORDSET.MoveFirst()
        Do Until nRECORDSET.EOF
            mySEED = s3GBCode.GetNewSeed(myDad).ToString
            mySQL = "INSERT INTO s3STOCKCOLOURS (SYSID,sSTOCKID,sCOLOURID) VALUES (" & mySEED & "," & MainCode.ToString & "," & nRECORDSET("SYSID").Value.ToString & ")"
            myCOMM.Connection = myDad.myOleConnection
            myCOMM.CommandText = mySQL
            Call myCOMM.ExecuteScalar()

            ' AddLevels is given the new s3STOCKCOLOURS SYSID held in mySEED, not the colour's own
            ' SYSID, and stores it in sCOLOURID.
            AddLevels(MainCode, CLng(mySEED))
            nRECORDSET.MoveNext()
        Loop
        Finally
            nRECORDSET.Close()
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Inserts one s3STOCKLEVELS row for the stock item and colour link. Any error is shown in a
    ''' message box and not rethrown, so the loop in ADDCOLOURS carries on.
    ''' </summary>
    Private Sub AddLevels(ByVal MainCode As Long, ByVal ColId As Long)
        Dim myCOMM As New OleDbCommand 'STOCK TO DB Command Object
        Dim mySQL As String 'New Colour to DB SQL
        Dim nRECORDSET As New ADODB.Recordset
        Dim mySEED As String 'SEED FOR STOCK TO ALLOW
        Try
            mySEED = s3GBCode.GetNewSeed(myDad).ToString

            ' For MainCode 500, ColId 7001 and seed 7002, this gives VALUES
            ' (7002,500,7001,99,0,0,0,0): max level 99, and min, allocated, current and on order
            ' all 0.
            mySQL = "INSERT INTO s3STOCKLEVELS (SYSID,sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER) " & "VALUES (" & mySEED & "," & MainCode.ToString & "," & ColId.ToString & ",99,0,0,0,0)"
            myCOMM.Connection = myDad.myOleConnection
            myCOMM.CommandText = mySQL
            Try
                Call myCOMM.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' For each 'NOT REQUIRED' range, inserts a costing row whose list price is the text in
    ''' txtItemValue and whose lead time is 10, then a range levels row. Errors are caught and
    ''' shown, so the loop stops at the first failure, but the function still returns 1.
    ''' </summary>
    Private Function ADDRANGE(ByVal MainCode As Long, ByVal sCODE As String) As Long
        Dim myCOMM As New OleDbCommand 'STOCK TO DB Command Object
        Dim mySQL As String
        Dim nRECORDSET As New ADODB.Recordset
        Dim strSQL As String
        Dim sDate As String
        Dim mySEED As String 'SEED FOR STOCK TO ALLOW
        strSQL = "SELECT * FROM s3RANGES WHERE rRANGENAME='NOT REQUIRED'"
        nRECORDSET.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            nRECORDSET.MoveFirst()
            Do Until nRECORDSET.EOF
                sDate = Format(Now(), "hh:mm:ss")
                mySEED = s3GBCode.GetNewSeed(myDad).ToString
                Dim CodeSupp As String
                Dim sCostPrice, sListPrice As String
                CodeSupp = GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", arrSUPPNAME(cboxSuppName.SelectedIndex).CODE)

                sCostPrice = txtItemValue.Text
                sListPrice = txtItemValue.Text
                mySQL = "INSERT INTO s3STOCKRANGECOSTING ("
                mySQL += "SYSID,"
                mySQL += "sSTOCKID,"
                mySQL += "sRANGEID,"
                mySQL += "sLISTPRICE,"
                mySQL += "sLEADTIME"
                mySQL += ") VALUES ("
                mySQL += mySEED & ","
                mySQL += MainCode.ToString & ","
                mySQL += nRECORDSET("SYSID").Value.ToString & ",'"
                ' Apostrophes are doubled so the price text stays inside its quoted literal;
                ' "12.50" is written as '12.50'.
                mySQL += Replace(sListPrice, "'", "''") & "',"
                mySQL += "10"
                mySQL += ")"
                myCOMM.Connection = myDad.myOleConnection
                myCOMM.CommandText = mySQL
                Call myCOMM.ExecuteScalar()

                ' The range's own SYSID is passed here. It is read as text and converted to the
                ' Long parameter by the call.
                AddRangeLevels(MainCode, nRECORDSET("SYSID").Value.ToString)
                nRECORDSET.MoveNext()
            Loop
            sDate = Format(Now(), "MM/dd/yyyy")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            nRECORDSET.Close()
        End Try
        Return 1
    End Function

    ''' <summary>
    ''' Inserts one s3STOCKRANGELEVELS row. The column order differs from s3STOCKLEVELS: current,
    ''' allocated, max, min, on order, giving 0,0,99,0,0. Errors are shown and not rethrown.
    ''' </summary>
    Private Sub AddRangeLevels(ByVal MainCode As Long, ByVal RangeId As Long)
        Dim myCOMM As New OleDbCommand 'STOCK TO DB Command Object
        Dim mySQL As String
        Dim nRECORDSET As New ADODB.Recordset
        Dim mySEED As String 'SEED FOR STOCK TO ALLOW
        Try
            mySEED = s3GBCode.GetNewSeed(myDad).ToString

            mySQL = "INSERT INTO s3STOCKRANGELEVELS (SYSID,sSTOCKID,sRANGEID,sCURRENT,sALLOCATED,sMAX,sMIN,sONORDER) VALUES (" & mySEED & "," & MainCode.ToString & "," & RangeId.ToString & ",0,0,99,0,0)"
            myCOMM.Connection = myDad.myOleConnection
            myCOMM.CommandText = mySQL
            Try
                Call myCOMM.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Adds a bill-of-materials row in which bSTOCKID and bCHILD are both MainCode, with quantity
    ''' 1. An insert failure is swallowed with no message.
    ''' </summary>
    Private Sub ADDBOM(ByVal MainCode As Long)

        Dim myCOMM As New OleDbCommand
        Dim mySQL As String

        Dim mySEED As String 'SEED FOR STOCK TO ALLOW

        mySEED = s3GBCode.GetNewSeed(myDad).ToString

        mySQL = "INSERT INTO s3BILLOFMATERIALS (SYSID,bSTOCKID,bCHILD,bQTY) " & "VALUES (" & mySEED & "," & MainCode.ToString & "," & MainCode.ToString & ",1)"
        myCOMM.Connection = myDad.myOleConnection
        myCOMM.CommandText = mySQL
        Try
            Call myCOMM.ExecuteScalar()
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "Get DB Data"

    ''' <summary>
    ''' Pressing Enter in the code box fires btnCodeSearch, so both run the same search.
    ''' </summary>
    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnCodeSearch.PerformClick()
        End If
    End Sub

#End Region

    Private Sub chkReqDelDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReqDelDate.CheckedChanged
        ' SavePO writes a requested delivery date only while this box is checked, and btnSavePO
        ' will not save without it.
        dtpReqDelDate.Enabled = chkReqDelDate.Checked
    End Sub

    Private Sub cboxSuppName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSuppName.Enter
        ' The supplier list is rebuilt each time the combo gains focus.
        PopSuppName(cboxSuppName)
    End Sub

    Private Sub btnFindDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDel.Click
        If Trim(txtDelSearch.Text) <> "" Then FindDel(txtDelSearch.Text, lvDelAdds)
    End Sub

    ''' <summary>
    ''' AND binds tighter than OR in the WHERE, so each OR branch carries its own DELIVERY='Y' test.
    ''' A row matches when the address is flagged for delivery and any of the customer name, the
    ''' five address lines or the postcode contains the text. For example, "Mill" matches an
    ''' ADDRESS1 of "Mill Lane".
    ''' </summary>
    Private Sub FindDel(ByVal mySearch As String, ByVal myLV As ListView)
        Dim mySQL As String = ""
        Dim myRECORDSET As New ADODB.Recordset
        ' Doubling apostrophes keeps search text that contains one inside each LIKE literal.
        mySearch = Replace(mySearch, "'", "''")
        mySQL = "SELECT s3CUSTOMER.NAME, s3CUSTOMERADDRESSES.ADDRESS1, s3CUSTOMERADDRESSES.ADDRESS2, " & _
 "s3CUSTOMERADDRESSES.ADDRESS3, s3CUSTOMERADDRESSES.ADDRESS4, s3CUSTOMERADDRESSES.ADDRESS5, " & _
 "s3CUSTOMERADDRESSES.POSTCODE, s3CUSTOMERADDRESSES.SYSID FROM s3CUSTOMERADDRESSES " & _
 "RIGHT OUTER JOIN s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID " & _
 "WHERE (s3CUSTOMER.NAME LIKE '%" & mySearch & "%') AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') " & _
 "OR (s3CUSTOMERADDRESSES.ADDRESS1 LIKE '%" & mySearch & "%') AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') " & _
 "OR (s3CUSTOMERADDRESSES.ADDRESS2 LIKE '%" & mySearch & "%') AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') " & _
 "OR (s3CUSTOMERADDRESSES.ADDRESS3 LIKE '%" & mySearch & "%') AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') " & _
 "OR (s3CUSTOMERADDRESSES.ADDRESS4 LIKE '%" & mySearch & "%') AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') " & _
 "OR (s3CUSTOMERADDRESSES.ADDRESS5 LIKE '%" & mySearch & "%') AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') " & _
 "OR (s3CUSTOMERADDRESSES.POSTCODE LIKE '%" & mySearch & "%') AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y')"
        ' RecordCount is tested below, which needs a cursor that knows its row count, so a keyset
        ' cursor is used.
        myRECORDSET.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' The list is cleared even when nothing matches, so results from an earlier search never
        ' remain.
        myLV.Items.Clear()
        If myRECORDSET.RecordCount > 0 Then
            Dim itmx As ListViewItem
            Dim COMPID As String
            myRECORDSET.MoveFirst()
            Do Until myRECORDSET.EOF
                ' Column 0 holds the address SYSID. btnUseDel reads it back as the delivery
                ' address ID, and reads sub-items 2 to 7 as the address lines.
                COMPID = myRECORDSET("SYSID").Value.ToString
                itmx = New ListViewItem(COMPID)
                itmx.SubItems.Add(s3GBCode.FixNull(myRECORDSET("NAME").Value))
                itmx.SubItems.Add(s3GBCode.FixNull(myRECORDSET("ADDRESS1").Value))
                itmx.SubItems.Add(s3GBCode.FixNull(myRECORDSET("ADDRESS2").Value))
                itmx.SubItems.Add(s3GBCode.FixNull(myRECORDSET("ADDRESS3").Value))
                itmx.SubItems.Add(s3GBCode.FixNull(myRECORDSET("ADDRESS4").Value))
                itmx.SubItems.Add(s3GBCode.FixNull(myRECORDSET("ADDRESS5").Value))
                itmx.SubItems.Add(s3GBCode.FixNull(myRECORDSET("POSTCODE").Value))
                myLV.Items.AddRange(New ListViewItem() {itmx})
                myRECORDSET.MoveNext()
            Loop
        End If
        myRECORDSET.Close()
    End Sub


    Private Sub btnChangeDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeDel.Click
        pDel.Visible = True
        ' Centres pDel inside Panel1. With Panel1 800 wide and pDel 300 wide, Left becomes 400 -
        ' 150 = 250.
        pDel.Left = (Panel1.Width / 2) - (pDel.Width / 2)
        pDel.Top = (Panel1.Height / 2) - (pDel.Height / 2)
    End Sub

    Private Sub btnCloseDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDel.Click
        pDel.Visible = False
    End Sub

    Private Sub txtDelSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDelSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(txtDelSearch.Text) <> "" Then FindDel(txtDelSearch.Text, lvDelAdds)
        End If
    End Sub

    Private Sub txtDelSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDelSearch.TextChanged

    End Sub

    Private Sub btnUseDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseDel.Click
        If lvDelAdds.SelectedItems.Count > 0 Then
            lblDELADDID.Text = lvDelAdds.SelectedItems(0).SubItems(0).Text
            txtDelAddress.Text = lvDelAdds.SelectedItems(0).SubItems(2).Text & vbCrLf
            txtDelAddress.Text = txtDelAddress.Text & lvDelAdds.SelectedItems(0).SubItems(3).Text & vbCrLf
            txtDelAddress.Text = txtDelAddress.Text & lvDelAdds.SelectedItems(0).SubItems(4).Text & vbCrLf
            txtDelAddress.Text = txtDelAddress.Text & lvDelAdds.SelectedItems(0).SubItems(5).Text & vbCrLf
            txtDelAddress.Text = txtDelAddress.Text & lvDelAdds.SelectedItems(0).SubItems(6).Text & vbCrLf
            txtDelAddress.Text = txtDelAddress.Text & lvDelAdds.SelectedItems(0).SubItems(7).Text
            If myCurrentMode = "AMEND" Then
                UpdateData("s3POMAIN", "pDELADDID", lblDELADDID.Text, "pPONO=" & lblOrderNo.Text)
                s3GBCode.cMsgBoxOK("Ok", "The New Delivery Address has been Saved.", "Success", False, False)
            End If
            pDel.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Joins the four strings as given and adds no quoting, so callers must pass text values
    ''' already wrapped in quotes and numbers bare. ("s3POMAIN","pDIRECTDEL","'True'","pPONO=1234")
    ''' gives UPDATE s3POMAIN SET pDIRECTDEL='True' WHERE pPONO=1234.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim mySQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myCOMM As New OleDbCommand
        With myDad
            myCOMM.CommandText = mySQL
            myCOMM.Connection = .myOleConnection
            myCOMM.ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Fills txtDelAddress in the same six-line layout as btnUseDel. If no row matches, the text
    ''' box is left unchanged; myDelID goes into the SQL as a bare number.
    ''' </summary>
    Private Sub GetDelAdd(ByVal myDelID As String)
        Dim mySQL As String = ""
        Dim myRECORDSET As New ADODB.Recordset
        mySQL = "SELECT * FROM s3CUSTOMERADDRESSES WHERE SYSID=" & myDelID
        myRECORDSET.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRECORDSET.RecordCount > 0 Then
            txtDelAddress.Text = s3GBCode.FixNull(myRECORDSET("ADDRESS1").Value) & vbCrLf
            txtDelAddress.Text = txtDelAddress.Text & s3GBCode.FixNull(myRECORDSET("ADDRESS2").Value) & vbCrLf
            txtDelAddress.Text = txtDelAddress.Text & s3GBCode.FixNull(myRECORDSET("ADDRESS3").Value) & vbCrLf
            txtDelAddress.Text = txtDelAddress.Text & s3GBCode.FixNull(myRECORDSET("ADDRESS4").Value) & vbCrLf
            txtDelAddress.Text = txtDelAddress.Text & s3GBCode.FixNull(myRECORDSET("ADDRESS5").Value) & vbCrLf
            txtDelAddress.Text = txtDelAddress.Text & s3GBCode.FixNull(myRECORDSET("POSTCODE").Value)
        End If
        myRECORDSET.Close()
    End Sub

    ''' <summary>
    ''' Only account codes linked to the current user are offered. A result of 0, meaning nothing
    ''' was picked, leaves lblAccCodeID as it was.
    ''' </summary>
    Private Sub btnLUAccCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLUAccCode.Click
        Dim myDat As Long = 0
        Dim mySQL As String = "SELECT sACCNO, sACCDESC, s3COSTCENTRECODES.SYSID FROM s3COSTCENTRECODEUSERS LEFT OUTER JOIN " & _
        "s3COSTCENTRECODES ON s3COSTCENTRECODEUSERS.cACCID = s3COSTCENTRECODES.SYSID WHERE" & _
        "(s3COSTCENTRECODEUSERS.cUSERID = " & Str(myDad.UserId) & ")"
        ' The text box receives the code from the first column, and the returned value is the ID
        ' from the third.
        myDat = ShowLookUp(mySQL, "Code,Description,ID", txtAccCode)
        If myDat <> 0 Then lblAccCodeID.Text = myDat
    End Sub

    ''' <summary>
    ''' Works the same way as the account code lookup, over cost centres linked to the user.
    ''' </summary>
    Private Sub btnLUCostCentre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLUCostCentre.Click
        Dim myDat As Long = 0
        Dim mySQL As String = "SELECT CODE,DESCRIPTION,s3COSTCENTRES.SYSID FROM s3COSTCENTREUSERS LEFT OUTER JOIN " & _
        "s3COSTCENTRES ON s3COSTCENTREUSERS.cCOSTCENTREID = s3COSTCENTRES.SYSID WHERE" & _
        "(s3COSTCENTREUSERS.cUSERID = " & Str(myDad.UserId) & ")"
        myDat = ShowLookUp(mySQL, "Code,Description,ID", txtCostCentre)
        If myDat <> 0 Then lblCostCentreID.Text = myDat
    End Sub

    ''' <summary>
    ''' Splits myColumns at commas into list headers. "Code,Description,ID" adds Code at i=5 and
    ''' Description at i=17, each 40 wide, then ID at the last character, 15 wide. The result is the
    ''' SYSID in sub-item 2 of the first selection; with nothing selected the function value is
    ''' never assigned, so it stays at the Long default of 0.
    ''' </summary>
    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myControl As Control) As Long
        Cursor.Current = Cursors.WaitCursor
        Dim myLV As New Windows.Forms.ListView
        Dim i As Short = 0
        Dim myHead As String = ""
        For i = 1 To Len(myColumns)
            If Mid(myColumns, i, 1) <> "," Then
                myHead = myHead & Mid(myColumns, i, 1)
            Else
                myLV.Columns.Add(myHead, 40, HorizontalAlignment.Left)
                myHead = ""
            End If
            If i = Len(myColumns) Then myLV.Columns.Add(myHead, 15, HorizontalAlignment.Left)
        Next i
        With myDad
            myLV = s3GBCode.DbPickerNoTick("Please Select an Item", .myConnection, myLV, mySQL, False)
        End With
        Cursor.Current = Cursors.Default
        ' Both statements after the colon belong to the single-line If, so the text box and the
        ' result change together or not at all.
        If myLV.SelectedItems.Count > 0 Then myControl.Text = myLV.SelectedItems(0).SubItems(0).Text : ShowLookUp = CLng(myLV.SelectedItems(0).SubItems(2).Text)
    End Function

    ''' <summary>
    ''' Needs a saved order number. The date is written as quoted MM/dd/yyyy text, so the 5th of
    ''' March is stored as 03/05/ followed by the year.
    ''' </summary>
    Private Sub btnChangeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeDate.Click
        If lblOrderNo.Text <> "" Then
            UpdateData("s3POMAIN", "pREQDELDATE", "'" & Format(dtpReqDelDate.Value, "MM/dd/yyyy") & "'", "pPONO=" & lblOrderNo.Text)
            s3GBCode.cMsgBoxOK("Ok", "Requested Delivery date changed.", "Done", False, False)
        Else
            s3GBCode.cMsgBoxOK("Ok", "You must Save the New PO first before you can Save a new Requested Delivery Date.", "Error", False, False)
        End If
    End Sub

    Private Sub chkboxDD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxDD.CheckedChanged
    End Sub

    ''' <summary>
    ''' Click is handled instead of CheckedChanged, so only a user click writes to the database. By
    ''' the time Click fires, Checked already holds the new state.
    ''' </summary>
    Private Sub chkboxDD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxDD.Click
        Try
            If lblOrderNo.Text <> "" Then
                If chkboxDD.Checked Then
                    UpdateData("s3POMAIN", "pDIRECTDEL", "'True'", "pPONO=" & lblOrderNo.Text)
                    s3GBCode.cMsgBoxOK("Ok", "PO Set as a Direct Delivery.", "Done", False, False)
                Else
                    UpdateData("s3POMAIN", "pDIRECTDEL", "'False'", "pPONO=" & lblOrderNo.Text)
                    s3GBCode.cMsgBoxOK("Ok", "PO Un-Set as a Direct Delivery.", "Done", False, False)
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "To set a PO as a Direct Delivery please create your PO first then Amend it after you've Saved it.", "Note", False, False)
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error setting PO as Direct Delivery.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' sender is read late-bound. A control with no Text property, or with empty text, falls back
    ''' to the "Help" caption, and the control's Name with the form's Name selects the help shown.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sText As String
        Try
            sText = sender.text
        Catch ex As Exception
            sText = "Help"
        End Try
        If sText = "" Then sText = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sText, Nothing)
    End Sub

    ''' <summary>
    ''' Children are visited before their parent gets its handler, so every nested control at any
    ''' depth is covered.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myControl As Control

        For Each myControl In ParentCont.Controls
            If myControl.Controls.Count > 0 Then
                ItterateControls(myControl)
            End If
            Try
                AddHandler myControl.MouseHover, AddressOf DoHelp 'Attach
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs once when the form loads, wiring hover help over the whole form.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged

    End Sub

    Private Sub chkboxOverideQty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxOveridePOQty.CheckedChanged

    End Sub
    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click


    End Sub

End Class
