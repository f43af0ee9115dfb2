' Two groups of routines sit here, all working on the stock record in iStockSYSCODE or on new
' stock IDs passed in. The first group changes prices in s3STOCKRANGECOSTING, range by range, for
' the ranges listed in lvRangeSel. The second group adds related rows for a stock item: a
' description, bill-of-materials links, colour links with their level rows, and default range
' costing with range levels. New keys come from s3GBCode.GetNewSeed. Rows are read through ADODB
' on myDad.myConnection and written through OleDb on myDad.myOleConnection. Most insert failures
' show a message and processing carries on.
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports ADODB
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Applies a percentage or flat change to column myField of the current stock's costing rows,
    ''' one listed range at a time; addSub picks "+" or "-".
    ''' </summary>
    Private Sub LiftCost(ByVal myField As String, ByVal addSub As String)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim x As Int16
        ' Every box is cleared first, so ticks then mark the ranges already processed as the loop
        ' moves down the list.
        For x = 0 To lvRangeSel.Items.Count - 1
            lvRangeSel.Items(x).Checked = False
        Next
        For x = 0 To lvRangeSel.Items.Count - 1
            lvRangeSel.Items(x).Checked = True
            lvRangeSel.EnsureVisible(x)
            lvRangeSel.Refresh()
            Dim addSubExec As New OleDb.OleDbCommand
            Dim chgAmount As Double = 0
            Dim rs As New ADODB.Recordset
            Dim chgLeadExec As New OleDb.OleDbCommand
            Dim myStr As String = "SELECT * FROM s3STOCKRANGECOSTING WHERE sRANGEID=" & lvRangeSel.Items(x).SubItems(1).Text & " and sSTOCKID=" & iStockSYSCODE.ToString
            ' A keyset cursor makes RecordCount the real row count, which the progress bar maximum
            ' below relies on.
            rs.Open(myStr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                Dim valToAdd As Double
                ProgressBar2.Minimum = 0
                ProgressBar2.Maximum = rs.RecordCount
                ProgressBar2.Value = 0
                While Not rs.EOF
                    If rbPerc.Checked = True Then
                        ' Percent mode takes a share of the row's current value, e.g. 200 at 10%
                        ' gives 20. Flat mode adds the spinner value itself.
                        valToAdd = (rs.Fields(myField).Value / 100) * NumericUpDown1.Value
                    Else
                        valToAdd = Convert.ToDouble(NumericUpDown1.Value)
                    End If
                    Select Case addSub
                        Case "+"
                            ' With "+", 200 plus 20 gives 220. The new value is worked out here
                            ' and written as a literal, not computed in SQL.
                            chgAmount = CDbl(rs.Fields(myField).Value) + valToAdd
                        Case "-"
                            chgAmount = CDbl(rs.Fields(myField).Value) - valToAdd
                    End Select
                    If cbRound.Checked = True Then
                        ' cbRound rounds the final price to a whole number; otherwise it keeps two
                        ' decimals, e.g. 219.996 becomes 220.
                        chgAmount = System.Math.Round(chgAmount, 0)
                    Else
                        chgAmount = System.Math.Round(chgAmount, 2)
                    End If
                    ' Invariant culture keeps the decimal point a dot whatever the user's locale,
                    ' so the SQL number parses; each row is updated by its own SYSID.
                    myStr = "UPDATE s3STOCKRANGECOSTING SET " & myField & "=" & chgAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE  SYSID=" & rs.Fields("SYSID").Value.ToString
                    chgLeadExec.Connection = myDad.myOleConnection
                    chgLeadExec.CommandText = myStr
                    Try
                        chgLeadExec.ExecuteScalar()
                    Catch ex As System.Exception
                        ' A failed update is reported and the loop goes on with the next costing
                        ' row.
                        s3GBCode.cMsgBoxOK("Ok", "Error changing the price for '" & lvRangeSel.Items(x).SubItems(0).Text & "'", "Error", False, False)
                    End Try
                    ProgressBar2.Value += 1
                    rs.MoveNext()
                End While
            End If
            rs.Close()
        Next
        ' The bar is reset once every range has been handled.
        ProgressBar2.Value = 0
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Does the same as LiftCost, but for every stock item whose sSTOCKTYPE equals pProdType, not
    ''' only the open record.
    ''' </summary>
    Private Sub LiftCost2(ByVal myField As String, ByVal addSub As String, ByVal pProdType As Long)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim x As Int16
        For x = 0 To lvRangeSel.Items.Count - 1
            lvRangeSel.Items(x).Checked = False
        Next
        For x = 0 To lvRangeSel.Items.Count - 1
            lvRangeSel.Items(x).Checked = True
            lvRangeSel.EnsureVisible(x)
            lvRangeSel.Refresh()
            Dim addSubExec As New OleDb.OleDbCommand
            Dim rs As New ADODB.Recordset
            Dim chgLeadExec As New OleDb.OleDbCommand
            ' The subquery widens the match to all stock of the given type within each range.
            Dim myStr As String = "SELECT * FROM s3STOCKRANGECOSTING WHERE sRANGEID=" & lvRangeSel.Items(x).SubItems(1).Text & " and sSTOCKID IN (" & _
            "SELECT sSTOCKID from s3STOCKDESCRIPTION WHERE sSTOCKTYPE=" & pProdType.ToString & ") "
            rs.Open(myStr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                Dim valToAdd As Double
                ProgressBar2.Minimum = 0
                ProgressBar2.Maximum = rs.RecordCount
                ProgressBar2.Value = 0
                While Not rs.EOF
                    If rbPerc.Checked = True Then
                        valToAdd = (rs.Fields(myField).Value / 100) * NumericUpDown1.Value
                        ' Here only the percentage amount is rounded, not the resulting price,
                        ' e.g. 199.99 at 10% gives 19.999, rounded to 20.00, and the price becomes
                        ' 219.99.
                        If cbRound.Checked = True Then
                            valToAdd = System.Math.Round(valToAdd, 0)
                        Else
                            valToAdd = System.Math.Round(valToAdd, 2)
                        End If
                    Else
                        valToAdd = Convert.ToDouble(NumericUpDown1.Value)
                    End If
                    ' The database applies the change to its own current value (field + amount or
                    ' field - amount), so addSub is put straight into the SQL as the operator.
                    myStr = "UPDATE s3STOCKRANGECOSTING SET " & myField & "=" & myField & addSub & valToAdd.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE  SYSID=" & rs.Fields("SYSID").Value.ToString
                    chgLeadExec.Connection = myDad.myOleConnection
                    chgLeadExec.CommandText = myStr
                    Try
                        chgLeadExec.ExecuteScalar()
                    Catch ex As System.Exception
                        s3GBCode.cMsgBoxOK("Ok", "Error changing the price for '" & lvRangeSel.Items(x).SubItems(0).Text & "'", "Error", False, False)
                    End Try
                    ProgressBar2.Value += 1
                    rs.MoveNext()
                End While
            End If
            rs.Close()
        Next
        ProgressBar2.Value = 0
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Clicking the base label acts the same as pressing the Get Locations button.
    ''' </summary>
    Private Sub lBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lBase.Click
        btGetLocations.PerformClick()
    End Sub

    ''' <summary>
    ''' Clears the parent form's open flag and removes this screen's user registration. Each step
    ''' has its own Try, so a failure in the first does not skip the second.
    ''' </summary>
    Private Sub frmStockRecords_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bmyStockRecords = False
        Catch ex As Exception
        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds the item typed in tbAddCode as a component of the current stock record in
    ''' s3BILLOFMATERIALS, then refreshes the BOM view.
    ''' </summary>
    Private Sub btAddSubFromCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddSubFromCode.Click
        ' Quotes in the code are doubled so the text stays one SQL string literal.
        Dim iChildCode As Long = ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & tbAddCode.Text.Replace("'", "''") & "'")
        ' The checks run in order: quantity above zero, not the record itself, code found. Each
        ' failure shows its own message.
        If Val(tbQTY.Text) > 0 Then
            If Not iChildCode = iStockSYSCODE Then
                If iChildCode > 0 Then
                    Try
                        ' The handing value is taken from cbSYSHAND at the index selected in
                        ' cbHand, so the two lists must stay in the same order. bCHILDORDER is the
                        ' parent's existing row count plus one, e.g. 3 existing components make
                        ' the new one 4.
                        Me.InsertData("s3BILLOFMATERIALS", "SYSID,bCHILD,bSTOCKID,bQTY,bHANDING,bCHILDORDER", _
                            s3GBCode.GetNewSeed(myDad).ToString & "," & iChildCode.ToString & "," & iStockSYSCODE.ToString & "," & _
                            Str(Val(tbQTY.Text)) & "," & cbSYSHAND.Items(cbHand.SelectedIndex).ToString & "," & _
                            Str(s3GBCode.CondRecordCount(myDad, "s3BILLOFMATERIALS", "bSTOCKID=" & iStockSYSCODE.ToString) + 1))
                        ' Removes any row that links this stock item to itself as its own child.
                        DELETEData("s3BILLOFMATERIALS", "bCHILD=" & iStockSYSCODE.ToString & " AND bSTOCKID=" & iStockSYSCODE.ToString)
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "Error Adding the New Component. Please Check all required information is correct.", "Error", False, False)
                    End Try
                    ' Runs whether or not the insert succeeded, so the grid shows what is actually
                    ' stored.
                    UpdateBom(iStockSYSCODE)
                Else
                    s3GBCode.cMsgBoxOK("Ok", "A '" & tbAddCode.Text & "' was not Found.", "Not Found", False, False)
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "You cannot add itself as a part.", "BOM Error", False, False)
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "You must enter a QTY for the Item.", "QTY Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Returns the SYSID of the first row where sFieldName equals sFieldText. The scalar's text is
    ''' converted to Long. If no row matches, or the query fails, the exception is swallowed and the
    ''' function returns the Long default of 0.
    ''' </summary>
    Private Function GetSYSIDfromTEXT(ByVal sTableName As String, ByVal sFieldName As String, ByVal sFieldText As String) As Long
        Dim sSQL As String = "SELECT TOP 1 SYSID FROM " & sTableName & " where " & sFieldName & "='" & sFieldText & "'"
        Dim cmdCode As New OleDb.OleDbCommand(sSQL, myDad.myOleConnection)
        Try
            Return cmdCode.ExecuteScalar.ToString
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Works the same as GetSYSIDfromTEXT but returns the sSTOCKID column, again giving 0 when
    ''' nothing is found.
    ''' </summary>
    Private Function GetSYSIDfromTEXT2(ByVal sTableName As String, ByVal sFieldName As String, ByVal sFieldText As String) As Long
        Dim sSQL As String = "SELECT TOP 1 sSTOCKID FROM " & sTableName & " where " & sFieldName & "='" & sFieldText & "'"
        Dim cmdCode As New OleDb.OleDbCommand(sSQL, myDad.myOleConnection)
        Try
            Return cmdCode.ExecuteScalar.ToString
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Formats a number with the invariant culture, e.g. 12.5 becomes "12.5" even where the comma
    ''' is the decimal separator, so it can be used in SQL text.
    ''' </summary>
    Public Function FixNum(ByVal myNum As Double) As String
        Try
            Return myNum.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            Return "0.0"
        End Try
    End Function

    ''' <summary>
    ''' Builds a single-quoted SQL literal from Mystr, one character at a time.
    ''' </summary>
    Public Function FixString(ByVal Mystr As String) As String
        Dim mycounter As Int16
        Dim tempstr As String = "'"
        For mycounter = 1 To Mystr.Length
            If Mid(Mystr, mycounter, 1) <> "" And Mid(Mystr, mycounter, 1) <> "" Then
                tempstr = tempstr & Mid(Mystr, mycounter, 1)
            End If
            ' A single or double quote is appended again here, on top of what the first test
            ' appends.
            If Mid(Mystr, mycounter, 1) = "'" Or Mid(Mystr, mycounter, 1) = Chr(34) Then
                tempstr = tempstr & Mid(Mystr, mycounter, 1)
            End If
        Next
        tempstr = tempstr & "'"
        Return tempstr
    End Function

    ''' <summary>
    ''' Works the same as FixString but without the surrounding quotes.
    ''' </summary>
    Public Function FixString2(ByVal Mystr As String) As String
        Dim mycounter As Int16
        Dim tempstr As String = ""
        For mycounter = 1 To Mystr.Length
            If Mid(Mystr, mycounter, 1) <> "" And Mid(Mystr, mycounter, 1) <> "" Then
                tempstr = tempstr & Mid(Mystr, mycounter, 1)
            End If
            If Mid(Mystr, mycounter, 1) = "'" Or Mid(Mystr, mycounter, 1) = Chr(34) Then
                tempstr = tempstr & Mid(Mystr, mycounter, 1)
            End If
        Next
        Return tempstr
    End Function

    ''' <summary>
    ''' Copies the first character unchanged and applies the FixString character handling only from
    ''' the second character on.
    ''' </summary>
    Public Function FixString3(ByVal Mystr As String) As String
        Dim mycounter As Int16
        Dim tempstr As String = Mid(Mystr, 1, 1)
        For mycounter = 2 To Mystr.Length
            If Mid(Mystr, mycounter, 1) <> "" And Mid(Mystr, mycounter, 1) <> "" Then
                tempstr = tempstr & Mid(Mystr, mycounter, 1)
            End If
            If Mid(Mystr, mycounter, 1) = "'" Or Mid(Mystr, mycounter, 1) = Chr(34) Then
                tempstr = tempstr & Mid(Mystr, mycounter, 1)
            End If
        Next
        Return tempstr
    End Function

    ''' <summary>
    ''' Inserts a new s3STOCKDESCRIPTION row for sOURCODE under stock ID MainCode and returns the
    ''' new SYSID.
    ''' </summary>
    Private Function ADDDESCRIPTION(ByVal MainCode As Long, ByVal sOURCODE As String, ByVal ShortDesc As String, ByVal LongDesc As String) As Long
        Dim insertNewItem As New OleDb.OleDbCommand
        Dim insertNewItemText As String
        Dim NewID As String = s3GBCode.GetNewSeed(myDad).ToString
        insertNewItemText = "INSERT INTO s3STOCKDESCRIPTION (SYSID,sDESCRIPTION,sSHORTDESC,sSTockType,sOURCODE,sSTOCKID,sINGUIDE,sMADEIN,sTAGGED,sPUBLISH,sSOLDBY) VALUES ("
        ' The stock type is the SYSID whose sTYPECODE is "1", or 0 if none matches; the remaining
        ' flags are inserted as 0 and sold-by as 'E'.
        insertNewItemText = insertNewItemText & NewID & ",?,?," & GetSYSIDfromTEXT("s3STOCKTYPES", "sTYPECODE", "1").ToString & _
            ",'" & s3GBCode.CheckString(sOURCODE) & "'," & MainCode.ToString & ",0,0,0,0,'E')"
        insertNewItem.Connection = myDad.myOleConnection
        insertNewItem.CommandText = insertNewItemText
        ' OleDb binds "?" markers by position, so these two parameters must be added in the same
        ' order as sDESCRIPTION and sSHORTDESC in the column list.
        insertNewItem.Parameters.AddWithValue("@sDESCRIPTION", LongDesc)
        insertNewItem.Parameters.AddWithValue("@sSHORTDESC", ShortDesc)
        Try
            insertNewItem.ExecuteScalar()
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
        ' The seed is returned even when the insert failed, so callers get an ID either way.
        Return NewID
    End Function
    ''' <summary>
    ''' Adds a stock-level row for one colour link, with maximum level 250 and all other quantities
    ''' 0.
    ''' </summary>
    Private Sub AddLevels(ByVal MainCode As Long, ByVal ColId As Long)
        Dim insertNewItem As New OleDb.OleDbCommand
        Dim insertNewItemText As String
        Dim rs As New ADODB.Recordset
        Try
            Dim NewID As String = s3GBCode.GetNewSeed(myDad).ToString
            insertNewItemText = "INSERT INTO s3STOCKLEVELS (SYSID,sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER,sUNALLOCATED) VALUES ("
            insertNewItemText = insertNewItemText & NewID & "," & MainCode.ToString & "," & ColId.ToString & ",250,0,0,0,0,0)"
            insertNewItem.Connection = myDad.myOleConnection
            insertNewItem.CommandText = insertNewItemText
            Try
                insertNewItem.ExecuteScalar()
            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a range-level row for MainCode in RangeId, with sMAX 1 and all other quantities 0.
    ''' </summary>
    Private Sub AddRangeLevels(ByVal MainCode As Long, ByVal RangeId As Long)
        Dim insertNewItem As New OleDb.OleDbCommand
        Dim insertNewItemText As String
        Dim rs As New ADODB.Recordset
        Try
            Dim NewID As String = s3GBCode.GetNewSeed(myDad).ToString
            insertNewItemText = "INSERT INTO s3STOCKRANGELEVELS (SYSID,sSTOCKID,sRANGEID,sCURRENT,sALLOCATED,sMAX,sMIN,sONORDER,sUNALLOCATED) VALUES ("
            insertNewItemText = insertNewItemText & NewID & "," & MainCode.ToString & "," & RangeId.ToString & ",0,0,1,0,0,0)"
            insertNewItem.Connection = myDad.myOleConnection
            insertNewItem.CommandText = insertNewItemText
            Try
                insertNewItem.ExecuteScalar()
            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Links ChildCode under MainCode with quantity 1, using the handing whose hCODE is "U".
    ''' </summary>
    Private Sub ADDBOM(ByVal MainCode As Long, ByVal ChildCode As Long)
        Dim insertNewItem As New OleDb.OleDbCommand
        Dim insertNewItemText As String
        Dim NewID As String = s3GBCode.GetNewSeed(myDad).ToString
        insertNewItemText = "INSERT INTO s3BILLOFMATERIALS (SYSID,bSTOCKID,bCHILD,bQTY,bHANDING) VALUES ("
        insertNewItemText = insertNewItemText & NewID & "," & MainCode.ToString & "," & ChildCode.ToString & ",1," & GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", "U").ToString & ")"
        insertNewItem.Connection = myDad.myOleConnection
        insertNewItem.CommandText = insertNewItemText
        Try
            insertNewItem.ExecuteScalar()
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the colour links of a template product to MainCode. The template's code is read from
    ''' the s3ZCONST setting DRAW_POWER_DEF_CODE and resolved to a stock ID. Each colour found gets
    ''' a new s3STOCKCOLOURS row and a level row.
    ''' </summary>
    Private Function ADDCOLOURS(ByVal MainCode As Long) As Long
        Dim iNewSYSID As Long
        Dim insertNewItem As New OleDb.OleDbCommand
        Dim insertNewItemText As String
        Dim sSQL As String
        Dim rs As New ADODB.Recordset
        Dim sCODE As String
        sSQL = "SELECT sVAL FROM s3ZCONST WHERE NAME='DRAW_POWER_DEF_CODE'"
        insertNewItem.Connection = myDad.myOleConnection
        insertNewItem.CommandText = sSQL
        Dim sPWR_CODE As String = ""
        Try
            sPWR_CODE = insertNewItem.ExecuteScalar
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error importing the colour information", "Error", False, False)
        End Try
        ' If the setting read failed, sPWR_CODE is still empty, the lookup finds nothing, and the
        ' colour query below runs for stock ID 0.
        sSQL = "SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(sPWR_CODE, "'", "''") & "'"
        insertNewItem.CommandText = sSQL
        Dim PWR_CODE As Long = 0
        Try
            PWR_CODE = insertNewItem.ExecuteScalar
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error importing the colour information", "Error", False, False)
        End Try
        sSQL = "SELECT * FROM s3STOCKCOLOURS WHERE sSTOCKID=" & PWR_CODE.ToString
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            ' On an empty ADODB recordset MoveFirst raises an error, which the outer Catch
            ' reports, so no colours are copied.
            rs.MoveFirst()
            While Not rs.EOF
                Dim NewID As String = s3GBCode.GetNewSeed(myDad).ToString
                insertNewItemText = "INSERT INTO s3STOCKCOLOURS (SYSID,sSTOCKID,sCOLOURID) VALUES ("
                insertNewItemText = insertNewItemText & NewID & "," & MainCode.ToString & "," & rs.Fields("sCOLOURID").Value.ToString & ")"
                insertNewItem.Connection = myDad.myOleConnection
                insertNewItem.CommandText = insertNewItemText
                Try
                    insertNewItem.ExecuteScalar()
                    ' AddLevels receives the SYSID of the s3STOCKCOLOURS row just inserted as its
                    ' colour argument.
                    AddLevels(MainCode, NewID)
                Catch ex As System.Exception
                    MsgBox(ex.ToString)
                End Try
                rs.MoveNext()
            End While
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        rs.Close()
        ' Always returns 1, whatever happened above.
        Return 1
    End Function

    ''' <summary>
    ''' Gives MainCode a costing row for each range named 'NOT REQUIRED', with list price 0.0 and
    ''' lead time 10, followed by a matching range-level row.
    ''' </summary>
    Private Function ADDRANGE(ByVal MainCode As Long, ByVal sCODE As String) As Long
        Dim iNewSYSID As String
        Dim dEntered As String
        Dim insertNewItem As New OleDb.OleDbCommand
        Dim insertNewItemText As String
        Dim sSQL As String, sSUP As String
        Dim rs As New ADODB.Recordset
        Dim sCODE2 As String
        Dim iSUPID As String
        Dim dREORDERLEV As String
        Dim dORDERQTY As String
        Dim iLEADTIME As Integer
        Dim dPRICE As String
        sSQL = "SELECT * FROM s3RANGES where rRANGENAME='NOT REQUIRED'"
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            rs.MoveFirst()
            While Not rs.EOF
                dEntered = Format(Now, "hh:mm:ss")
                iNewSYSID = s3GBCode.GetNewSeed(myDad).ToString
                sCODE2 = s3GBCode.cnstDefCustCode
                iSUPID = GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", sCODE2)
                dREORDERLEV = "0.0"
                dPRICE = "0.0"

                insertNewItemText = "INSERT INTO s3STOCKRANGECOSTING ("
                insertNewItemText = insertNewItemText & "SYSID,"
                insertNewItemText = insertNewItemText & "sSTOCKID,"
                insertNewItemText = insertNewItemText & "sRANGEID,"
                insertNewItemText = insertNewItemText & "sLISTPRICE,"
                insertNewItemText = insertNewItemText & "sLEADTIME"

                insertNewItemText = insertNewItemText & ") VALUES ("
                insertNewItemText = insertNewItemText & iNewSYSID & ","
                insertNewItemText = insertNewItemText & MainCode.ToString & ","
                insertNewItemText = insertNewItemText & rs.Fields("SYSID").Value.ToString & ","
                insertNewItemText = insertNewItemText & dPRICE & ","
                insertNewItemText = insertNewItemText & "10"
                insertNewItemText = insertNewItemText & ")"

                insertNewItem.Connection = myDad.myOleConnection
                insertNewItem.CommandText = insertNewItemText
                ' This insert has no Try of its own, so a failure ends the loop via the outer
                ' Catch and the remaining ranges are skipped.
                insertNewItem.ExecuteScalar()
                AddRangeLevels(MainCode, rs.Fields("SYSID").Value.ToString)
                rs.MoveNext()
            End While
            dEntered = Format(Now, "MM/dd/yyyy")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        rs.Close()
        ' Returns 1 even if an error was reported.
        Return 1
    End Function

    ''' <summary>
    ''' Ignores sEdge and returns all four edges as "0".
    ''' </summary>
    Private Function getEdge(ByVal sEdge As String) As Edgeinfo
        getEdge.edge1 = "0"
        getEdge.edge2 = "0"
        getEdge.edge3 = "0"
        getEdge.edge4 = "0"
    End Function

    ''' <summary>
    ''' Ignores sHAND and always returns "NH".
    ''' </summary>
    Private Function getHanding(ByVal sHAND As String) As String
        Return "NH"
    End Function
End Class
