' Maintenance form for lookup tables. It reads the list of editable tables from agLOOKUPS into
' GridTables, and focusing a row there loads every row of that table into GridTableDetails. A cell
' edit on a row that already has a key is written back at once with an UPDATE keyed on the table's
' key field. Rows added with btnAddNew have an empty key and are only inserted when btnSaveNew is
' pressed; btnDelRow deletes them. All database work goes through myDad's connections, so myDad
' must be set before FormStart is called, and mySelRow is shared scratch state used by every
' handler.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Collections.Generic

Public Class frmLUMaint
    ''' <summary>
    ''' Supplies myOleConnection, used for OleDb reads and writes, and myConnection, used for the
    ''' ADODB recordset in btnSaveNew_Click; nothing on this form works until it is assigned.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only its bLUMaint flag is touched, and only when the form is disposed.
    ''' </summary>
    Public myMum As mySysMenu
    ''' <summary>
    ''' Holds a row handle for whichever grid was read last; several handlers first store the
    ''' GridViewTables handle here, then overwrite it with the GridViewTableDetails handle.
    ''' </summary>
    Public mySelRow As Integer = 0
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Entry point after construction; it needs myDad to be set, because PopLookUps uses its
    ''' connection straight away.
    ''' </summary>
    Sub FormStart()
        PopLookUps()
    End Sub

