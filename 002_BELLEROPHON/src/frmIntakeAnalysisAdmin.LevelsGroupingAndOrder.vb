' Lets the user choose order-type levels and order statuses, a grouping and customer-type filter
' per staff division, and the order of report fields and divisions, and writes these choices to
' the database. Checked list boxes hold the choices. getCollections turns the checked descriptions
' into comma-separated sysID strings in shared form fields (level1 to level7, status), and
' btnUpdateGroup_Click does the same for custtype. Clicking a division row loads its stored
' grouping and filter back into the controls through popCustTypes and fillCollections.
' SimpleButton6_Click saves the field order first, then the division order, then calls updateSQL.
Imports DevExpress.XtraCharts
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmIntakeAnalysisAdmin
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Statuses and Levels "
    ''' <summary>
    ''' Each list's checked descriptions are looked up one by one against their table's lDesc (or
    ''' sDescription for statuses) and joined with commas into the matching field. For example, two
    ''' checked level-1 items with sysIDs 4 and 9 give level1 = "4,9". With nothing checked the
    ''' field stays "". Visibility is not checked here, so a hidden list's checks are still read.
    ''' </summary>
    Public Sub getCollections()
        Dim i As Integer = 0

        level1Col = lbLvl1.CheckedItems
        level1 = ""
        ' The first ID is assigned without a comma so the string never starts with a separator.
        ' The same pattern repeats for every list below.
        For i = 0 To level1Col.Count - 1
            If i = 0 Then
                Me.level1 = s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL1", "lDesc = '" & QuoteText(level1Col(i)) & "'", myDad)
            Else
                Me.level1 = level1 & "," & s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL1", "lDesc = '" & QuoteText(level1Col(i)) & "'", myDad)
            End If
        Next

        level2Col = lbLvl2.CheckedItems
        level2 = ""
        For i = 0 To level2Col.Count - 1
            If i = 0 Then
                level2 = s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL2", "lDesc = '" & QuoteText(level2Col(i)) & "'", myDad)
            Else
                level2 = level2 & "," & s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL2", "lDesc = '" & QuoteText(level2Col(i)) & "'", myDad)
            End If
        Next

        Me.level3Col = Me.lbLvl3.CheckedItems
        Me.level3 = ""
        For i = 0 To level3Col.Count - 1
            If i = 0 Then
                Me.level3 = s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL3", "lDesc = '" & QuoteText(level3Col(i)) & "'", myDad)
            Else
                Me.level3 = level3 & "," & s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL3", "lDesc = '" & QuoteText(level3Col(i)) & "'", myDad)
            End If
        Next

        Me.level4Col = Me.lbLvl4.CheckedItems
        Me.level4 = ""
        For i = 0 To level4Col.Count - 1
            If i = 0 Then
                Me.level4 = s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL4", "lDesc = '" & QuoteText(level4Col(i)) & "'", myDad)
            Else
                Me.level4 = level4 & "," & s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL4", "lDesc = '" & QuoteText(level4Col(i)) & "'", myDad)
            End If
        Next

        Me.level5Col = Me.lbLvl5.CheckedItems
        Me.level5 = ""
        For i = 0 To level5Col.Count - 1
            If i = 0 Then
                Me.level5 = s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL5", "lDesc = '" & QuoteText(level5Col(i)) & "'", myDad)
            Else
                Me.level5 = level5 & "," & s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL5", "lDesc = '" & QuoteText(level5Col(i)) & "'", myDad)
            End If
        Next

        Me.level6Col = Me.lbLvl6.CheckedItems
        Me.level6 = ""
        For i = 0 To level6Col.Count - 1
            If i = 0 Then
                Me.level6 = s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL6", "lDesc = '" & QuoteText(level6Col(i)) & "'", myDad)
            Else
                Me.level6 = level6 & "," & s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL6", "lDesc = '" & QuoteText(level6Col(i)) & "'", myDad)
            End If
        Next

        Me.level7Col = Me.lbLvl7.CheckedItems
        Me.level7 = ""
        For i = 0 To level7Col.Count - 1
            If i = 0 Then
                Me.level7 = s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL7", "lDesc = '" & QuoteText(level7Col(i)) & "'", myDad)
            Else
                Me.level7 = level7 & "," & s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL7", "lDesc = '" & QuoteText(level7Col(i)) & "'", myDad)
            End If
        Next

        ' Statuses are matched on sDescription in s3OrderStatus, not on lDesc like the levels.
        orddStatusCol = CheckedListBoxControl1.CheckedItems
        status = ""
        For i = 0 To orddStatusCol.Count - 1
            If i = 0 Then
                status = s3GBCode.GetID("sysID", "s3OrderStatus", "sDescription = '" & QuoteText(orddStatusCol(i)) & "'", myDad)
            Else
                status = status & "," & s3GBCode.GetID("sysID", "s3OrderStatus", "sDescription = '" & QuoteText(orddStatusCol(i)) & "'", myDad)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checking the box shows the level-1 list. Unchecking hides it and passes the list and its
    ''' item count to clearAll, because getCollections reads CheckedItems whether or not the list is
    ''' visible. The level 2 to 7 and status handlers below follow the same pattern.
    ''' </summary>
    Private Sub chEditLvl1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chEditLvl1.CheckedChanged
        If chEditLvl1.CheckState = CheckState.Checked Then
            lbLvl1.Visible = True
        Else
            lbLvl1.Visible = False
            clearAll(lbLvl1, lbLvl1.Items.Count)
        End If
    End Sub

    Private Sub chEditLvl2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chEditLvl2.CheckedChanged
        If chEditLvl2.CheckState = CheckState.Checked Then
            lbLvl2.Visible = True
        Else
            lbLvl2.Visible = False
            clearAll(lbLvl2, lbLvl2.Items.Count)
        End If
    End Sub

    Private Sub chEditLvl3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chEditLvl3.CheckedChanged
        If chEditLvl3.CheckState = CheckState.Checked Then
            lbLvl3.Visible = True
        Else
            lbLvl3.Visible = False
            clearAll(lbLvl3, lbLvl3.Items.Count)
        End If
    End Sub

    Private Sub chEditLvl4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chEditLvl4.CheckedChanged
        If chEditLvl4.CheckState = CheckState.Checked Then
            lbLvl4.Visible = True
        Else
            lbLvl4.Visible = False
            clearAll(lbLvl4, lbLvl4.Items.Count)
        End If
    End Sub

    Private Sub chEditLvl5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chEditLvl5.CheckedChanged
        If chEditLvl5.CheckState = CheckState.Checked Then
            lbLvl5.Visible = True
        Else
            lbLvl5.Visible = False
            clearAll(lbLvl5, lbLvl5.Items.Count)
        End If
    End Sub

    Private Sub chEditLvl6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chEditLvl6.CheckedChanged
        If chEditLvl6.CheckState = CheckState.Checked Then
            lbLvl6.Visible = True
        Else
            lbLvl6.Visible = False
            clearAll(lbLvl6, lbLvl6.Items.Count)
        End If
    End Sub

    Private Sub chEditLvl7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chEditLvl7.CheckedChanged
        If chEditLvl7.CheckState = CheckState.Checked Then
            lbLvl7.Visible = True
        Else
            lbLvl7.Visible = False
            clearAll(lbLvl7, lbLvl7.Items.Count)
        End If
    End Sub

    ''' <summary>
    ''' Same show/hide pattern as the level boxes, for the order-status list.
    ''' </summary>
    Private Sub CheckEdit3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        If CheckEdit3.CheckState = CheckState.Checked Then
            CheckedListBoxControl1.Visible = True
        Else
            CheckedListBoxControl1.Visible = False
            clearAll(CheckedListBoxControl1, CheckedListBoxControl1.Items.Count)
        End If
    End Sub

    ''' <summary>
    ''' CheckEdit4 is usable only while CheckEdit2 is checked.
    ''' </summary>
    Private Sub CheckEdit2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        If CheckEdit2.CheckState = CheckState.Checked Then
            CheckEdit4.Enabled = True

        Else

            CheckEdit4.Enabled = False
            ' Also unchecking CheckEdit4 keeps it from staying set while it is disabled.
            CheckEdit4.CheckState = CheckState.Unchecked

        End If
    End Sub
#End Region

#Region " Grouping "
    ''' <summary>
    ''' Grouping and division changes both rebuild the customer-type list, so it always matches the
    ''' current pair.
    ''' </summary>
    Private Sub cbGrouping_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGrouping.SelectedIndexChanged
        popCustTypes()
    End Sub

    Private Sub cbDivision_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDivision.SelectedIndexChanged
        popCustTypes()
    End Sub

    ''' <summary>
    ''' When the grouping is "Customer Type", the list is emptied and refilled, all unchecked, with
    ''' the customer types whose DIVISIONID joins to the selected division. Any other grouping hides
    ''' the list, clears it and resets custtype to "", so no stale filter is saved.
    ''' </summary>
    Public Sub popCustTypes()
        'pop customerTypes
        If cbGrouping.Text = "Customer Type" Then
            lbCustTypes.Visible = True
            lbCustTypes.Items.Clear()

            Dim rs As New ADODB.Recordset
            Dim strSQL As String

            strSQL = "SELECT    DESCRIPTION "
            strSQL = strSQL & "FROM         s3CUSTOMERTYPES INNER JOIN "
            strSQL = strSQL & "s3STAFFDIVISIONS ON s3CUSTOMERTYPES.DIVISIONID = s3STAFFDIVISIONS.SYSID "
            ' The division name is put inside a SQL literal, so single quotes are doubled first.
            strSQL = strSQL & "WHERE     (s3STAFFDIVISIONS.DIVISION = '" & Replace(cbDivision.Text, "'", "''") & "') "

            rs.ActiveConnection = myDad.myConnection
            rs.Open(strSQL)

            ' An empty result leaves the list empty but still visible.
            If Not rs.EOF Then
                rs.MoveFirst()
                Do While Not rs.EOF
                    Me.lbCustTypes.Items.Add(rs.Fields("DESCRIPTION").Value, CheckState.Unchecked)
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
        Else
            lbCustTypes.Visible = False
            clearAll(lbCustTypes, lbCustTypes.Items.Count)
            custtype = ""
        End If
    End Sub

    ''' <summary>
    ''' After the division and grouping are validated, the checked customer types become a
    ''' comma-separated sysID string. That string is stored as GROUPFILTER, and the grouping text as
    ''' GROUPID, on the division's row. popDivisionGrid runs in every case, including after a
    ''' validation message.
    ''' </summary>
    Private Sub btnUpdateGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateGroup.Click
        Cursor.Current = Cursors.WaitCursor
        Dim i As Integer = 0
        ' The division's sysID is looked up here, before the empty-division check, and is used
        ' only in the UPDATE's WHERE clause.
        Dim divisionID As Integer = CInt(s3GBCode.GetID("sysID", "s3STAFFDIVISIONS", "Division = '" & Replace(cbDivision.Text, "'", "''") & "'", myDad))
        If cbDivision.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "No division selected.", "Error", True, True)
        ElseIf cbGrouping.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "No grouping selected.", "Error", True, True)
        Else
            'get checkedCollections
            custTypeCol = lbCustTypes.CheckedItems
            ' Reset before rebuilding, so a grouping without checked types saves an empty filter.
            custtype = ""
            For i = 0 To custTypeCol.Count - 1
                If i = 0 Then
                    custtype = s3GBCode.GetID("sysID", "S3CUSTOMERTYPES", "DESCRIPTION = '" & QuoteText(custTypeCol(i)) & "'", myDad)
                Else
                    custtype = custtype & "," & s3GBCode.GetID("sysID", "S3CUSTOMERTYPES", "DESCRIPTION = '" & QuoteText(custTypeCol(i)) & "'", myDad)
                End If
            Next
            '-----------------------------------------------------------------------------------------------

            Dim strSQL As String
            Dim sqlCmd As New OleDbCommand
            sqlCmd.Connection = myDad.myOleConnection
            strSQL = "UPDATE AGREPORTDIVISIONGROUPINGS SET GROUPID = ?, GROUPFILTER = ? WHERE IDIVISIONID = " & divisionID

            sqlCmd.CommandText = strSQL
            ' OleDb binds "?" placeholders by position, not by name, so these two must stay in
            ' this order.
            sqlCmd.Parameters.AddWithValue("@GROUPID", cbGrouping.Text)
            sqlCmd.Parameters.AddWithValue("@GROUPFILTER", custtype)
            Try
                sqlCmd.ExecuteScalar()
            Catch ex As Exception
                ' A failed update only shows a message, and the grid is still refreshed
                ' afterwards.
                s3GBCode.cMsgBoxOK("OK", "Error writing to AGINTAKEANALYSIS.", "Error", True, True)
            End Try
        End If
        popDivisionGrid()
        Cursor.Current = Cursors.Arrow
    End Sub
