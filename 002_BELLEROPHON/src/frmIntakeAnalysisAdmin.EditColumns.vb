' Maintains the report column definitions stored in AGINTAKEANALYSIS2 and the division groupings
' stored in AGREPORTDIVISIONGROUPINGS. A column is edited through the row chosen by the form field
' invoiceID: setCollections loads its stored comma-separated ID lists into the checked lists, and
' btnUpdate_Click writes them back together with the equation. The equation is built by two
' buttons that must alternate, with a field first and then an operator. They share the equation,
' fieldAdded, numBoxes, x and y fields, which clearScreen and SimpleButton3_Click reset. Each save
' or delete finishes by refreshing the grids for the division looked up from cbDivision.
Imports System.Data.OleDb

Partial Public Class frmIntakeAnalysisAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs a query with one positional parameter and returns the first column of the first row as
    ''' an Integer. It returns 0 when there is no row or the value is NULL, and callers treat 0 as
    ''' "not recognised".
    ''' </summary>
    Private Function lookupID(ByVal sql As String, ByVal value As String) As Integer
        Dim cmd As New OleDb.OleDbCommand(sql, Me.myDad.myOleConnection)
        cmd.Parameters.AddWithValue("@value", value)
        Dim result As Object = cmd.ExecuteScalar()
        If result Is Nothing OrElse IsDBNull(result) Then Return 0
        Return CInt(result)
    End Function

    ''' <summary>
    ''' Counts rows with the given title other than the row being edited (invoiceID). Excluding the
    ''' current row means saving a column under its own unchanged name does not count as a
    ''' duplicate.
    ''' </summary>
    Private Function columnNameCount(ByVal colName As String) As Integer
        ' OleDb binds "?" placeholders by position, not by name, so the two AddWithValue calls
        ' must stay in this order.
        Dim cmd As New OleDb.OleDbCommand("SELECT COUNT(*) FROM AGINTAKEANALYSIS2 WHERE COLTITLE = ? AND SYSINTAKEANALYSIS <> ?", Me.myDad.myOleConnection)
        cmd.Parameters.AddWithValue("@COLTITLE", colName)
        cmd.Parameters.AddWithValue("@SYSINTAKEANALYSIS", invoiceID)
        Dim result As Object = cmd.ExecuteScalar()
        If result Is Nothing OrElse IsDBNull(result) Then Return 0
        Return CInt(result)
    End Function

    ''' <summary>
    ''' The invoiceID parameter hides the form field of the same name, so this loads whichever row
    ''' the caller passes. If no row matches, the lists and their enable checkboxes are left as they
    ''' were.
    ''' </summary>
    Public Sub setCollections(ByVal invoiceID As Integer)
        Dim rsTemp As New ADODB.Recordset
        rsTemp.ActiveConnection = Me.myDad.myConnection
        rsTemp.Open("Select * from AGINTAKEANALYSIS2 Where sysIntakeAnalysis = " & invoiceID)

        If Not rsTemp.EOF Then
            rsTemp.MoveFirst()
            ' Each stored column holds a comma-separated list of sysIDs, and it is paired with the
            ' lookup table whose descriptions appear in the matching checked list.
            fillCollections(FixNull(rsTemp.Fields("sOrdStatus").Value), "s3OrderStatus", Me.CheckedListBoxControl1)
            fillCollections(FixNull(rsTemp.Fields("sOrdLvl1").Value), "s3ORDERTYPELEVEL1", Me.lbLvl1)
            fillCollections(FixNull(rsTemp.Fields("sOrdLvl2").Value), "s3ORDERTYPELEVEL2", Me.lbLvl2)
            fillCollections(FixNull(rsTemp.Fields("sOrdLvl3").Value), "s3ORDERTYPELEVEL3", Me.lbLvl3)
            fillCollections(FixNull(rsTemp.Fields("sOrdLvl4").Value), "s3ORDERTYPELEVEL4", Me.lbLvl4)
            fillCollections(FixNull(rsTemp.Fields("sOrdLvl5").Value), "s3ORDERTYPELEVEL5", Me.lbLvl5)
            fillCollections(FixNull(rsTemp.Fields("sOrdLvl6").Value), "s3ORDERTYPELEVEL6", Me.lbLvl6)
            fillCollections(FixNull(rsTemp.Fields("sOrdLvl7").Value), "s3ORDERTYPELEVEL7", Me.lbLvl7)
        End If
        rsTemp.Close()
    End Sub

    ''' <summary>
    ''' Ticks the items of a checked list that match the IDs in collString. Each ID is turned into
    ''' its description text, and the first item with exactly that text is checked. IDs whose
    ''' description has no match are silently ignored.
    ''' </summary>
    Public Sub fillCollections(ByVal collString As String, ByVal table As String, ByVal Combo As DevExpress.XtraEditors.CheckedListBoxControl)
        Dim invString As String = collString
        Dim delimStr As String = ","
        Dim delimiter As Char() = delimStr.ToCharArray()
        ' An empty collString splits into a single empty element, which the loop skips. The list
        ' therefore ends up cleared and its enable checkbox unchecked.
        Dim itemIDs As String() = invString.Split(delimiter)
        Dim searchString As String
        Dim searchInt As Integer

        clearAll(Combo, Combo.Items.Count - 1)

        ' The enable checkbox for a list is chosen by the list control's Name, so renaming a
        ' control in the designer would silently stop this toggle.
        Select Case Combo.Name
            Case "lbLvl1"
                If Not collString = "" Then Me.chEditLvl1.CheckState = CheckState.Checked Else Me.chEditLvl1.CheckState = CheckState.Unchecked
            Case "lbLvl2"
                If Not collString = "" Then Me.chEditLvl2.CheckState = CheckState.Checked Else Me.chEditLvl2.CheckState = CheckState.Unchecked
            Case "lbLvl3"
                If Not collString = "" Then Me.chEditLvl3.CheckState = CheckState.Checked Else Me.chEditLvl3.CheckState = CheckState.Unchecked
            Case "lbLvl4"
                If Not collString = "" Then Me.chEditLvl4.CheckState = CheckState.Checked Else Me.chEditLvl4.CheckState = CheckState.Unchecked
            Case "lbLvl5"
                If Not collString = "" Then Me.chEditLvl5.CheckState = CheckState.Checked Else Me.chEditLvl5.CheckState = CheckState.Unchecked
            Case "lbLvl6"
                If Not collString = "" Then Me.chEditLvl6.CheckState = CheckState.Checked Else Me.chEditLvl6.CheckState = CheckState.Unchecked
            Case "lbLvl7"
                If Not collString = "" Then Me.chEditLvl7.CheckState = CheckState.Checked Else Me.chEditLvl7.CheckState = CheckState.Unchecked
            Case "CheckedListBoxControl1"
                If Not collString = "" Then Me.CheckEdit3.CheckState = CheckState.Checked Else Me.CheckEdit3.CheckState = CheckState.Unchecked
        End Select


        For Each itemID As String In itemIDs
            If Not itemID = "" Then
                ' The description column depends on the table: sDescription for order status,
                ' DESCRIPTION for customer types, and lDesc for the order-type level tables. For
                ' example, "3,7" against s3ORDERTYPELEVEL2 fetches lDesc for sysID 3 and for sysID
                ' 7 and checks both, if present.
                Select Case table
                    Case "s3OrderStatus"
                        searchString = GetText("sDescription", table, "sysID = " & itemID, Me.myDad)
                        searchInt = Combo.FindStringExact(searchString)
                    Case "S3CUSTOMERTYPES"
                        searchString = GetText("DESCRIPTION", table, "sysID = " & itemID, Me.myDad)
                        searchInt = Combo.FindStringExact(searchString)
                    Case Else
                        searchString = GetText("lDesc", table, "sysID = " & itemID, Me.myDad)
                        searchInt = Combo.FindStringExact(searchString)
                End Select

                ' FindStringExact returns -1 when no item matches, and that case is skipped.
                If searchInt > -1 Then
                    Combo.SetItemChecked(searchInt, True)
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Validates the form in a fixed order, showing only the first failing message. The checks
    ''' require an equation that ends on a field, a column name unused by other rows, a column type
    ''' and a known division. Only when all pass is the row rewritten.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The division ID is looked up before validation because the grid refresh at the end uses
        ' it on every path, including failed validation.
        Dim rdID As Integer = lookupID("SELECT sysID FROM S3STAFFDIVISIONS WHERE DIVISION = ?", Me.cbDivision.Text)

        ' fieldAdded is False after an operator was the last thing added, so this rejects
        ' equations that end on an operator.
        If Not fieldAdded Then
            cMsgBoxOK("OK", "You need to add another field.", "Error", True, True)
        ElseIf equation = "" Then
            cMsgBoxOK("OK", "You need to add a field.", "Error", True, True)
        ElseIf txtColName.Text = "" Then
            cMsgBoxOK("OK", "No column name entered.", "Error", True, True)
        ElseIf columnNameCount(Me.txtColName.Text) > 0 Then
            cMsgBoxOK("OK", "There is already a column with that name.", "Error", True, True)
        ElseIf txtColType.Text = "" Then
            cMsgBoxOK("OK", "No column type entered.", "Error", True, True)
        ElseIf rdID = 0 Then
            cMsgBoxOK("OK", "Division selected not recognised.", "Error", True, True)
        Else

            ' getCollections runs before the level1 to level7 and status values are bound below.
            Call getCollections()

            'define command
            Dim myCommand As New OleDb.OleDbCommand
            myCommand.Connection = Me.myDad.myOleConnection

            'write c/s request
            Dim csSQL As String
            Dim equationString As String = ""

            Dim tempStr As String = ""
            Dim tempItem As String
            For k = 0 To equation.Length - 1
                tempItem = equation(k)
                If tempItem = "+" Or tempItem = "-" Or tempItem = "*" Or tempItem = "/" Or tempItem = "%" Then
                    equationString = equationString & "," & tempItem & ","
                ElseIf tempItem = "[" Then
                    If equationString = "" Then
                        equationString = equationString & tempItem
                    Else
                        equationString = equationString & tempItem
                    End If
                ElseIf tempItem = "]" Then
                    equationString = equationString & tempItem
                ElseIf Not tempItem = " " Then
                    equationString = equationString & tempItem
                ElseIf Not tempStr = "[" And Not tempStr = "]" And Not tempStr = "+" And Not tempStr = "-" And Not tempStr = "*" And Not tempStr = "/" And Not tempStr = "%" Then
                    equationString = equationString & tempItem
                End If
                tempStr = tempItem
            Next

            ' The ? placeholders are bound positionally, so the AddWithValue calls below must
            ' follow exactly this order: equation, type, price type, title, levels 1 to 7, then
            ' status.
            csSQL = "UPDATE AGINTAKEANALYSIS2 SET sEquation = ?, " & _
                    "COLTYPE = ?, priceType = ?, " & _
                    "COLTITLE=?, " & _
                    "INCLASTYEAR = " & CheckEdit2.CheckState & ", sORDLVL1 = ?, " & _
                    "sORDLVL2 = ? , sORDLVL3 = ? , " & _
                    "sORDLVL4 = ? ,sORDLVL5 = ? , " & _
                    "sORDLVL6 = ? , sORDLVL7 = ? , " & _
                    "sORDSTATUS = ?, diffField = " & CheckEdit4.CheckState & "," & _
                    " addToSum =" & CheckEdit5.CheckState & ", colBGCol = " & colBGCol.Color.ToArgb & "," & _
                    " colTextCol = " & colTextCol.Color.ToArgb & " WHERE SYSINTAKEANALYSIS = " & invoiceID

            myCommand.CommandText = csSQL
            ' Spaces in the equation become commas. Operators are stored as " + " and similar, so
            ' "Qty + Cost" is saved as "Qty,+,Cost".
            myCommand.Parameters.AddWithValue("@sEquation", If(Replace(equation, " ", ","), ""))
            myCommand.Parameters.AddWithValue("@COLTYPE", txtColType.Text)
            myCommand.Parameters.AddWithValue("@priceType", txtCostType.Text)
            myCommand.Parameters.AddWithValue("@COLTITLE", Me.txtColName.Text)
            ' If(x, "") stores an empty string instead of NULL when a level list was never set.
            myCommand.Parameters.AddWithValue("@sORDLVL1", If(level1, ""))
            myCommand.Parameters.AddWithValue("@sORDLVL2", If(level2, ""))
            myCommand.Parameters.AddWithValue("@sORDLVL3", If(level3, ""))
            myCommand.Parameters.AddWithValue("@sORDLVL4", If(level4, ""))
            myCommand.Parameters.AddWithValue("@sORDLVL5", If(level5, ""))
            myCommand.Parameters.AddWithValue("@sORDLVL6", If(level6, ""))
            myCommand.Parameters.AddWithValue("@sORDLVL7", If(level7, ""))
            myCommand.Parameters.AddWithValue("@sORDSTATUS", If(status, ""))
            Try
                ' A failure is only reported to the user, and the grids are refreshed afterwards
                ' either way.
                myCommand.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("OK", "Error updating to AGINTAKEANALYSIS.", "Error", True, True)
            End Try

        End If

        Call popReportGrids(rdID)
        System.Windows.Forms.Cursor.Current = Cursors.Arrow
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ' cMsgBox returns 1 for the first button ("Yes"), so only that choice deletes the row.
        If cMsgBox("Yes", "No", "Please confirm that you wish to remove the invoice field " & Me.txtColName.Text & "?", "Confirm Deletion", False, False) = 1 Then
            Dim rdID As Integer = lookupID("SELECT sysID FROM S3STAFFDIVISIONS WHERE DIVISION = ?", Me.cbDivision.Text)
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            'define command
            Dim myCommand As New OleDb.OleDbCommand
            myCommand.Connection = Me.myDad.myOleConnection

            'write c/s request
            Dim csSQL As String

            csSQL = "DELETE FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & invoiceID

            myCommand.CommandText = csSQL
            Try
                myCommand.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("OK", "Error deleting from AGINTAKEANALYSIS.", "Error", True, True)
            End Try

            ' The grids are refreshed before clearScreen resets invoiceID to 0 and empties the
            ' form.
            Call popReportGrids(rdID)

            Call clearScreen()

            System.Windows.Forms.Cursor.Current = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to a new, unselected state: no row chosen (invoiceID 0), an empty equation
    ''' with layout restarting at position (5,5), and every checked list and its enable checkbox
    ''' cleared.
    ''' </summary>
    Sub clearScreen()
        Dim irec As Integer = 0

        Me.invoiceID = 0
        Me.cbOperator.Text = ""
        Me.txtColType.Text = ""
        Me.txtColName.Text = ""
        Me.x = 5
        Me.y = 5
        Me.numBoxes = 0
        Me.equation = ""
        Me.fieldAdded = False
        Me.LabelControl3.Text = ""

        clearAll(Me.CheckedListBoxControl1, Me.CheckedListBoxControl1.Items.Count - 1)
        clearAll(Me.lbLvl7, Me.lbLvl7.Items.Count - 1)
        clearAll(Me.lbLvl6, Me.lbLvl6.Items.Count - 1)
        clearAll(Me.lbLvl5, Me.lbLvl5.Items.Count - 1)
        clearAll(Me.lbLvl4, Me.lbLvl4.Items.Count - 1)
        clearAll(Me.lbLvl3, Me.lbLvl3.Items.Count - 1)
        clearAll(Me.lbLvl2, Me.lbLvl2.Items.Count - 1)
        clearAll(Me.lbLvl1, Me.lbLvl1.Items.Count - 1)

        Me.chEditLvl1.CheckState = CheckState.Unchecked
        Me.chEditLvl2.CheckState = CheckState.Unchecked
        Me.chEditLvl3.CheckState = CheckState.Unchecked
        Me.chEditLvl4.CheckState = CheckState.Unchecked
        Me.chEditLvl5.CheckState = CheckState.Unchecked
        Me.chEditLvl6.CheckState = CheckState.Unchecked
        Me.chEditLvl7.CheckState = CheckState.Unchecked
        Me.CheckEdit3.CheckState = CheckState.Unchecked
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Call clearScreen()
    End Sub

    ''' <summary>
    ''' Adds one grouping row for the selected division and refuses if that division already has a
    ''' grouping. GROUPFILTER stores the checked customer types as a comma-separated list of their
    ''' sysIDs.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddGroup.Click
        Cursor.Current = Cursors.WaitCursor
        Dim rdID As Integer
        Dim iCount As Integer = 0
        Dim myCommand As OleDb.OleDbCommand

        rdID = lookupID("SELECT sysID FROM s3STAFFDIVISIONS WHERE Division = ?", Me.cbDivision.Text)

        ' The empty-division check comes before the rdID = 0 check so the user gets the more
        ' specific message.
        If Me.cbDivision.Text = "" Then
            cMsgBoxOK("OK", "No division selected.", "Error", True, True)
        ElseIf Me.cbGrouping.Text = "" Then
            cMsgBoxOK("OK", "No grouping selected.", "Error", True, True)
        ElseIf rdID = 0 Then
            cMsgBoxOK("OK", "Division selected not recognised.", "Error", True, True)
        Else
            custTypeCol = Me.lbCustTypes.CheckedItems

            custtype = ""
            ' Builds the ID list by position. Index 0 starts the string and later items prepend a
            ' comma, so checked types with IDs 4 and 9 give "4,9". A description with no matching
            ' row contributes 0.
            For j = 0 To custTypeCol.Count - 1
                If j = 0 Then
                    custtype = lookupID("SELECT sysID FROM S3CUSTOMERTYPES WHERE DESCRIPTION = ?", CStr(custTypeCol.Item(j)))
                Else
                    custtype = custtype & "," & lookupID("SELECT sysID FROM S3CUSTOMERTYPES WHERE DESCRIPTION = ?", CStr(custTypeCol.Item(j)))
                End If
            Next

            'define command
            myCommand = New OleDb.OleDbCommand
            myCommand.Connection = Me.myDad.myOleConnection

            ' A count above zero means the division already has a grouping row, so at most one row
            ' per division is added here.
            myCommand.CommandText = "SELECT COUNT(IDIVISIONID) FROM AGREPORTDIVISIONGROUPINGS WHERE IDIVISIONID = " & rdID
            iCount = myCommand.ExecuteScalar


            If iCount > 0 Then
                cMsgBoxOK("OK", "The Division " & Me.cbDivision.Text & " is already setup within the system, please use the update button.", "Error", True, True)
            Else
                ' The new primary key comes from GetNewSeed, not from the database.
                Dim intSeed As Integer = GetNewSeed(Me.myDad)
                'write c/s request
                Dim csSQL As String
                csSQL = "INSERT INTO AGREPORTDIVISIONGROUPINGS (SYSREPORTDIVISIONGROUPINGS, IDIVISIONID, GROUPID, GROUPFILTER) VALUES (" & _
                        intSeed & ", " & rdID & ", ?, '" & custtype & "')"

                myCommand.CommandText = csSQL
                myCommand.Parameters.AddWithValue("@GROUPID", Me.cbGrouping.Text)
                Try
                    myCommand.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error writing to AGINTAKEANALYSIS.", "Error", True, True)
                End Try
            End If
        End If

        ' The division grid is refreshed on every path, including validation failures.
        Call popDivisionGrid()

        Cursor.Current = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Appends the field selected in chLBInvField to the equation. It refuses when the last thing
    ''' added was a field (numBoxes &gt; 0 and fieldAdded), so fields and operators alternate.
    ''' numBoxes counts the fields placed on the current layout row.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If numBoxes > 0 And fieldAdded = True Then
            cMsgBoxOK("OK", "You need to add an operator.", "Error", True, True)
        Else
            Dim txtBox As New DevExpress.XtraEditors.TextEdit
            txtBox.Width = 100

            txtBox.Text = chLBInvField.SelectedItem
            txtBox.Location = New Point(Me.x, Me.y)
            Me.equation = Me.equation & chLBInvField.SelectedItem
            fieldAdded = True
            numBoxes = numBoxes + 1
            Me.LabelControl3.Visible = True
            Me.LabelControl3.Text = Me.equation
        End If
    End Sub

    ''' <summary>
    ''' Appends the chosen operator and clears fieldAdded so the next step must be a field. An
    ''' operator text outside the five cases leaves the label text empty, so nothing is appended but
    ''' fieldAdded is still cleared.
    ''' </summary>
    Private Sub SimpleButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim operator1 As String = Me.cbOperator.Text

        If fieldAdded = False Or operator1 = "" Then
            cMsgBoxOK("OK", "You need to add another field.", "Error", True, True)
        Else
            Dim lblControl As New DevExpress.XtraEditors.LabelControl

            Select Case operator1
                Case "ADD"
                    lblControl.Text = " + "
                Case "SUBTRACT"
                    lblControl.Text = " - "
                Case "MULTIPLY"
                    lblControl.Text = " * "
                Case "DIVIDE"
                    lblControl.Text = " / "
                Case "PERCENTAGE"
                    lblControl.Text = " % "
            End Select

            Me.equation = Me.equation & lblControl.Text
            Me.LabelControl3.Text = Me.equation
            fieldAdded = False

            ' Each field and operator pair moves the layout 120 to the right. After the sixth
            ' field on a row, it wraps 25 lower and back to x = 5, for example x = 5, 125, 245 and
            ' so on.
            lblControl.Location = New Point(Me.x + 100, Me.y)
            x = x + 120

            If Me.numBoxes = 6 Then
                Me.numBoxes = 0
                Me.y = y + 25
                Me.x = 5
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets only the equation-building state. x and y keep their current layout position.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Me.equation = ""
        Me.LabelControl3.Text = Me.equation
        Me.numBoxes = 0
        fieldAdded = False
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Call updateSQL()
    End Sub

End Class
