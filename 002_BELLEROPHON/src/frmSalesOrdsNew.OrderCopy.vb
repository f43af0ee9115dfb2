' Copies an existing sales order into a new one, swapping in a range, carcass colour, worktop
' colour, door and drawer chosen on the copy panel. btnCopyOrder_Click checks those entries in a
' fixed order and stops at the first bad one. It turns each valid entry into a database ID, stores
' it as text in the hidden boxes tbCopyRange, tbCopyCarc, tbCopyWtop, tbCopyDoor and tbCopyDraw,
' then calls CopyFromOrder. CopyFromOrder reads those boxes directly and inserts the new header,
' info, price, type and detail rows, counting failures in myCount and listing them in rtErrors.
' Cancelling and finishing a copy both clear the entry and ID boxes.
Imports System

Imports System.Math
Imports System.Convert
Imports System.Data.OleDb
Imports System.Data.DataRow
Imports System.Drawing
Imports System.Drawing.Printing

Imports ADODB

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.columns
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DundasWinChart
Imports DevExpress.Utils.Win
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Copy Order"
    ''' <summary>
    ''' Each check runs only while bError is still False, so the user is told about one bad field at
    ''' a time and focus lands on that field. A GetID result of 0 is treated as "not found".
    ''' </summary>
    Private Sub btnCopyOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyOrder.Click
        Dim bError As Boolean = False
        Dim nID As Long = 0
        Dim bBlank As Boolean, s As String, s2 As String

        If bError = False Then
            If tbRangeCopy.Properties.Items.Contains(tbRangeCopy.Text) = False Then
                bError = True
                s3GBCode.cMsgBoxOK("Ok", "The " & LabelControl16.Text & " you have entered doesn't appear to be a valid one. Please check and re-enter.", "Information", False, False)
                tbRangeCopy.Focus()
                tbRangeCopy.SelectAll()
            Else
                ' The range text was already matched against the dropdown's items, so its ID is
                ' stored without a zero check. The ID is kept as text because CopyFromOrder
                ' splices it straight into SQL.
                nID = GetID("SYSID", "s3RANGES", "rRANGENAME='" & s3GBCode.CheckString(tbRangeCopy.Text) & "'")
                tbCopyRange.Text = nID
            End If
        End If

        If bError = False Then
            ' The carcass colour has no visibility test, so it is always required and must resolve
            ' to a non-zero SYSID in s3COLOURS.
            nID = GetID("SYSID", "s3COLOURS", "cNAME='" & s3GBCode.CheckString(tbCarcCopy.Text) & "'")
            If nID = 0 Then
                bError = True
                s3GBCode.cMsgBoxOK("Ok", "The " & LabelControl17.Text & " you have entered doesn't appear to be a valid one. Please check and re-enter.", "Information", False, False)
                tbCarcCopy.Focus()
                tbCarcCopy.SelectAll()
            Else
                tbCopyCarc.Text = nID
            End If
        End If

        If bError = False Then
            ' The worktop is optional. A hidden box or a blank entry both store 0, so the later
            ' SQL still gets a numeric literal in that column.
            If tbWtopCopy.Visible Then
                If Trim(tbWtopCopy.Text) <> "" Then
                    nID = GetID("SYSID", "s3COLOURS", "cNAME='" & s3GBCode.CheckString(tbWtopCopy.Text) & "'")
                    If nID = 0 Then
                        bError = True
                        s3GBCode.cMsgBoxOK("Ok", "The " & LabelControl18.Text & " you have entered doesn't appear to be a valid one. Please check and re-enter.", "Information", False, False)
                        tbWtopCopy.Focus()
                        tbWtopCopy.SelectAll()
                    Else
                        tbCopyWtop.Text = nID
                    End If
                Else
                    tbCopyWtop.Text = 0
                End If
            Else
                tbCopyWtop.Text = 0
            End If
        End If

        If bError = False Then
            If tbDefDoorCopy.Visible Then
                If Trim(tbDefDoorCopy.Text) <> "" Then
                    ' A door passes only if it is one of the dropdown's items and its sOURCODE
                    ' also resolves to a non-zero sSTOCKID. Either failure shows the same message.
                    If tbDefDoorCopy.Properties.Items.Contains(tbDefDoorCopy.Text) = True Then
                        nID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & s3GBCode.CheckString(tbDefDoorCopy.Text) & "'")
                        If nID = 0 Then
                            bError = True
                            s3GBCode.cMsgBoxOK("Ok", "The " & LabelControl19.Text & " you have entered doesn't appear to be a valid one. Please check and re-enter.", "Information", False, False)
                            tbDefDoorCopy.Focus()
                            tbDefDoorCopy.SelectAll()
                        Else
                            tbCopyDoor.Text = nID
                        End If
                    Else
                        bError = True
                        s3GBCode.cMsgBoxOK("Ok", "The " & LabelControl19.Text & " you have entered doesn't appear to be a valid one. Please check and re-enter.", "Information", False, False)
                        tbDefDoorCopy.Focus()
                        tbDefDoorCopy.SelectAll()
                    End If
                Else
                    tbCopyDoor.Text = 0
                End If
            Else
                tbCopyDoor.Text = 0
            End If

        End If

        If bError = False Then
            ' The drawer follows the same rules as the door: optional when hidden or blank,
            ' otherwise it must be in the list and resolve to a stock ID.
            If tbDefDrawerCopy.Visible Then
                If Trim(tbDefDrawerCopy.Text) <> "" Then
                    If tbDefDrawerCopy.Properties.Items.Contains(tbDefDrawerCopy.Text) = True Then
                        nID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & s3GBCode.CheckString(tbDefDrawerCopy.Text) & "'")
                        If nID = 0 Then
                            bError = True
                            s3GBCode.cMsgBoxOK("Ok", "The " & LabelControl20.Text & " you have entered doesn't appear to be a valid one. Please check and re-enter.", "Information", False, False)
                            tbDefDrawerCopy.Focus()
                            tbDefDrawerCopy.SelectAll()
                        Else
                            tbCopyDraw.Text = nID
                        End If
                    Else
                        bError = True
                        s3GBCode.cMsgBoxOK("Ok", "The " & LabelControl20.Text & " you have entered doesn't appear to be a valid one. Please check and re-enter.", "Information", False, False)
                        tbDefDrawerCopy.Focus()
                        tbDefDrawerCopy.SelectAll()
                    End If
                Else
                    tbCopyDraw.Text = 0
                End If
            Else
                tbCopyDraw.Text = 0
            End If

        End If

        ' Builds the confirmation wording from the blank visible fields. s holds the door label
        ' and s2 the drawer label, and s2 gets an " or " prefix only when s is set. With both
        ' blank the prompt reads "any 'A' or 'B'", where A and B are the label texts; with only
        ' the drawer blank it reads "any 'B'".
        If bError = False Then
            s = ""
            s2 = ""
            bBlank = False
            If tbDefDoorCopy.Visible Then
                If Trim(tbDefDoorCopy.Text) = "" Then
                    bBlank = True
                    s = "'" & LabelControl19.Text & "'"
                End If
            End If
            If tbDefDrawerCopy.Visible Then
                If Trim(tbDefDrawerCopy.Text) = "" Then
                    bBlank = True
                    If s = "" Then
                        s2 = "'" & LabelControl20.Text & "'"
                    Else
                        s2 = " or '" & LabelControl20.Text & "'"
                    End If
                End If
            End If
            If bBlank = True Then
                ' Only a return of 1 from cMsgBox starts the copy. Any other answer leaves the
                ' panel open and copies nothing.
                If s3GBCode.cMsgBox("Yes", "No", "You haven't specified any " & s & s2 & " for the copy process, is this correct?", "Please Confirm", False, False) = 1 Then
                    CopyFromOrder(tbCopyOrder.Tag, tbCopyRange.Text, tbCopyCarc.Text)
                    pCopy.Visible = False
                End If
            Else
                CopyFromOrder(tbCopyOrder.Tag, tbCopyRange.Text, tbCopyCarc.Text)
                pCopy.Visible = False
            End If

        End If


    End Sub