#End Region

#Region " Field Order "
    ''' <summary>
    ''' Reads GridView3's visible columns in their current display order and gives each a 1-based
    ''' FIELDORDER matched on COLTITLE by field name. For example, visible columns A then B give A =
    ''' 1 and B = 2. Hidden columns get no update. All statements are sent in one batch, separated
    ''' by semicolons and newlines.
    ''' </summary>
    Public Sub getFieldOrder()
        Dim gvColCount As Integer = Me.GridView3.Columns.Count
        Dim myCount As Integer = 0

        Dim strSQL As String
        Dim sqlCmd As New OleDbCommand
        Dim fieldName As String

        sqlCmd.Connection = myDad.myOleConnection

        For myCount = 0 To Me.GridView3.Columns.View.VisibleColumns.Count - 1
            ' Prefixing "" turns a Nothing field name into an empty string before quoting.
            fieldName = "" & Me.GridView3.Columns.View.VisibleColumns(myCount).FieldName

            strSQL = strSQL & "UPDATE agINTAKEANALYSIS2 SET FIELDORDER = " & (myCount + 1) & " WHERE COLTITLE = '" & QuoteText(fieldName) & "';" & Environment.NewLine
        Next

        sqlCmd.CommandText = strSQL
        Try
            sqlCmd.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error updating field order.", "Error", True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected division one place up. At index 0 (or with nothing selected) newIndex is
    ''' negative, so the list is left unchanged and a message is shown.
    ''' </summary>
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        Dim selectedVal As String = Me.lbDivisionOrder.SelectedValue
        Dim selectedIndex As Integer = Me.lbDivisionOrder.SelectedIndex
        Dim newIndex As Integer = selectedIndex - 1
        If newIndex < 0 Then
            s3GBCode.cMsgBoxOK("OK", "This Division cannot move any higher.", "Error", True, True)
        Else
            ' The item is removed by value and inserted again one slot earlier, then reselected so
            ' repeated clicks keep moving the same division.
            lbDivisionOrder.Items.Remove(selectedVal)
            lbDivisionOrder.Items.Insert(newIndex, selectedVal)
            Me.lbDivisionOrder.SelectedIndex = newIndex
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected division one place down. For the last item, removing it leaves Count
    ''' equal to selectedIndex, so inserting at selectedIndex + 1 fails. The catch then puts the
    ''' item back where it was and shows a message.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        Dim selectedVal As String = Me.lbDivisionOrder.SelectedValue
        Dim selectedIndex As Integer = Me.lbDivisionOrder.SelectedIndex
        Dim newIndex As Integer = selectedIndex + 1
        Try
            lbDivisionOrder.Items.Remove(selectedVal)
            lbDivisionOrder.Items.Insert(newIndex, selectedVal)
            Me.lbDivisionOrder.SelectedIndex = newIndex
        Catch ex As Exception
            lbDivisionOrder.Items.Insert(selectedIndex, selectedVal)
            Me.lbDivisionOrder.SelectedIndex = selectedIndex
            s3GBCode.cMsgBoxOK("OK", "This Division cannot move any lower.", "Error", True, True)
        End Try
    End Sub

    ''' <summary>
    ''' getFieldOrder runs first and reports its own errors, so the division order is saved even if
    ''' saving the field order fails. Each division's list position becomes its 1-based DIVORDER,
    ''' found by its sysID, all in one batch. updateSQL runs only if that batch succeeds.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        getFieldOrder()
        Dim myCount As Integer = 0
        Dim strSQL As String
        Dim sqlCmd As New OleDbCommand
        Dim DivisionID As Integer

        sqlCmd.Connection = myDad.myOleConnection
        strSQL = ""
        For myCount = 0 To lbDivisionOrder.Items.Count - 1
            DivisionID = CInt(s3GBCode.GetID("SYSID", "S3STAFFDIVISIONS", "DIVISION = '" & QuoteText(lbDivisionOrder.GetItemValue(myCount)) & "'", myDad))
            strSQL = strSQL & "UPDATE agREPORTDIVISIONGROUPINGS SET DIVORDER = " & (myCount + 1) & " WHERE IDIVISIONID = " & DivisionID & ";" & Environment.NewLine
        Next

        sqlCmd.CommandText = strSQL
        Try
            sqlCmd.ExecuteNonQuery()
            updateSQL()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error updating division order.", "Error", True, True)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The focused row's first column is the division name and its second is the grouping. The
    ''' grouping is put into cbGrouping before popCustTypes, so the customer-type list is built for
    ''' that grouping. Only after that list is filled is the stored GROUPFILTER passed to
    ''' fillCollections to mark the saved choices.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDivisions.Click
        If Me.grdDivisions.RowCount > 0 Then
            Dim dRow As DataRow
            dRow = Me.grdDivisions.GetDataRow(Me.grdDivisions.FocusedRowHandle)
            Dim divisionID As Integer = CInt(s3GBCode.GetID("sysID", "S3STAFFDIVISIONS", "DIVISION = '" & QuoteText(dRow(0)) & "'", myDad))
            Me.cbGrouping.Text = s3GBCode.FixNull(dRow(1))
            Dim sqlCmd As New OleDbCommand
            sqlCmd.Connection = myDad.myOleConnection
            sqlCmd.CommandText = "SELECT GROUPFILTER FROM agREPORTDIVISIONGROUPINGS WHERE IDIVISIONID = " & divisionID
            popReportGrids(divisionID)
            popCustTypes()
            ' FixNull is applied to the scalar result before it reaches fillCollections, because a
            ' division without a row may give no value.
            fillCollections(s3GBCode.FixNull(sqlCmd.ExecuteScalar()), "S3CUSTOMERTYPES", lbCustTypes)
        End If
    End Sub

    ''' <summary>
    ''' Makes a value safe to place inside a single-quoted SQL literal by doubling its quotes, so
    ''' it's becomes it''s. A Nothing value gives "" through Convert.ToString.
    ''' </summary>
    Private Function QuoteText(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function
End Class
