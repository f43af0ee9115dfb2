' Builds report SQL for each intake-analysis division and saves it in AGINTAKESQL, one row per
' division and grouping. updateSQL walks the distinct IDIVISIONID values and asks generateSQL for
' a full SELECT. generateSQL turns each AGINTAKEANALYSIS2 column row into an aliased expression by
' calling getEquation, which parses the comma-separated equation and calls getTotal for each
' operand. insertFilters and split turn the stored status and level lists into "IN (...)" clauses.
' Quotes inside generated text are written doubled (''GROUP'') because the finished SQL is later
' placed inside a single-quoted literal in an UPDATE or INSERT.
Imports System.Data.OleDb
Partial Public Class frmIntakeAnalysisAdmin
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Result is one AGINTAKESQL row per IDIVISIONID and group: an exact DIVISION match is updated
    ''' in place; otherwise any rows whose comma-separated DIVISION list contains the id are
    ''' deleted, and a new row is inserted. A failure only sets myHasError and shows a message, so
    ''' the loop goes on with the next division.
    ''' </summary>
    Public Sub updateSQL()
        Cursor.Current = Cursors.WaitCursor
        Dim myHasError As Boolean
        Dim myDivisionID As Integer

        'This procedure will go through the intakeAnalysis2 and find the unique dimensions
        'for each one.  It will then take that unique dimension and get a generated sql
        'for that dimension.

        'Let's get the coltitle now first of all.
        Dim myCommand As New OleDbCommand
        Dim rs As New ADODB.Recordset

        Dim myCustomerCount As Integer = 0
        Dim myCustomer() As String
        Dim myCustomerID As String

        ' myDivisionID comes from the division chosen in cbDivision; the loop below works through
        ' every division in AGINTAKEANALYSIS2, not just the selected one.
        myDivisionID = GetID("sysID", "s3StaffDivisions", "Division = '" & cbDivision.Text.Replace("'", "''") & "'", myDad)

        myCommand.Connection = myDad.myOleConnection

        rs.ActiveConnection = myDad.myConnection
        ' GROUP BY yields each distinct IDIVISIONID once, so generateSQL runs once per division
        ' value, even if many column rows share it.
        rs.Open("SELECT IDIVISIONID FROM AGINTAKEANALYSIS2 GROUP BY IDIVISIONID")

        myHasError = False
        If Not rs.EOF Then
            rs.MoveFirst()
            While Not rs.EOF
                Dim mySQLField As String = FixNull(rs.Fields("IDIVISIONID").Value)
                ' generateSQL returns the marker "NO SQL GENERATED" when the division has no
                ' column rows; that case writes nothing.
                Dim mySQL As String = generateSQL(FixNull(rs.Fields("IDIVISIONID").Value))
                If mySQL <> "NO SQL GENERATED" Then

                    Dim myDivision As String = ""
                    ' An IDIVISIONID can hold a comma-separated list such as "4,7"; only the first
                    ' entry ("4") is used to look up the group.
                    If mySQLField.Contains(",") Then
                        'pass the sysID here....
                        myCustomer = mySQLField.Split(",")
                        myDivision = myCustomer(0)
                    Else
                        myDivision = mySQLField
                    End If

                    myCommand.CommandText = "SELECT GROUPID FROM agREPORTDIVISIONGROUPINGS WHERE IDIVISIONID = " & myDivision
                    ' mySQLField is reused here: it now holds the GROUPID text, which is stored as
                    ' ASSOCIATE.
                    mySQLField = myCommand.ExecuteScalar()

                    ' This exact match on DIVISION decides between an UPDATE of the existing row
                    ' and the delete-then-insert path below.
                    myCommand.CommandText = "SELECT COUNT(ASSOCIATE) FROM AGINTAKESQL WHERE ASSOCIATE = '" & mySQLField & "' AND DIVISION = '" & rs.Fields("IDIVISIONID").Value & "'"
                    myCustomerCount = myCommand.ExecuteScalar
                    If myCustomerCount > 0 Then

                        ' mySQL is placed unescaped inside quotes; this works because generateSQL
                        ' emits its own string literals with doubled quotes, which become single
                        ' quotes in the stored text.
                        myCommand.CommandText = "UPDATE AGINTAKESQL SET SQL = '" & mySQL & "' WHERE ASSOCIATE = '" & mySQLField & "' AND DIVISION = '" & rs.Fields("IDIVISIONID").Value & "'"
                        Try
                            myCommand.ExecuteScalar()
                        Catch ex As Exception
                            myHasError = True
                            cMsgBoxOK("OK", "Error UPDATING SQL table for Division " & cbDivision.Text, "Error", True, True)
                        End Try
                    Else
                        ' Wrapping DIVISION in commas lets LIKE match a whole list entry: for id
                        ' 3, ",1,3,5," matches '%,3,%' but ",13," does not.
                        myCommand.CommandText = "SELECT COUNT(ASSOCIATE) FROM AGINTAKESQL WHERE ASSOCIATE = '" & mySQLField & "' AND ',' + DIVISION + ',' like '%," & rs.Fields("IDIVISIONID").Value & ",%'"
                        myCustomerCount = myCommand.ExecuteScalar
                        myCustomerID = FixNull(rs.Fields("IDIVISIONID").Value)

                        ' Rows whose division list contains this id are removed first, so the
                        ' insert below does not leave a second row for the same division under
                        ' this group.
                        If myCustomerCount > 0 Then
                            'multiple customers...guess I have to delete from sql
                            myCommand.CommandText = "DELETE FROM AGINTAKESQL WHERE ASSOCIATE = '" & mySQLField & "' AND ',' + DIVISION + ',' like '%," & rs.Fields("IDIVISIONID").Value & ",%'"
                            Try
                                myCommand.ExecuteScalar()
                            Catch ex As Exception
                                myHasError = True
                                cMsgBoxOK("OK", "Error UPDATING SQL table for Division " & cbDivision.Text, "Error", True, True)
                            End Try
                        End If
                        ' GetNewSeed supplies the SYSINTAKESQL key for the new row; the insert
                        ' runs even if the delete above failed.
                        myCommand.CommandText = "INSERT INTO AGINTAKESQL (SYSINTAKESQL, DIVISION, ASSOCIATE, SQL) VALUES (" & GetNewSeed(myDad) & ",'" & rs.Fields("IDIVISIONID").Value & "', '" & mySQLField & "', '" & mySQL & "')"
                        Try
                            myCommand.ExecuteScalar()
                        Catch ex As Exception
                            myHasError = True
                            cMsgBoxOK("OK", "Error updating SQL table for Customer Type", "Error", True, True)
                        End Try
                    End If
                End If
                rs.MoveNext()
            End While
        End If
        rs.Close()

        ' The success message appears only if no UPDATE, DELETE or INSERT raised an error in any
        ' iteration.
        If Not myHasError Then cMsgBoxOK("OK", "SQL successfully generated for intake reports.", "SQL Generated", False, True)
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns a complete SELECT for the "Customer Type" or "Sales Outlet" groups. For any other
    ''' group it returns only the comma-joined column list without SELECT or FROM. It returns "NO
    ''' SQL GENERATED" when the division has no rows.
    ''' </summary>
    Public Function generateSQL(ByVal divisionName As String) As String
        'This procedure will generate the SQL statement for us and store it in an exec date... based on the fields, filters, etc.

        'It will call the getEquation function to actually build the SQL piece and return it.

        Dim myFields As ArrayList = New ArrayList
        Dim fields() As String
        Dim myCommand As New OleDbCommand
        Dim myColumn As String
        myCommand.Connection = myDad.myOleConnection
        Dim myLastYear As Boolean = False
        Dim myEquation As String = ""
        '3/29/2010 - we're now sorting by Coltitle!
        Dim orderBy As String = ""
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        ' FIELDORDER sets the left-to-right order of the generated columns.
        Dim mySQL As String = "Select * from agIntakeAnalysis2 WHERE IDIVISIONID = '" & divisionName & "' ORDER BY FIELDORDER"

        rs.Open(mySQL)
        If Not rs.EOF Then
            rs.MoveFirst()
            ' The first column's title becomes the ORDER BY target, sorted descending in the final
            ' query.
            orderBy = rs.Fields("coltitle").Value
            ' 666 is a placeholder handed to getEquation as the row id; after assembly each "666"
            ' in the text is replaced by the outer table's SYSID column (CT.SYSID or SO.SYSID).
            Dim i As Integer = 666
            While Not rs.EOF
                Dim column As New System.Data.DataColumn
                column.ColumnName = rs.Fields("coltitle").Value
                If column.ColumnName = "ListTest" Then Beep()

                fields = (rs.Fields("sEQUATION").Value.ToString).Split(",")
                ' With incLastYear set, each column row yields two output columns, the current one
                ' and one aliased "<title> LY" built with lastYear True.
                If rs.Fields("incLastYear").Value = True Then
                    myLastYear = True
                Else
                    myLastYear = False
                End If

                'If does Include Last Year Calcs
                If myLastYear = True Then
                    ' A multi-token equation comes back from getEquation already balanced; a
                    ' single-token one comes back as "(" plus the total with no closing bracket,
                    ' which the ") AS" branch below supplies.
                    If fields.Length > 1 Then
                        myEquation = getEquation(rs.Fields("sysIntakeAnalysis").Value, fields, divisionName, i, False) & " AS " & column.ColumnName
                        myFields.Add(myEquation)
                        myEquation = getEquation(rs.Fields("sysIntakeAnalysis").Value, fields, divisionName, i, myLastYear) & " AS [" & column.ColumnName & " LY]"
                        myFields.Add(myEquation)
                        '9/20/2010 - cells to calculate differences.
                        If FixNullBool(rs.Fields("diffField").Value) Then
                            ' The doubled quotes become a plain 'DIFFERENCE' string column once
                            ' the SQL is stored, placed right after the LY column.
                            myEquation = "''DIFFERENCE''"
                        End If

                    Else
                        myEquation = getEquation(rs.Fields("sysIntakeAnalysis").Value, fields, divisionName, i, False) & ") AS " & column.ColumnName
                        myFields.Add(myEquation)
                        myEquation = getEquation(rs.Fields("sysIntakeAnalysis").Value, fields, divisionName, i, myLastYear) & ") AS [" & column.ColumnName & " LY]"
                        myFields.Add(myEquation)
                        '9/20/2010 - cells to calculate differences.
                        If FixNullBool(rs.Fields("diffField").Value) Then
                            myEquation = "''DIFFERENCE''"
                        End If
                    End If
                    ' The difference column is added only when diffField is set; otherwise
                    ' myEquation, still holding the LY text, is dropped.
                    If FixNullBool(rs.Fields("diffField").Value) Then myFields.Add(myEquation)
                Else
                    If fields.Length > 1 Then
                        myEquation = getEquation(rs.Fields("sysIntakeAnalysis").Value, fields, divisionName, i) & " AS " & column.ColumnName
                        myFields.Add(myEquation)
                    Else
                        myEquation = getEquation(rs.Fields("sysIntakeAnalysis").Value, fields, divisionName, i) & ") AS " & column.ColumnName
                        myFields.Add(myEquation)
                    End If
                End If
                rs.MoveNext()
            End While
            rs.Close()
            'Now we have all our fields.  Now, lets build the core SQL piece.

            'For now I'm assuming everything is joined.
            For i = 0 To myFields.Count - 1
                ' Reusing i as the loop counter is harmless because the 666 placeholder has
                ' already been written into every field expression.
                Dim temp As String = myFields.Item(i).ToString
                myCommand.CommandText = temp
                If i = 0 Then
                    myEquation = myFields.Item(i)
                Else
                    myEquation = myEquation & ", " & Environment.NewLine & temp
                End If
            Next i

            Dim myDivision As String

            ' As in updateSQL, only the first id of a comma-separated division list is used for
            ' the group lookup.
            If divisionName.Contains(",") Then

                Dim myCustomer() As String = divisionName.Split(",")
                myDivision = myCustomer(0)
            Else
                myDivision = divisionName
            End If

            myCommand.CommandText = "SELECT GROUPID FROM agREPORTDIVISIONGROUPINGS WHERE IDIVISIONID = " & myDivision
            ' divisionName is overwritten with the GROUPID, which picks the source table below.
            divisionName = myCommand.ExecuteScalar

            ' Example: fields "(a) AS Qty" and "(b) AS [Qty LY]" with first title Qty give "SELECT
            ' DESCRIPTION, (a) AS Qty, (b) AS [Qty LY] FROM S3CUSTOMERTYPES CT WHERE CODE IN
            ' (''GROUP'') ORDER BY Qty DESC".
            If divisionName = "Customer Type" Then
                '3/29/2010 - we're now doing an order by
                myEquation = "SELECT DESCRIPTION, " & myEquation & " FROM S3CUSTOMERTYPES CT WHERE CODE IN (''GROUP'') ORDER BY " & orderBy & " DESC"
                ' Replace takes the Integer 666 as the text "666", so every occurrence in the
                ' assembled string is swapped.
                myEquation = myEquation.Replace(666, "CT.SYSID")
            ElseIf divisionName = "Sales Outlet" Then
                myEquation = "SELECT NAME, " & myEquation & " FROM S3SALESOUTLETS SO WHERE TYPE IN (''GROUP'') ORDER BY " & orderBy & " DESC"
                myEquation = myEquation.Replace(666, "SO.SYSID")
            End If
        Else
            rs.Close()
            myEquation = "NO SQL GENERATED"
        End If

        Return myEquation
    End Function

    ''' <summary>
    ''' Builds the SQL expression for one AGINTAKEANALYSIS2 row. Tokens come from that row's own
    ''' sEquation; the fields argument is used only for its length. It returns "NO EQUATION FOUND"
    ''' if the row does not exist.
    ''' </summary>
    Public Function getEquation(ByVal invoiceID As Integer, ByVal fields() As String, ByVal divisionName As String, ByVal ID As Integer, Optional ByVal lastYear As Boolean = False) As String
        'The next function will handle converting the 1, 2, 3, notation into the columns needed.  We call it with an array of the fields
        'for this dimension or group and the customer/associate fields as well.  For each field passed in, if it is a number - get the values
        'for this field from agIntakeAnalysis and call on the getTotal to get the total for the given column id and customer/associate fields.

        Dim tempSQL As String = ""
        Dim passTwo As Integer = 0
        Dim strCustom As String
        Dim str As String
        Dim rs As New ADODB.Recordset

        rs.ActiveConnection = myDad.myConnection
        rs.Open("SELECT * FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & invoiceID)

        If Not rs.EOF Then
            rs.MoveFirst()
            ' colType is passed to every getTotal call, so all operands in one equation share the
            ' same field type.
            Dim myFieldType As String = rs.Fields("colType").Value.ToString
            strCustom = rs.Fields("sEquation").Value.ToString
            Dim myCustom() As String = strCustom.Split(",")
            Dim temp As String

            For Each temp In myCustom
                Dim newCustomVal As String
                Dim secondVal As String
                Dim thirdVal As String

                If temp <> "" Then
                    ' passTwo tracks the token position in an operand-operator-operand triple: 1
                    ' is the left operand, 2 the operator, 3 the right operand. It wraps past 3
                    ' back to 1.
                    passTwo = passTwo + 1
                    If passTwo > 3 Then passTwo = 1

                    ' Operator tokens only remember the operator in strCustom; the SQL is produced
                    ' when the right operand arrives.
                    Select Case temp
                        Case "+"
                            strCustom = "+"
                        Case "-"
                            strCustom = "-"
                        Case "*"
                            strCustom = "*"
                        Case "/"
                            strCustom = "/"
                        Case "%"
                            strCustom = "%"
                        Case Else
                            If passTwo = 1 Then
                                str = temp
                            End If
                            If passTwo = 3 Then
                                thirdVal = temp

                                ' Trace "1,+,2,-,3": "1" sets str, "+" is stored, and "2" makes
                                ' "(T1) + (T2)". Then str becomes "2" and passTwo 1, so "-" and
                                ' "3" append " - (T3)". Terms are appended as they arrive, so
                                ' SQL's own operator precedence applies to the result.
                                Select Case strCustom
                                    Case "+"
                                        If tempSQL.Length > 0 Then
                                            newCustomVal = getTotal(thirdVal, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            tempSQL = tempSQL & " + (" & newCustomVal & ")"
                                        Else
                                            newCustomVal = getTotal(thirdVal, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            secondVal = getTotal(str, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            tempSQL = "(" & secondVal & ") + (" & newCustomVal & ")"
                                        End If
                                    Case "-"
                                        If tempSQL.Length > 0 Then
                                            newCustomVal = getTotal(thirdVal, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            tempSQL = tempSQL & " - (" & newCustomVal & ")"
                                        Else
                                            newCustomVal = getTotal(thirdVal, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            secondVal = getTotal(str, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            tempSQL = "(" & secondVal & ") - (" & newCustomVal & ")"
                                        End If
                                    Case "*"
                                        If tempSQL.Length > 0 Then
                                            newCustomVal = getTotal(thirdVal, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            tempSQL = tempSQL & " * (" & newCustomVal & ")"
                                        Else
                                            newCustomVal = getTotal(thirdVal, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            secondVal = getTotal(str, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            tempSQL = "(" & secondVal & ") * (" & newCustomVal & ")"
                                        End If
                                    Case "/"
                                        If tempSQL.Length > 0 Then
                                            newCustomVal = getTotal(thirdVal, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            tempSQL = tempSQL & " / (" & newCustomVal & ")"
                                        Else
                                            newCustomVal = getTotal(thirdVal, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            secondVal = getTotal(str, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            tempSQL = "(" & secondVal & ") / (" & newCustomVal & ")"
                                        End If
                                    Case "%"
                                        If tempSQL.Length > 0 Then
                                            newCustomVal = getTotal(thirdVal, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            ' "%" scales by 100 before dividing: "1,%,2" becomes
                                            ' "(T1) * 100 / (T2)".
                                            tempSQL = tempSQL & " * 100 / (" & newCustomVal & ")"
                                            strCustom = "%"
                                        Else
                                            newCustomVal = getTotal(thirdVal, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            secondVal = getTotal(str, divisionName, ID, myFieldType, invoiceID, lastYear)
                                            tempSQL = "(" & secondVal & ") * 100 / (" & newCustomVal & ")"
                                        End If
                                End Select
                                ' The right operand becomes the next left operand, and passTwo is
                                ' reset so the next operator lands on position 2.
                                str = thirdVal
                                passTwo = 1
                            End If
                    End Select
                End If
            Next

            ' For a single-token equation no operator is ever seen, so the lone operand in str is
            ' emitted with an open bracket that the caller closes.
            If fields.Length = 1 Then
                tempSQL = "(" & getTotal(str, divisionName, ID, myFieldType, invoiceID, lastYear)
            End If
            rs.Close()
            Return tempSQL
        Else
            rs.Close()
            Return "NO EQUATION FOUND"
        End If

    End Function

    ''' <summary>
    ''' Builds a WHERE fragment from the ORDSTATUS and SLEVEL1-7 lists stored on one column row,
    ''' joined by " AND ". For example, SORDSTATUS "A,B" and SORDLVL1 "X" give "ORDSTATUS IN ( A, B)
    ''' AND  S3ORDERTYPE.SLEVEL1 IN (X) ". Values are inserted without quoting, so stored lists must
    ''' already be valid SQL list items.
    ''' </summary>
    Public Function insertFilters(ByVal colID As Integer) As String
        Dim swFilters As String = ""
        Dim addAnd As Boolean = False
        ' Status
        If GetText("SORDSTATUS", "AGINTAKEANALYSIS2", "SYSINTAKEANALYSIS = " & colID, myDad) <> "" Then
            swFilters = swFilters & "ORDSTATUS IN ( "
            ' split appends the list items and the closing bracket for the "IN (" opened on the
            ' line before.
            swFilters = swFilters & split("SELECT SORDSTATUS FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & colID)
            addAnd = True
        End If
        ' SLevel1
        If GetText("SORDLVL1", "AGINTAKEANALYSIS2", "SYSINTAKEANALYSIS = " & colID, myDad) <> "" Then
            If addAnd Then swFilters = swFilters & " AND "
            swFilters = swFilters & " S3ORDERTYPE.SLEVEL1 IN ("
            swFilters = swFilters & split("SELECT SORDLVL1 FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & colID)
            addAnd = True
        End If
        ' SLevel2
        If GetText("SORDLVL2", "AGINTAKEANALYSIS2", "SYSINTAKEANALYSIS = " & colID, myDad) <> "" Then
            If addAnd Then swFilters = swFilters & " AND "
            swFilters = swFilters & " S3ORDERTYPE.SLEVEL2 IN ( "
            swFilters = swFilters & split("SELECT SORDLVL2 FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & colID)
            addAnd = True
        End If
        ' SLevel3
        If GetText("SORDLVL3", "AGINTAKEANALYSIS2", "SYSINTAKEANALYSIS = " & colID, myDad) <> "" Then
            If addAnd Then swFilters = swFilters & " AND "
            swFilters = swFilters & " S3ORDERTYPE.SLEVEL3 IN  ("
            swFilters = swFilters & split("SELECT SORDLVL3 FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & colID)
            addAnd = True
        End If
        ' SLevel4
        If GetText("SORDLVL4", "AGINTAKEANALYSIS2", "SYSINTAKEANALYSIS = " & colID, myDad) <> "" Then
            If addAnd Then swFilters = swFilters & " AND "
            swFilters = swFilters & " S3ORDERTYPE.SLEVEL4 IN  ("
            swFilters = swFilters & split("SELECT SORDLVL4 FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & colID)
            addAnd = True
        End If
        ' SLevel5
        If GetText("SORDLVL5", "AGINTAKEANALYSIS2", "SYSINTAKEANALYSIS = " & colID, myDad) <> "" Then
            If addAnd Then swFilters = swFilters & " AND "
            swFilters = swFilters & " S3ORDERTYPE.SLEVEL5 IN  ("
            swFilters = swFilters & split("SELECT SORDLVL5 FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & colID)
            addAnd = True
        End If
        ' SLevel6
        If GetText("SORDLVL6", "AGINTAKEANALYSIS2", "SYSINTAKEANALYSIS = " & colID, myDad) <> "" Then
            If addAnd Then swFilters = swFilters & " AND "
            swFilters = swFilters & " S3ORDERTYPE.SLEVEL6 IN  ("
            swFilters = swFilters & split("SELECT SORDLVL6 FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & colID)
            addAnd = True
        End If
        ' SLevel7
        If GetText("SORDLVL7", "AGINTAKEANALYSIS2", "SYSINTAKEANALYSIS = " & colID, myDad) <> "" Then
            If addAnd Then swFilters = swFilters & " AND "
            swFilters = swFilters & " S3ORDERTYPE.SLEVEL7 IN  ("
            swFilters = swFilters & split("SELECT SORDLVL7 FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & colID)
            addAnd = True
        End If
        ' If no filter field is filled in, an empty string is returned.
        Return swFilters
    End Function

    ''' <summary>
    ''' Runs the query and returns its values comma-separated with a closing bracket, ready to
    ''' follow an opened "IN (". If there are no rows, str is never assigned and Nothing is
    ''' returned.
    ''' </summary>
    Public Function split(ByVal sql As String) As String
        Dim rs As New ADODB.Recordset
        Dim str As String
        Dim i As Integer
        Dim line As Integer = 0
        rs.ActiveConnection = myDad.myConnection
        rs.Open(sql)
        If Not rs.EOF Then
            rs.MoveFirst()
            ' The first pass counts rows, so the row-by-row branch can tell which value is last
            ' and needs the ")".
            Dim total As Integer = 0
            While Not rs.EOF
                total = total + 1
                rs.MoveNext()
            End While
            rs.MoveFirst()
            ' Queries against AGINTAKEANALYSIS2 read one stored comma-separated field: "A,B"
            ' becomes "A, B) ". Any other query joins the first column of every row instead.
            If sql.Contains("AGINTAKEANALYSIS2") Then
                Dim ID() As String = rs.Fields(0).Value.ToString.Split(",")
                For Each val As String In ID
                    i = i + 1
                    If i = ID.Length Then
                        str = str & val & ") "
                    Else
                        str = str & val & ", "
                    End If
                Next
            Else
                ' Each row's first column is appended with ", " except the last, which gets ")":
                ' rows 1, 2, 3 give "1, 2, 3)".
                While Not rs.EOF
                    i = i + 1
                    If i = total Then
                        str = str & rs.Fields(0).Value & ")"
                    Else
                        str = str & rs.Fields(0).Value & ", "
                    End If
                    rs.MoveNext()
                End While
            End If
        End If
        rs.Close()
        Return str
    End Function

End Class