#End Region

#Region "Top Copy"


    ''' <summary>
    ''' Resets the panel for the next use. The door and drawer ID boxes go back to "0" rather than
    ''' empty, matching the value stored when those fields are hidden.
    ''' </summary>
    Private Sub btnCancelCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelCopy.Click
        pCopy.Visible = False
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

    ''' <summary>
    ''' All inserts reuse cmdInsert on the OLE DB connection, while reads use ADODB recordsets on
    ''' myDad.myConnection. A failed step adds to myCount and to rtErrors, and the steps after it
    ''' still run.
    ''' </summary>
    Private Sub CopyFromOrder(ByVal MyOrder As String, ByVal MyRange As String, ByVal MyCarcass As String)
        rtErrors.Text = ""
        Dim cmdInsert As New OleDb.OleDbCommand
        cmdInsert.Connection = myDad.myOleConnection
        Dim SQLString As String
        Dim myCount As Short
        ' NewOrder becomes the SYSID of the new s3ORDERS row and is the order key written into
        ' every child row copied below.
        Dim NewOrder As String = s3GBCode.GetNewSOSeed(myDad).ToString
        Dim rsX As New ADODB.Recordset

        myCount = 0

        ' Looks up the status and progress rows whose code is 'ENQ', so the copy starts with those
        ' values whatever state the source order is in.
        Dim StartPri As String = GetID("SYSID", "s3ORDERSTATUS", "sCODE='ENQ'").ToString
        Dim StartPro As String = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ENQ'").ToString

        ' INSERT ... SELECT has no column list, so the values must follow the physical column
        ' order of s3ORDERS. Customer, delivery and type fields come from the source row. Creation
        ' date and time, status, progress and user are replaced, and the remaining columns get
        ' nulls or the fixed 'True','False','False'. Dates use MM/dd/yyyy text.
        SQLString = "INSERT INTO s3ORDERS SELECT " & NewOrder & ", CUSTID, USERID, DELID, '" & Format(Now, "MM/dd/yyyy HH:mm") & "', " & StartPri & ", " & StartPro & ", ORDTYPE, AMENDPERIOD, SALESOUTLET, '" & Format(Today, "MM/dd/yyyy") & "', " & myDad.UserId.ToString & ", '" & Format(Now, "HH:mm:ss") & "', null, null, DELADDID, null, null, null, null, null, null, null, null, null,null,null,null,null,'True','False','False',null,null,null,null,null,null FROM s3ORDERS WHERE SYSID= " & MyOrder

        cmdInsert.CommandText = SQLString
        Try
            ' ExecuteScalar is used only to run the statement, and its result is ignored.
            cmdInsert.ExecuteScalar()
        Catch excep As Exception
            myCount = myCount + 1
            rtErrors.Text = rtErrors.Text & "Main order table error" & vbCrLf
        End Try
        Dim NewSeed As Long = s3GBCode.GetNewSeed(myDad)

        ' Positionally substitutes the chosen range, carcass, door, drawer and worktop IDs for the
        ' source values. Those boxes must hold numbers, which the validation in btnCopyOrder_Click
        ' sets up before calling.
        SQLString = "INSERT INTO s3ORDERINFO SELECT " & NewSeed.ToString & ", sSALES, sCONTACT, sREQDELDATE, " & tbCopyRange.Text & ", " & tbCopyCarc.Text & ", " & tbCopyDoor.Text & ", " & tbCopyDraw.Text & ", sSOURCEMASTER, sSOURCEDETAIL, sAGE, sAPPDATE, sNOTES, sBUDGET, null, " & myDad.UserId.ToString & ", '" & Format(Today, "MM/dd/yyyy") & "', " & NewOrder.ToString & ", null, sCUSTREF, null, sAPPTIME, null, null, null, null, " & tbCopyWtop.Text & ", null,null FROM s3ORDERINFO WHERE sORDERID= " & MyOrder
        cmdInsert.CommandText = SQLString

        Try
            cmdInsert.ExecuteScalar()
        Catch excep As Exception
            myCount = myCount + 1
            rtErrors.Text = rtErrors.Text & "Order Info Error" & vbCrLf
        End Try

        SQLString = "SELECT * FROM agORDERPRICE WHERE OrderNo=" & MyOrder

        ' A keyset cursor is opened so that RecordCount reports the real row count before the
        ' loop. Each price row of the source order is re-inserted under NewOrder.
        rsX.Open(SQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rsX.RecordCount > 0 Then
            rsX.MoveFirst()

            Dim MyID As Long = 0
            Do While rsX.EOF = False
                MyID = s3GBCode.GetNewSeed(myDad)
                SQLString = "INSERT INTO agORDERPRICE (OrderNo,sysInvoiceValues,NetValue,VAT,bOverrideVAT,fOverrideVAL,vPaymentOpt,iUserMod,dUserDate) "
                SQLString = SQLString & "VALUES ("
                SQLString = SQLString & NewOrder & ","
                SQLString = SQLString & rsX("sysInvoiceValues").Value.ToString & ","
                SQLString = SQLString & rsX("NetValue").Value.ToString & ","
                ' Null VAT and override values are written as the literal null, and bOverrideVAT
                ' is quoted as text.
                SQLString = SQLString & IIf(IsDBNull(rsX("VAT").Value), "null", rsX("VAT").Value.ToString) & ",'"
                SQLString = SQLString & rsX("bOverrideVAT").Value.ToString & "',"
                SQLString = SQLString & IIf(IsDBNull(rsX("fOverrideVAL").Value), "null", rsX("fOverrideVAL").Value.ToString) & ","
                ' vPaymentOpt is the only value passed as a positional OLE DB parameter rather
                ' than spliced into the SQL text.
                SQLString = SQLString & "?,"
                SQLString = SQLString & myDad.UserId.ToString & ",'"
                SQLString = SQLString & Format(Now(), "MM/dd/yyyy HH:mm") & "')"
                cmdInsert.CommandText = SQLString
                ' Clearing the parameters on each pass keeps exactly one value bound to the single
                ' ? placeholder.
                cmdInsert.Parameters.Clear()
                cmdInsert.Parameters.AddWithValue("@vPaymentOpt", rsX("vPaymentOpt").Value)
                Try
                    cmdInsert.ExecuteScalar()
                Catch excep As Exception
                    myCount = myCount + 1
                    rtErrors.Text = rtErrors.Text & "Order Pricing Error" & vbCrLf
                End Try
                rsX.MoveNext()
            Loop


        End If
        rsX.Close()
        ' The remaining statements have no placeholder, so the last price row's parameter is
        ' removed before cmdInsert is reused.
        cmdInsert.Parameters.Clear()

        Dim TypeSeed As Long = s3GBCode.GetNewSeed(myDad)
        ' Copies the order's type levels and reasons under a fresh seed, pointing the copy at
        ' NewOrder.
        SQLString = "INSERT INTO s3ORDERTYPE SELECT " & TypeSeed.ToString & ", sLEVEL1, sLEVEL2, sLEVEL3, sLEVEL4, sLEVEL5, sLEVEL6, sLEVEL7, " & NewOrder.ToString & ", sReason1, sReason2 FROM s3ORDERTYPE WHERE sORDID= " & MyOrder
        cmdInsert.CommandText = SQLString
        Try
            cmdInsert.ExecuteScalar()
        Catch excep As Exception
            myCount = myCount + 1
            rtErrors.Text = rtErrors.Text & "Order Types error" & vbCrLf
        End Try



        Dim myRS2 As New ADODB.Recordset, mySELA As String
        myRS2.ActiveConnection = myDad.myConnection
        ' Only lines with sEXPLODED 'False' are copied. Ordering by SYSID inserts them in their
        ' original order. The mSYS alias keeps the detail row's own SYSID reachable through the
        ' join.
        mySELA = "SELECT s3ORDERDETAIL.SYSID as mSYS,* from s3ORDERDETAIL inner join s3ORDERINFO on s3ORDERDETAIL.sORDERID=s3ORDERINFO.sORDERID WHERE s3ORDERDETAIL.sORDERID=" & MyOrder & " AND sEXPLODED ='False' ORDER BY s3ORDERDETAIL.SYSID"
        myRS2.Open(mySELA)
        Do While myRS2.EOF = False

            ' Per-line defaults: the worktop column takes the carcass ID, the range takes the
            ' chosen range, and door and drawer are 0. The three lookups below override these when
            ' the item's type matches.
            Dim ToWtop As String = "", ToRange As String = "0", ToDoor As String = "0", ToDraw As String = "0", StartString As String

            ToWtop = tbCopyCarc.Text
            ToRange = tbCopyRange.Text

            Dim ittyp As Long = 0
            ' The INFO2 field lists stock types not linked to products. If GetItemType of the
            ' line's item equals any of their type codes, the line gets the chosen door ID. The
            ' scan stops at the first match.
            ittyp = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO2'")
            If ittyp <> 0 Then
                SQLString = "SELECT agORDERFIELDTYPES.iPRODTYPEID, s3STOCKTYPES.sTYPECODE, agORDERFIELDTYPES.bPRODLINK "
                SQLString = SQLString & "FROM agORDERFIELDTYPES LEFT OUTER JOIN "
                SQLString = SQLString & "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
                SQLString = SQLString & "WHERE (agORDERFIELDTYPES.SYSORDERFIELDS = " & ittyp.ToString & ") AND (agORDERFIELDTYPES.bPRODLINK = 'False')"
                rsX.Open(SQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If rsX.RecordCount > 0 Then
                    rsX.MoveFirst()

                    Do While rsX.EOF = False
                        If GetItemType(myRS2.Fields("sITEM").Value) = rsX("sTYPECODE").Value Then
                            ToDoor = tbCopyDoor.Text
                            Exit Do
                        Else
                            rsX.MoveNext()
                        End If
                    Loop
                End If
                rsX.Close()

            End If
            ' INFO3 works the same way for the drawer ID.
            ittyp = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO3'")
            If ittyp <> 0 Then
                SQLString = "SELECT agORDERFIELDTYPES.iPRODTYPEID, s3STOCKTYPES.sTYPECODE, agORDERFIELDTYPES.bPRODLINK "
                SQLString = SQLString & "FROM agORDERFIELDTYPES LEFT OUTER JOIN "
                SQLString = SQLString & "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
                SQLString = SQLString & "WHERE (agORDERFIELDTYPES.SYSORDERFIELDS = " & ittyp.ToString & ") AND (agORDERFIELDTYPES.bPRODLINK = 'False')"
                rsX.Open(SQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If rsX.RecordCount > 0 Then
                    rsX.MoveFirst()

                    Do While rsX.EOF = False
                        If GetItemType(myRS2.Fields("sITEM").Value) = rsX("sTYPECODE").Value Then
                            ToDraw = tbCopyDraw.Text
                            Exit Do
                        Else
                            rsX.MoveNext()
                        End If
                    Loop
                End If
                rsX.Close()
            End If

            ' For item types listed under INFO1, the worktop column gets the worktop colour ID,
            ' which can be 0. The range becomes the ID of the range named 'NOT REQUIRED'. Such a
            ' line is written with that range rather than the one the user picked.
            ittyp = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO1'")
            If ittyp <> 0 Then
                SQLString = "SELECT agORDERFIELDTYPES.iPRODTYPEID, s3STOCKTYPES.sTYPECODE, agORDERFIELDTYPES.bPRODLINK "
                SQLString = SQLString & "FROM agORDERFIELDTYPES LEFT OUTER JOIN "
                SQLString = SQLString & "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
                SQLString = SQLString & "WHERE (agORDERFIELDTYPES.SYSORDERFIELDS = " & ittyp.ToString & ") AND (agORDERFIELDTYPES.bPRODLINK = 'False')"
                rsX.Open(SQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If rsX.RecordCount > 0 Then
                    rsX.MoveFirst()

                    Do While rsX.EOF = False
                        If GetItemType(myRS2.Fields("sITEM").Value) = rsX("sTYPECODE").Value Then
                            ToWtop = tbCopyWtop.Text
                            ToRange = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
                            Exit Do
                        Else
                            rsX.MoveNext()
                        End If
                    Loop
                End If
                rsX.Close()

            End If
            ' CheckRangeCarc receives the source line's sRANGE and the chosen worktop/carcass
            ' value. Any result other than "OK" is treated as the error text: the line is skipped
            ' and the text is logged.
            Dim chkerr As String = CheckRangeCarc(myRS2.Fields("sITEM").Value.ToString, myRS2.Fields("sRANGE").Value.ToString, ToWtop, False)
            If chkerr = "OK" Then
                ' Builds the new line with a fresh seed and the substituted IDs. Zeros go into the
                ' fixed numeric positions, VAT comes from cnstVATVALUE, and the remaining columns
                ' are copied or nulled positionally.
                StartString = "INSERT INTO s3ORDERDETAIL SELECT " & s3GBCode.GetNewSeed(myDad).ToString & ", sITEM, " & ToRange & ", " & ToWtop & ", " & ToDoor & ", " & ToDraw & ", sHANDING, sDECOREND, sDECORHAND, sQTY, sLENGTH, 0, 0, " & myDad.UserId.ToString & ", '" & Format(Today, "MM/dd/yyyy") & "', " & NewOrder.ToString & ", 0, sLINENOTES, null, null, null, sEXPLODED, sWIDTH, null, null, null, null, null, null, null, null, null, null, null, null, sITEMCODE, sIGNORELIST, " & s3GBCode.cnstVATVALUE.ToString & " FROM s3ORDERDETAIL where SYSID=" & myRS2.Fields("mSYS").Value.ToString
                Dim DoInsertDetail As New OleDb.OleDbCommand
                DoInsertDetail.Connection = myDad.myOleConnection
                DoInsertDetail.CommandText = StartString
                Try
                    If s3GBCode.FixNullBool(myRS2.Fields("sEXPLODED").Value) = False Then
                        DoInsertDetail.ExecuteScalar()
                    End If
                Catch excep As Exception
                    ' A failed line insert shows its own message box for each failing line and
                    ' counts toward myCount, but adds nothing to rtErrors.
                    s3GBCode.cMsgBoxOK("Ok", "Error Copying Item.", "Item Error", False, False)
                    myCount = myCount + 1
                End Try
            Else
                rtErrors.Text = rtErrors.Text & chkerr & vbCrLf
                myCount = myCount + 1
            End If

            myRS2.MoveNext()
        Loop
        myRS2.Close()
        ' The error panel is raised only when something failed. The summary message that follows
        ' is always shown and reports the new SO number and the error count.
        If myCount > 0 Then
            Me.pErrors.Visible = True
            Me.pErrors.BringToFront()
        End If
        s3GBCode.cMsgBoxOK("OK", "New Order No SO" & NewOrder.ToString & vbCrLf & myCount.ToString & " errors encountered." & " Click 'Refresh Item Prices' on the New Copied Order.", "Order Copied", False, True)
        ' Clears the panel the same way btnCancelCopy_Click does, so the next copy starts from
        ' empty entries and door/drawer IDs of "0".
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

#End Region

End Class
