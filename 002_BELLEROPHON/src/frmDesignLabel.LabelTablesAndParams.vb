' Runs the label designer's table and parameter panels. Selecting a label in cbLabels sets labelID
' and then reloads the label's tables, fields, forms, layout and parameters. The label's tables
' are a comma-separated list in AGLABELTABLES.SLABELTABLES; getTableFields turns that list into
' the column grid, and btnAddTable and btnDelTable rewrite it. Free-text labels start as editable
' TextEdit controls and become fixed Labels when they lose focus. All queries share
' myDAD.myOleConnection, and parameters are bound by position, so they must be added in the order
' their placeholders appear.
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports LinearBarCode

Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub chParams_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chParams.CheckedChanged
        sender.Focus()
        If chParams.Checked Then
            ' Both panels shown reveals the parameter panel; Panel1 alone hides it.
            ' controlActivate(False) unchecks chParams, which also lands here and hides the panel.
            SplitContainerControl2.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
        Else
            SplitContainerControl2.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        End If
    End Sub

    ''' <summary>
    ''' Builds the font from the bold, italic and underline boxes. For example, bold plus underline
    ''' gives Bold, then Bold Or Underline. Regular is the zero flag, so the Regular branches give
    ''' the same result an Or would.
    ''' </summary>
    Private Sub btnAddLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLabel.Click
        sender.Focus()
        Dim bBold As Boolean, bItalic As Boolean, bUnderline As Boolean
        Dim newStyle As FontStyle
        Dim inviLabel As New TextEdit
        Dim InvInvoice As Object
        Dim iX As Integer, iY As Integer

        inviLabel.BackColor = Color.LightGray
        inviLabel.Properties.ReadOnly = False
        newStyle = New FontStyle
        newStyle = FontStyle.Regular
        bBold = chBold.Checked
        bItalic = chItalic.Checked
        bUnderline = chUnderLine.Checked
        If bBold Then newStyle = FontStyle.Bold
        If bItalic Then
            If newStyle <> FontStyle.Regular Then
                newStyle = newStyle Or FontStyle.Italic
            Else
                newStyle = FontStyle.Italic
            End If
        End If
        If bUnderline Then
            If newStyle <> FontStyle.Regular Then
                newStyle = newStyle Or FontStyle.Underline
            Else
                newStyle = FontStyle.Underline
            End If
        End If
        ' Stacks the new control under the last one in pnlLabel with a 15 pixel gap. If the last
        ' control is at y=40 with height 20, the new one goes at y=75. An empty panel starts at
        ' (5,5).
        If pnlLabel.Controls.Count > 0 Then
            ' Members are reached late-bound through Object, so this relies on Option Strict being
            ' off.
            InvInvoice = pnlLabel.Controls(pnlLabel.Controls.Count - 1)
            iX = InvInvoice.location.x
            iY = InvInvoice.location.y + InvInvoice.height + 15
        Else
            iX = 5
            iY = 5
        End If
        ' Needs a selected font and a size that CSng can parse; blank or non-numeric size text
        ' makes CSng throw.
        inviLabel.Font = New Font(fontPicker.SelectedItem.ToString, CSng(cbFontSize.Text), newStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        findSpace(inviLabel)
        inviLabel.Focus()
        ' The "Label" tag is copied onto the replacement Label in myLabel_LostFocus.
        inviLabel.Tag = "Label"
        inviLabel.Width = 50
        inviLabel.Location = New Point(iX, iY)
        ' The TextEdit gets the drag and key handlers while it is being edited; LostFocus turns it
        ' into a fixed Label.
        AddHandler inviLabel.MouseMove, AddressOf myTextBox_MouseMove2
        AddHandler inviLabel.KeyDown, AddressOf myTextBox_KeyDown
        AddHandler inviLabel.KeyUp, AddressOf myTextBox_KeyUp
        AddHandler inviLabel.LostFocus, AddressOf myLabel_LostFocus

    End Sub

    ''' <summary>
    ''' Swaps the focused TextEdit for an AutoSize Label at the same place, keeping its text, tag
    ''' and font. The Contains check means a LostFocus from a control already removed does nothing.
    ''' </summary>
    Sub myLabel_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If pnlLabel.Controls.Contains(sender) Then
            Dim newLabel As New Windows.Forms.Label
            newLabel.Text = sender.text
            newLabel.Tag = sender.tag
            newLabel.Font = sender.font
            newLabel.Location = New Point(sender.location.x, sender.location.y)
            newLabel.AutoSize = True
            pnlLabel.Controls.Add(newLabel)
            pnlLabel.Controls.Remove(sender)
            ' Only MouseDown is wired on the new Label; the TextEdit's move and key handlers are
            ' not carried over.
            AddHandler newLabel.MouseDown, AddressOf myLabel_MouseDown

        End If
    End Sub

    Sub getLabelTables()
        getTableFields()
    End Sub

    ''' <summary>
    ''' Fills gcAvailableFields with every column of the tables listed for the selected label. A
    ''' list "ORDERS,CUSTOMERS" gives placeholders "?,?" and two parameters in the same order.
    ''' Entries are used exactly as split, with no trimming.
    ''' </summary>
    Sub getTableFields()
        Dim theDT As New DataTable
        Dim i As Integer
        Dim theCmd As System.Data.OleDb.OleDbCommand
        Dim tableFieldDR As OleDbDataReader
        Dim tableName As String
        Dim selFields As String = ""
        Dim selParams As New System.Collections.Generic.List(Of String)

        tableName = "SELECT * FROM AGLABELTABLES WHERE SLABELNAME=?"
        theCmd = New System.Data.OleDb.OleDbCommand(tableName, myDAD.myOleConnection)
        ' With no selection the label name becomes "", which matches no row, so the field grid
        ' ends up empty.
        theCmd.Parameters.AddWithValue("?", If(cbLabels.SelectedItem, ""))
        tableFieldDR = theCmd.ExecuteReader
        Dim TA As String()
        Dim iCounter As Integer = 10, jCounter As Integer = 10
        While tableFieldDR.Read
            TA = tableFieldDR.Item("sLabelTables").ToString.Split(",")
            For i = 0 To TA.Length - 1
                selFields = selFields & "?,"
                selParams.Add(TA(i).ToString)
            Next
        End While
        tableFieldDR.Close()
        ' No tables listed: the empty DataTable is bound, which clears the grid.
        If selFields <> "" Then
            selFields = selFields.Substring(0, selFields.Length - 1)
            ' Result columns by index: Table Name 0, Name 1, Data Type 2, On Label 3, Dtb_Name 4.
            tableName = "SELECT Table_Name as [Table Name], Column_Name as [Name], Data_Type as [Data Type], '' as [On Label], Table_Name + '.' + Column_Name as [Dtb_Name]  from information_schema.columns where table_name in (" & selFields & ")"
            Dim fieldCmd As New System.Data.OleDb.OleDbCommand(tableName, myDAD.myOleConnection)
            For Each selParam As String In selParams
                fieldCmd.Parameters.AddWithValue("?", selParam)
            Next
            Dim sqlDa As New System.Data.OleDb.OleDbDataAdapter(fieldCmd)
            sqlDa.Fill(theDT)

            Dim cbCol As DataColumn
            cbCol = New DataColumn
            cbCol.ColumnName = "Check"
            cbCol.DataType = GetType(Boolean)
            cbCol.DefaultValue = False
            cbCol.ReadOnly = False
            ' With five columns this runs for i = 1 to 2, so Name and Data Type become read-only.
            ' Check is added afterwards and stays editable.
            For i = 1 To theDT.Columns.Count - 3
                theDT.Columns.Item(i).ReadOnly = True
            Next
            theDT.Columns.Add(cbCol)
            gcAvailableFields.DataSource = theDT
            ' Moves Check to the first visible position and hides the two helper columns.
            grdViewFields.Columns("Check").VisibleIndex = 0
            grdViewFields.Columns("On Label").Visible = False
            grdViewFields.Columns("Dtb_Name").Visible = False
        Else
            gcAvailableFields.DataSource = theDT
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the label editing buttons together. Deactivating also unchecks chParams
    ''' and cbBarCode, which fires their CheckedChanged handlers.
    ''' </summary>
    Sub controlActivate(ByVal bActive As Boolean)
        btnAddTable.Enabled = bActive
        btnDelTable.Enabled = bActive
        btnAddLabToForm.Enabled = bActive
        btnAddLabel.Enabled = bActive
        If Not bActive Then
            chParams.Checked = bActive
            cbBarCode.Checked = bActive
        End If
        cbBarCode.Enabled = bActive
        btnUpdateLabel.Enabled = bActive
        btnDeleteLabel.Enabled = bActive
        btnPreview.Enabled = bActive

    End Sub

    Private Sub cbLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLabels.Click

    End Sub

    ''' <summary>
    ''' Does nothing during the first load. Otherwise bLoading stays True while the new label loads.
    ''' The save prompt runs first, so pending edits go through btnUpdateLabel before txtContData,
    ''' txtContType and the panels are overwritten.
    ''' </summary>
    Private Sub cbLabels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLabels.SelectedIndexChanged
        sender.Focus()
        Dim theCMD As OleDbCommand, theSQL As String

        If Not bFirstLoad Then
            bLoading = True
            If bUpdateMade Then
                If cMsgBox("Save", "Don't Save", "Do you wish to save changes to the current label?", "Save Changes", False, False) = MsgBoxResult.Ok Then
                    Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    btnUpdateLabel.PerformClick()
                End If
            End If
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            bUpdateMade = False
            txtContData.Text = ""
            txtContType.Text = ""
            ' labelID must be set before loadParams(labelID, True) below. Quotes in the name are
            ' doubled because this filter is built as text rather than parameterised.
            labelID = GetID("SYSLABELTABLES", "AGLABELTABLES", "SLABELNAME = '" & Convert.ToString(cbLabels.SelectedItem).Replace("'", "''") & "'", myDAD)
            getLabelTables()
            txtLabName.Text = cbLabels.SelectedValue
            loadLabel(cbLabels.SelectedItem)
            getLabelForms(cbLabels.SelectedItem)
            loadLB()
            loadParams(labelID, True)
            ' An empty selection disables the editing controls, zeroes labelID and moves pnlLabel
            ' up to where the hidden message label sits.
            If cbLabels.SelectedItem = "" Then
                lblMessage.Visible = False
                controlActivate(False)
                labelID = 0
                pnlLabel.Location = New Point(pnlLabel.Location.X, lblMessage.Location.Y)
            Else
                lblMessage.Visible = True
                lblMessage.Text = "Viewing label: " & cbLabels.SelectedItem
                controlActivate(True)
                'Check that a base SQL exists - need to setup otherwise label cannot be previewed
                theSQL = "SELECT SBASESQL FROM AGLABELTABLES WHERE SYSLABELTABLES = " & labelID
                ' Preview needs a non-blank SBASESQL; if it is null or empty, fixNull gives "" and
                ' the preview button is disabled.
                theCMD = New OleDbCommand(theSQL, myDAD.myOleConnection)
                If fixNull(theCMD.ExecuteScalar) = "" Then
                    lblMessage.Text = lblMessage.Text & ". NO BASE SQL SETUP SO THE LABEL CANNOT BE PREVIEWED"
                    btnPreview.Enabled = False
                Else
                    btnPreview.Enabled = True
                End If
                ' Places the label panel 5 pixels below the now-visible message.
                pnlLabel.Location = New Point(pnlLabel.Location.X, lblMessage.Location.Y + lblMessage.Height + 5)
            End If
            bLoading = False
        End If
        ' Runs even on the first load, so the cursor always returns to the arrow.
        Windows.Forms.Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads a label's parameters into a DataTable with columns Name 0, Value 1, Data Type 2, Data
    ''' Field 3 and sysLabelParam 4. Only Value is left editable. The table goes to gcParameters
    ''' when it belongs to the current label or bLabelTab is True. It goes to gcParamAdmin when
    ''' bLabelTab is False. Both grids can receive the same table instance.
    ''' </summary>
    Sub loadParams(ByVal iLabelID As Integer, Optional ByVal bLabelTab As Boolean = True)
        Dim theSQL As String
        Dim myDA As OleDbDataAdapter
        Dim i As Integer
        Dim theDT As DataTable

        theSQL = "SELECT sParamName as [Name], '' as [Value], sType as [Data Type],sDtbField as [Data Field], sysLabelParam " & _
                    "FROM AGLABELPARAMS WHERE ILABELID = " & iLabelID
        theDT = New DataTable
        myDA = New OleDbDataAdapter(theSQL, myDAD.myOleConnection)
        myDA.Fill(theDT)
        i = 0
        For i = 0 To theDT.Columns.Count - 1
            If i <> 1 Then theDT.Columns.Item(i).ReadOnly = True
        Next
        If iLabelID = labelID Or bLabelTab Then
            gcParameters.DataSource = theDT
            ' The label-tab grid hides Data Field and sysLabelParam.
            grdViewParams.Columns(3).Visible = False
            grdViewParams.Columns(4).Visible = False
        End If
        If Not bLabelTab Then
            gcParamAdmin.DataSource = theDT
            ' The admin grid hides Value and Data Field instead.
            gvParamAdmin.Columns(1).Visible = False
            gvParamAdmin.Columns(3).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Offers every database table not already on the label and appends the chosen ones to
    ''' SLABELTABLES. If the label already had tables, its row is updated; otherwise it is deleted
    ''' and reinserted with a new seed id.
    ''' </summary>
    Private Sub btnAddTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTable.Click
        sender.Focus()
        Dim bOldTables As Boolean
        Dim i As Integer
        Dim theCmd As System.Data.OleDb.OleDbCommand
        Dim myTables As Collection
        Dim tableName As String
        Dim tableFieldDR As OleDbDataReader
        Dim selTables As String
        Dim theTA As String()

        If cbLabels.SelectedItem <> "" Then
            tableName = "SELECT * FROM AGLABELTABLES WHERE sLABELNAME=?"
            theCmd = New System.Data.OleDb.OleDbCommand(tableName, myDAD.myOleConnection)
            theCmd.Parameters.AddWithValue("?", cbLabels.SelectedItem)
            tableFieldDR = theCmd.ExecuteReader
            selTables = ""
            bOldTables = False

            While tableFieldDR.Read
                theTA = tableFieldDR.Item("sLabelTables").ToString.Split(",")
                For i = 0 To theTA.Length - 1
                    ' Each existing table name is quoted, with inner quotes doubled, for the NOT
                    ' IN list, for example "'A','B'".
                    selTables = selTables & "'" & theTA(i).ToString.Replace("'", "''") & "',"
                Next
            End While
            tableFieldDR.Close()

            ' Only a non-empty quoted list can be used in NOT IN.
            If selTables.Length > 1 Then
                selTables = selTables.Substring(0, selTables.Length - 1)
                tableName = "SELECT TABLE_TYPE, TABLE_NAME from information_schema.tables where table_name not in (" & selTables & ") ORDER BY TABLE_NAME"
                bOldTables = True
            Else
                tableName = "SELECT TABLE_TYPE, TABLE_NAME from information_schema.tables ORDER BY TABLE_NAME"

            End If
            ' The same command object is reused, so earlier parameters must be cleared before
            ' running the parameterless lookup query.
            theCmd.Parameters.Clear()
            theCmd.CommandText = tableName
            ' This reader runs the same query as the lookup and stays open while the dialog runs.
            ' It is read only if the choice is "ALL".
            tableFieldDR = theCmd.ExecuteReader

            myTables = New Collection

            myTables = ShowLookupGridMultiSelect(myDAD, tableName, "TABLE_NAME", "TABLE_NAME", True, 0)
            ' A single "ALL" result is replaced by every table the query returned, which excludes
            ' tables already on the label.
            If myTables.Count = 1 Then
                If myTables(1).ToString = "ALL" Then
                    myTables.Clear()
                    While tableFieldDR.Read
                        myTables.Add(tableFieldDR.Item("Table_Name"))
                    End While
                End If
            End If
            tableFieldDR.Close()

            If myTables.Count > 0 Then
                ' Strips the quotes back off, so "'A','B'" plus a chosen C becomes "A,B,C".
                If selTables <> "" Then selTables = selTables.Replace("'", "")
                For i = 1 To myTables.Count
                    selTables = selTables & "," & myTables(i).ToString
                Next
                If bOldTables Then
                    tableName = "UPDATE AGLABELTABLES SET SLABELTABLES = ? WHERE SLABELNAME=?"
                    theCmd.Parameters.AddWithValue("?", selTables)
                    theCmd.Parameters.AddWithValue("?", cbLabels.SelectedItem)
                Else
                    tableName = "DELETE FROM AGLABELTABLES WHERE SLABELNAME = ?;"
                    ' Positional parameters follow placeholder order: the DELETE's label name,
                    ' then the INSERT's label name and table list.
                    tableName = tableName & "INSERT INTO AGLABELTABLES (SYSLABELTABLES,SLABELNAME,SLABELTABLES) VALUES (" & GetNewSeed(myDAD) & ",?,?)"
                    theCmd.Parameters.AddWithValue("?", cbLabels.SelectedItem)
                    theCmd.Parameters.AddWithValue("?", cbLabels.SelectedItem)
                    theCmd.Parameters.AddWithValue("?", selTables)
                End If
                theCmd.CommandText = tableName
                Try
                    ' On success the field grid and the table list are refreshed; any error only
                    ' shows a message.
                    theCmd.ExecuteScalar()
                    getLabelTables()
                    loadLB()
                Catch myerror As Exception
                    cMsgBoxOK("OK", "Error adding new tables to label", "Error", True, True)
                End Try
            End If
            theCmd.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' With bClear True every item is unchecked. With False, item 0 is unchecked and every other
    ''' item is checked.
    ''' </summary>
    Sub clearALL(ByVal myCont As CheckedListBoxControl, Optional ByVal bClear As Boolean = True)
        Dim i As Integer

        For i = 0 To myCont.Items.Count - 1
            If bClear Then
                myCont.Items(i).CheckState = CheckState.Unchecked
            Else
                If i = 0 Then
                    myCont.Items(i).CheckState = CheckState.Unchecked
                Else
                    myCont.Items(i).CheckState = CheckState.Checked
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Unchecks every form in chLBForms, then checks each one whose text exactly matches an entry
    ''' in the label's SFORMS list. The match is case-sensitive, and empty entries are skipped.
    ''' </summary>
    Sub getLabelForms(ByVal sLabelName As String)
        Dim theTA As String()
        Dim i As Integer
        Dim theCmd As OleDbCommand
        Dim theDR As OleDbDataReader
        Dim theSQL As String
        Dim iSelForms As String
        Dim bFound As Boolean

        theSQL = "SELECT SFORMS FROM AGLABELTABLES WHERE SLABELNAME = ?"
        theCmd = New OleDbCommand(theSQL, myDAD.myOleConnection)
        theCmd.Parameters.AddWithValue("?", If(sLabelName, ""))
        theDR = theCmd.ExecuteReader
        clearALL(chLBForms, True)
        While theDR.Read
            iSelForms = theDR.Item("SFORMS").ToString
            theTA = iSelForms.Split(",")
            For i = 0 To theTA.Length - 1
                If theTA(i) <> "" Then

                    For x As Integer = 0 To chLBForms.ItemCount - 1
                        bFound = theTA(i) = chLBForms.Items(x).ToString
                        If bFound Then chLBForms.Items(x).CheckState = CheckState.Checked
                    Next
                End If
            Next
        End While
        theDR.Close()
    End Sub

    ''' <summary>
    ''' Returns True if any panel control's text starts with the table name, ignoring case. For
    ''' example, "ORDERS.ID" matches ORDERS, and a shorter name such as "ORD" would also match it.
    ''' </summary>
    Function checkLabel(ByVal sTableName As String) As Boolean
        Dim bLabelTable As Boolean = False
        Dim i As Integer
        Dim myCtr As Object

        For i = 0 To pnlLabel.Controls.Count - 1
            myCtr = pnlLabel.Controls(i)
            If myCtr.text.ToString.ToUpper.StartsWith(sTableName.ToUpper) Then
                bLabelTable = True
                Exit For
            End If
        Next
        Return bLabelTable
    End Function
    ''' <summary>
    ''' Removes the checked tables from the label by rewriting SLABELTABLES from the unchecked
    ''' items. With items Select All, A checked, B and C, the stored list becomes "B,C".
    ''' </summary>
    Private Sub btnDelTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelTable.Click
        sender.Focus()
        Dim bRemove As Boolean = False
        Dim selTables As String = ""
        Dim i As Integer
        Dim theSQL As String
        Dim theCMD As OleDbCommand

        For i = 0 To chLBBarCodes.CheckedItems.Count - 1
            selTables = selTables & chLBBarCodes.CheckedItems(i).ToString & ", "
        Next
        If selTables <> "" Then
            ' Drops the trailing ", " so the confirmation message reads cleanly.
            selTables = selTables.Substring(0, selTables.Length - 2)
            If cMsgBox("OK", "Cancel", "Please confirm that you wish to remove the table(s) " & selTables, "Confirm Table Removal", False, False) = MsgBoxResult.Ok Then
                theSQL = ""
                selTables = ""
                For i = 0 To chLBBarCodes.Items.Count - 1
                    ' Stops at the first checked table that still has text on the label, and
                    ' nothing is saved in that case.
                    If chLBBarCodes.Items(i).CheckState = CheckState.Checked And checkLabel(chLBBarCodes.Items(i).ToString) Then
                        bRemove = True
                        Exit For
                    End If
                    ' "Select All" is a list entry, not a table, so it is never written back.
                    If chLBBarCodes.Items(i).CheckState = CheckState.Unchecked And chLBBarCodes.Items(i).ToString <> "Select All" Then
                        selTables = selTables & chLBBarCodes.Items(i).ToString & ","
                    End If
                Next
                If Not bRemove Then
                    ' Unchecking nothing leaves an empty list, so the label's tables are cleared.
                    If selTables <> "" Then selTables = selTables.Substring(0, selTables.Length - 1)
                    theSQL = "UPDATE AGLABELTABLES SET SLABELTABLES = ? WHERE SLABELNAME=?"
                    theCMD = New OleDbCommand(theSQL, myDAD.myOleConnection)
                    theCMD.Parameters.AddWithValue("?", selTables)
                    theCMD.Parameters.AddWithValue("?", If(cbLabels.SelectedItem, ""))
                    Try
                        theCMD.ExecuteScalar()
                        getLabelTables()
                        loadLB()

                    Catch myerror As Exception
                        cMsgBoxOK("OK", "Error removing tables.", "Error", True, True)
                    End Try
                Else
                    cMsgBoxOK("OK", "The table(s) you're trying to remove have data on the label, please remove them before deleting the table.", "Error", True, True)
                End If
            End If
        Else
            cMsgBoxOK("OK", "No tables selected to be deleted.", "Error", True, True)
        End If
    End Sub

    Private Sub chLBTables_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles chLBBarCodes.ItemCheck


    End Sub

End Class