#Region "Local Functions"
    Private Sub PopLookUps()
        Try
            Dim SQLStr As String = ""
            ' The column aliases are read back by name in every other method, so renaming one
            ' breaks those lookups; missing flags default to not showing the key column and to
            ' generating IDs.
            SQLStr = "SELECT sTABLENAME AS [Table Name], sTABLEDESC AS [Table], ISNULL(sPKFIELD,'') AS [Key Field], ISNULL(sUNIQUEFIELD,'') AS [Unique Field], "
            SQLStr &= "ISNULL(bSHOWPKFIELD,'False') AS SHOWPKFIELD, ISNULL(bGENERATEID,'True') AS GENID "
            SQLStr &= "FROM agLOOKUPS "
            ' Rows without a table name or key field are excluded, because loading, updating and
            ' deleting all need both.
            SQLStr &= "WHERE ISNULL(sTABLENAME,'')<>'' AND ISNULL(sPKFIELD,'')<>'' "
            SQLStr &= "ORDER BY sTABLEDESC ASC"
            Dim myLookupAdapt As New OleDb.OleDbDataAdapter(SQLStr, myDad.myOleConnection)
            Dim myLookups As New DataTable("Tables")
            myLookupAdapt.Fill(myLookups)
            GridTables.DataSource = myLookups

            ' Hidden columns still hold their values, which the other methods read with
            ' GetRowCellValue.
            GridViewTables.Columns("Table Name").Visible = False
            GridViewTables.Columns("Table").Width = 250
            GridViewTables.Columns("Key Field").Visible = False
            GridViewTables.Columns("Unique Field").Visible = False
            GridViewTables.Columns("SHOWPKFIELD").Visible = False
            GridViewTables.Columns("GENID").Visible = False

            GridTables.Focus()
        Catch ex As Exception
            ' Any failure, such as myDad not being set, only shows a message and leaves the grid
            ' as it was.
            Call cMsgBoxOK("Ok", "There was an Error Retrieving the LookUp Table List.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the details grid from myTableName, but takes the caption and key settings from the
    ''' row focused in GridViewTables, so the two must refer to the same lookup.
    ''' </summary>
    Private Sub GetTableDetails(ByVal myTableName As String)
        Try
            Dim mySQLStr As String = ""
            Dim x As Integer = 0

            ' Clearing the columns makes the new DataSource build its own columns; otherwise
            ' columns from the previously shown table would stay.
            GridViewTableDetails.Columns.Clear()

            mySelRow = GridViewTables.FocusedRowHandle
            GroupControl2.Text = GridViewTables.GetRowCellValue(mySelRow, "Table").ToString & " Table Details"
            ' myTableName comes from agLOOKUPS, and the whole table is loaded without a filter.
            mySQLStr = "SELECT * FROM " & myTableName
            Dim myLookups As New DataTable("TableDetail")
            Dim myLookupAdapt As New OleDb.OleDbDataAdapter(mySQLStr, myDad.myOleConnection)
            myLookupAdapt.Fill(myLookups)
            GridTableDetails.DataSource = myLookups
            'Hide the ID Fields
            For x = 0 To (GridViewTableDetails.Columns.Count - 1)
                ' The code relies on details columns being named "col" plus the field name; for
                ' example, key field ID matches column colID. The same prefix is stripped with
                ' Mid(...,4) when cell edits and inserts are saved.
                If GridViewTableDetails.Columns.Item(x).Name = ("col" & GridViewTables.GetRowCellValue(mySelRow, "Key Field").ToString) Then
                    ' SHOWPKFIELD defaults to False in PopLookUps, so the key column is hidden
                    ' unless agLOOKUPS says otherwise.
                    If GridViewTables.GetRowCellValue(mySelRow, "SHOWPKFIELD") = False Then
                        GridViewTableDetails.Columns.Item(x).Visible = False
                    End If

                End If

            Next

            GridTableDetails.Focus()
        Catch ex As Exception
            Call cMsgBoxOK("Ok", "There was an Error Retrieving the Table Details.", "Error", False, False)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Two separate Try blocks are used so that a failure clearing the flag does not skip
    ''' DelUserScreen; Me.Tag must convert to Long, or that call is silently skipped.
    ''' </summary>
    Private Sub frmLUMaint_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bLUMaint = False
        Catch ex As Exception
        End Try
        Try
            Call DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A negative handle, such as no focused row, skips the reload, so GetTableDetails is only
    ''' called with a real table row.
    ''' </summary>
    Private Sub GridViewTables_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewTables.FocusedRowChanged
        mySelRow = GridViewTables.FocusedRowHandle
        If mySelRow >= 0 Then GetTableDetails(GridViewTables.GetRowCellValue(mySelRow, "Table Name").ToString)
    End Sub

    Private Sub GridTableDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTableDetails.Click

    End Sub

    ''' <summary>
    ''' Writes each edit straight to the database, but only for rows whose key cell is non-empty;
    ''' new rows are saved by btnSaveNew_Click instead.
    ''' </summary>
    Private Sub GridViewTableDetails_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewTableDetails.CellValueChanged
        mySelRow = GridViewTables.FocusedRowHandle
        If mySelRow >= 0 Then
            Dim myTableName As String = GridViewTables.GetRowCellValue(mySelRow, "Table Name").ToString
            Dim myKeyField As String = GridViewTables.GetRowCellValue(mySelRow, "Key Field").ToString
            Dim myUniqueField As String = GridViewTables.GetRowCellValue(mySelRow, "Unique Field").ToString
            mySelRow = GridViewTableDetails.FocusedRowHandle
            Dim myKeyValue As String = GridViewTableDetails.GetRowCellValue(mySelRow, myKeyField).ToString
            ' Strips the first three characters ("col") from the column name; for example, colDESC
            ' becomes the field name DESC.
            Dim myFieldName As String = Mid(e.Column.Name, 4, Len(e.Column.Name))
            If myKeyValue <> "" Then
                Try
                    ' OrElse means DataExists runs only when the edited column is the unique
                    ' field, so duplicate checking applies to that one column.
                    If myFieldName <> myUniqueField OrElse DataExists(myTableName, myUniqueField, e.Value.ToString) = False Then
                        ' The raw key cell value is passed rather than its string, so the bound
                        ' parameter keeps the column's own type.
                        Call UpdateData(myTableName, myFieldName, e.Value.ToString, myKeyField, GridViewTableDetails.GetRowCellValue(mySelRow, myKeyField))
                    Else
                        Call cMsgBoxOK("Ok", "The New Value was not saved as it already exists within the Table. Please check.", "Duplicate Data", False, False)
                        ' On a duplicate, the grid is pointed at an empty table and then reloaded
                        ' from the database, which removes the rejected value from the display.
                        Dim myLookups As New DataTable("Clear")
                        GridTableDetails.DataSource = myLookups
                        Call GetTableDetails(myTableName)
                    End If
                Catch ex As Exception
                    Call cMsgBoxOK("Ok", "Error Updating the Cell Value. Please try again.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The new row has an empty key, so CellValueChanged does not write it; it stays in the grid
    ''' until btnSaveNew_Click inserts it or btnDelRow_Click removes it.
    ''' </summary>
    Private Sub btnAddNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        GridViewTableDetails.AddNewRow()
    End Sub

    ''' <summary>
    ''' myValues is placed into the statement as literal SQL text, so the caller must supply it
    ''' already quoted and formatted.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim mySQLStr As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim myOleDbCom As New OleDbCommand
        With myOleDbCom
            .CommandText = mySQLStr
            .Connection = Me.myDad.myOleConnection
            ' The connection is not opened here, so it must already be open; the scalar result is
            ' discarded.
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Builds one positional ? per value; for example, three values give "VALUES (?,?,?)". The
    ''' order of myValues must match the order of the names in myFields.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As List(Of Object))
        Dim myPlaceholders As String = ""
        Dim myCount As Integer
        For myCount = 0 To (myValues.Count - 1)
            If myCount > 0 Then myPlaceholders &= ","
            myPlaceholders &= "?"
        Next
        Dim mySQLStr As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myPlaceholders & ")"
        Dim myOleDbCom As New OleDbCommand
        With myOleDbCom
            .CommandText = mySQLStr
            .Connection = Me.myDad.myOleConnection
            For Each myValue As Object In myValues
                ' OleDb binds parameters by position, not by name; Nothing is sent as DBNull so
                ' the column receives NULL.
                .Parameters.AddWithValue("?", If(myValue Is Nothing, DBNull.Value, myValue))
            Next
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Table and field names are concatenated into the SQL, while the new value and the key value
    ''' are bound as parameters in that order.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As Object, ByVal myKeyField As String, ByVal myKeyValue As Object)
        Dim mySQLStr As String = "UPDATE " & myTable & " SET " & mySetField & "=? WHERE " & myKeyField & "=?"
        Dim myOleDbCom As New OleDbCommand
        With myOleDbCom
            .CommandText = mySQLStr
            .Connection = Me.myDad.myOleConnection
            .Parameters.AddWithValue("?", If(mySetVal Is Nothing, DBNull.Value, mySetVal))
            .Parameters.AddWithValue("?", If(myKeyValue Is Nothing, DBNull.Value, myKeyValue))
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Deletes every row whose key field equals myKeyValue, passing the key as a bound parameter.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myKeyField As String, ByVal myKeyValue As Object)
        Dim mySQLStr As String = "DELETE FROM " & myTable & " WHERE " & myKeyField & "=?"
        Dim myOleDbCom As New OleDbCommand
        With myOleDbCom
            .CommandText = mySQLStr
            .Connection = Me.myDad.myOleConnection
            .Parameters.AddWithValue("?", If(myKeyValue Is Nothing, DBNull.Value, myKeyValue))
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' mySetVal and myWhere go into the statement as literal SQL text, so the caller must quote
    ''' them.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim mySQLStr As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myOleDbCom As New OleDbCommand
        With myOleDbCom
            .CommandText = mySQLStr
            .Connection = Me.myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' myWhere is used verbatim as the WHERE clause.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim mySQLStr As String = "DELETE FROM " & myTable & " WHERE " & myWhere
        Dim myOleDbCom As New OleDbCommand
        With myOleDbCom
            .CommandText = mySQLStr
            .Connection = Me.myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Walks every details row and inserts each one whose key cell is empty; rows that already have
    ''' a key are left alone.
    ''' </summary>
    Private Sub btnSaveNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click
        If GridViewTables.RowCount > 0 Then
            ' The save proceeds only when cMsgBox returns 1.
            If cMsgBox("Yes", "No", "Save the New Table Information?", "Please Confirm", False, False) = 1 Then
                Dim myRowCount As Integer = 0
                mySelRow = GridViewTables.FocusedRowHandle
                If mySelRow >= 0 Then
                    Dim myTable As String = GridViewTables.GetRowCellValue(mySelRow, "Table Name").ToString
                    Dim myKeyField As String = GridViewTables.GetRowCellValue(mySelRow, "Key Field").ToString
                    Dim myUniqueField As String = GridViewTables.GetRowCellValue(mySelRow, "Unique Field").ToString
                    Dim myDupPresent As Boolean = False
                    ' GENID holds "True" or "False" text, defaulting to True in PopLookUps, and
                    ' CBool turns it into a Boolean.
                    Dim myGenID As Boolean = CBool(GridViewTables.GetRowCellValue(mySelRow, "GENID").ToString)
                    For myRowCount = 0 To (GridViewTableDetails.RowCount - 1)
                        Dim myKeyFieldValue As String = GridViewTableDetails.GetRowCellValue(myRowCount, myKeyField).ToString
                        If myKeyFieldValue = "" Then
                            'We have a new record...insert it
                            Dim myFields As String = ""
                            Dim myRFields As String = ""
                            Dim myValues As New List(Of Object)
                            Dim myFieldName As String = ""
                            Dim myKeyFieldNo As Integer = 0
                            Dim myUniqueFieldNo As Integer = 0
                            Dim myUFieldValue As String = ""
                            Dim myCount As Integer = 0
                            ' A new seed is fetched for every new row, even when myGenID is False
                            ' and the value is never added.
                            Dim myNewKeyID As String = GetNewSeed(myDad).ToString
                            Dim myRsTables As New ADODB.Recordset
                            ' TOP 1 is used only to read the table's field names in column order;
                            ' the row data itself is not used.
                            Dim mySQL As String = "SELECT TOP 1 * FROM " & myTable
                            myRsTables.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
                            For myCount = 0 To (myRsTables.Fields.Count - 1)
                                ' When IDs are generated, the key field is part of the insert
                                ' list; otherwise it is left out of the list.
                                If myGenID = True Then
                                    'Key Field Type is an ID Field
                                    myFields &= myRsTables.Fields(myCount).Name & ","
                                Else
                                    'not an ID Field however, make sure its not the same as the key field!
                                    If myRsTables.Fields(myCount).Name <> myKeyField Then
                                        myFields &= myRsTables.Fields(myCount).Name & ","
                                    End If
                                End If
                                If myRsTables.Fields(myCount).Name = myKeyField Then
                                    myKeyFieldNo = myCount
                                End If
                                If myRsTables.Fields(myCount).Name = myUniqueField Then
                                    myUniqueFieldNo = myCount
                                End If
                            Next
                            ' Drops the trailing comma left by the loop.
                            myFields = Mid(myFields, 1, Len(myFields) - 1)
                            myRsTables.Close()
                            ' Grid columns are matched to recordset fields by index, so the grid
                            ' column order must equal the table's field order. For example, with
                            ' fields ID,CODE,DESC, key ID and GENID True, the fields are
                            ' "ID,CODE,DESC" and the values are [seed, code, desc]. With GENID
                            ' False, both lists skip ID.
                            For myCount = 0 To (GridViewTableDetails.Columns.Count - 1)
                                If myCount = myKeyFieldNo Then
                                    'its the key field....
                                    If myGenID = True Then
                                        myValues.Add(myNewKeyID)
                                    End If
                                Else
                                    myFieldName = Mid(GridViewTableDetails.Columns.Item(myCount).Name, 4, Len(GridViewTableDetails.Columns.Item(myCount).Name))
                                    myRFields = GridViewTableDetails.GetRowCellValue(myRowCount, myFieldName).ToString
                                    ' An empty cell in a non-string column becomes Nothing, which
                                    ' is sent as NULL; string columns keep the empty string.
                                    If myRFields = "" AndAlso GridViewTableDetails.Columns.Item(myCount).ColumnType IsNot GetType(String) Then
                                        myValues.Add(Nothing)
                                    Else
                                        myValues.Add(myRFields)
                                    End If
                                End If
                                ' Captures the unique field's text for the duplicate check;
                                ' myRFields still holds the value from the latest non-key column.
                                If myCount = myUniqueFieldNo Then
                                    myUFieldValue = myRFields
                                End If
                            Next
                            Try
                                ' Duplicate rows are skipped without a message at that point and
                                ' reported once after the loop.
                                If myUniqueField <> "" Then
                                    If DataExists(myTable, myUniqueField, myUFieldValue) = False Then
                                        Call SaveData(myTable, myFields, myValues)
                                    Else
                                        myDupPresent = True
                                    End If
                                Else
                                    Call SaveData(myTable, myFields, myValues)
                                End If
                            Catch ex As Exception
                                ' A failed insert reports its row number, and the loop goes on
                                ' with the remaining rows.
                                Call cMsgBoxOK("Ok", "Error Saving the New Information on Row No." & myRowCount.ToString & ". Please try again.", "Error", False, False)
                            End Try
                        End If
                    Next
                    ' Reloading shows the stored rows with their keys and drops any rows that were
                    ' not saved.
                    Call GetTableDetails(myTable)
                    If myDupPresent = True Then
                        cMsgBoxOK("Ok", "Some information was not saved as it already exists within the Table. Please check.", "Duplicate Data", False, False)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks GetID for SYSID in rows where the unique field equals the value, with single quotes
    ''' doubled (for example, it's becomes 'it''s'). A non-zero result means the value exists; any
    ''' exception returns False.
    ''' </summary>
    Private Function DataExists(ByVal myTable As String, _
                                ByVal myUField As String, _
                                ByVal myUfieldVal As String) As Boolean
        DataExists = False
        Try
            Dim myID As Long = GetID("SYSID", _
                                        myTable, _
                                        myUField & "='" & Replace(myUfieldVal, "'", "''") & "'", _
                                        myDad)
            If myID <> 0 Then
                DataExists = True
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' An unsaved row, with an empty key, is only removed from the grid. A saved row is deleted
    ''' from the table after confirmation, and then the grid is reloaded.
    ''' </summary>
    Private Sub btnDelRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelRow.Click
        mySelRow = GridViewTables.FocusedRowHandle
        If mySelRow >= 0 Then
            Dim myTableName As String = GridViewTables.GetRowCellValue(mySelRow, "Table Name").ToString
            Dim myKeyField As String = GridViewTables.GetRowCellValue(mySelRow, "Key Field").ToString
            mySelRow = GridViewTableDetails.FocusedRowHandle
            ' Convert.ToString is used here because it returns an empty string for Nothing or
            ' DBNull, which a new row's key cell may hold.
            Dim myKeyFieldValue As String = Convert.ToString(GridViewTableDetails.GetRowCellValue(mySelRow, myKeyField))
            If myKeyFieldValue = "" Then
                'not deleted so just remove the row from the display
                GridViewTableDetails.DeleteRow(mySelRow)
            Else

                If cMsgBox("Yes", "No", "Warning! Deleting data from a Lookup Table may have an adverse affect on the system if data has been assigned to it. Are you sure?", "Please Confirm", False, False) = 1 Then
                    DelData(myTableName, myKeyField, GridViewTableDetails.GetRowCellValue(mySelRow, myKeyField))
                    Call GetTableDetails(myTableName)
                End If
            End If
        End If
    End Sub

    Private Sub GridViewTableDetails_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewTableDetails.CellValueChanging

    End Sub

    Private Sub GridViewTableDetails_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewTableDetails.FocusedRowChanged

    End Sub

    Private Sub GridViewTableDetails_GridMenuItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.GridMenuItemClickEventArgs) Handles GridViewTableDetails.GridMenuItemClick

    End Sub

    ''' <summary>
    ''' Mouse-hover handler attached to every control. It uses the sender's Text as the caption,
    ''' falling back to "Help" when reading the Text fails or it is empty; sender is accessed
    ''' late-bound.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myControlName As String
        Try
            myControlName = CStr(sender.text)
        Catch ex As Exception
            myControlName = "Help"
        End Try
        If myControlName = "" Then myControlName = "Help"
        ShowHelp(Me.Name, CStr(sender.Name), myDad, myControlName, Nothing)

    End Sub
    ''' <summary>
    ''' Recurses depth-first, so controls inside containers are covered, and the container itself
    ''' also gets the handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim MyLittleControl As Control
        For Each MyLittleControl In ParentCont.Controls
            'let us loop here folks.....
            If MyLittleControl.Controls.Count > 0 Then
                ItterateControls(MyLittleControl)
            End If
            Try

                AddHandler MyLittleControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next

    End Sub
    ''' <summary>
    ''' Help wiring covers only the controls that exist at load time; controls added later get no
    ''' hover handler.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)

    End Sub

End Class
