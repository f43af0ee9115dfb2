' Builds the SQL WHERE clause for a report from the constraint rows and the user's selected
' values, and turns database nulls into text that suits the column type. GenerateWhereString walks
' each constraint row and looks for a matching print field. That match decides the table qualifier
' and records parameter constraints in arrParamSave. It then appends one condition for each select
' row with the same formula ID and logs each one through AddToWhereTable. The finished clause ends
' up in both myWhereString and sWhere2. When blnCall is True, the existing clause is kept and only
' constraints whose formula IDs are in arrParamFormIDs add conditions.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid.Columns
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors


Partial Public Class frmReports2
    Inherits Form

#Region "Remaining Void Functions of LetUserSelect"

    ''' <summary>
    ''' Each condition has the form table.field, operator, value, and conditions are joined with
    ''' AND. For example, a select row with "Less Than" and value 5, on a constraint for table T and
    ''' field QTY, gives " WHERE T.QTY&lt;" followed by what FixData returns for 5.
    ''' </summary>
    Private Sub GenerateWhereString()
        Dim [iF], [iS] As Integer
        Dim iFromFixState As Integer
        Dim bProceed As Boolean
        Dim myRowC As DataRow
        Dim myTable2 As String, blnOK As Boolean, myPF As PrintField, myParam As s3GBCode.Parameter
        Dim mySelectRow As DataRow, sOperation As String, sValue As String, colDataType As String


        ' When blnCall is True the clause built earlier is kept and new conditions are appended to
        ' it. arrParamSave is cleared in both cases.
        If blnCall = False Then
            myWhereString = ""
        End If
        arrParamSave.Clear()

        [iF] = 0 : [iS] = 0 : iFromFixState = 0
        For iAloop = 0 To myConstraintFieldTable.Rows.Count - 1
            bProceed = False
            myRowC = myConstraintFieldTable.Rows(iAloop)
            ' The default qualifier is the constraint's own table name. It is replaced below when
            ' a matching print field is found, or when the constraint table carries an underscore
            ' suffix.
            myTable2 = myRowC.Item("Table") 'setting first to selected text

            blnOK = False
            ' blnOK marks constraints whose formula ID appears in arrParamFormIDs. The loop does
            ' not stop early, so duplicate IDs just set it again.
            For [iF] = 0 To arrParamFormIDs.Count - 1
                If arrParamFormIDs([iF]) = myRowC("Formula ID") Then blnOK = True
            Next
            'Fill Where String
            If blnCall = False Or blnOK = True Then


                'This one checks if anything has been inserted - usually only the constraint field
                Dim bInsertExists As Boolean = False
                [iF] = 0
                'found something so exit loop
                Do While [iF] < myFieldsArray.Count And Not bInsertExists
                    myPF = CType(myFieldsArray.Item([iF]), PrintField)
                    ' A match needs the same display name and actual column name, and the print
                    ' field's table with its underscore suffix stripped must equal the constraint
                    ' table. For example, print table "STOCK_2" matches constraint table "STOCK"
                    ' and makes "STOCK_2" the qualifier.
                    If myPF.Name = myRowC.Item("Field") And myPF.ActName = myRowC.Item("Act Field") And Split(myPF.Table, "_")(0) = myRowC.Item("Table") Then
                        'Since we find something that is similar to the constraint field, the only then can we add to the parameter save list
                        bInsertExists = True
                        myTable2 = myPF.Table

                        ' Only parameter-formula constraints go into arrParamSave, and only from
                        ' the first matching print field, because the loop stops once
                        ' bInsertExists is set.
                        If blnOK = True Then
                            myParam = New s3GBCode.Parameter
                            myParam.sActField = myPF.ActName
                            myParam.sFrField = myPF.Name
                            myParam.sTable = myPF.Table
                            myTable2 = myPF.Table 'setting selected table to selected text in data grid
                            myParam.sOperation = myRowC.Item("Operation")
                            arrParamSave.Add(myParam)
                        End If
                    End If

                    ' A constraint table that has its own underscore suffix overrides the
                    ' qualifier taken from a print field. This check sits inside the loop, so it
                    ' is not applied when myFieldsArray is empty.
                    If Split(myRowC.Item("Table"), "_").Length > 1 Then
                        myTable2 = myRowC.Item("Table")
                    End If
                    [iF] += 1
                Loop

                For [iF] = 0 To mySelectTable.Rows.Count - 1
                    mySelectRow = mySelectTable.Rows([iF])
                    ' Every select row that shares the constraint's formula ID adds its own
                    ' condition, so one constraint can produce several ANDed conditions.
                    If mySelectRow.Item("Formula ID") = myRowC.Item("Formula ID") Then

                        sOperation = ""
                        ' Any operation text not listed here, including "Equal To", maps to "=".
                        Select Case mySelectRow.Item("Operation").ToString
                            Case "Not Equal To"
                                sOperation = "<>"
                            Case "Less Than"
                                sOperation = "<"
                            Case "Less Than Or Equal To"
                                sOperation = "<="
                            Case "Greater Than"
                                sOperation = ">"
                            Case "Greater Than Or Equal To"
                                sOperation = ">="
                            Case Else
                                sOperation = "="
                        End Select

                        sValue = mySelectRow("Value")
                        ' An empty value is replaced by "0" for numeric and bit columns and by
                        ' "01/01/1900 00:00:00" for date and time columns. For other types it
                        ' stays empty. The type lookup uses the constraint table name unstripped.
                        If sValue = "" Then
                            colDataType = GetColumnDataType(myRowC("Table"), myRowC("Act Field"))
                            If colDataType = "bigint" Or colDataType = "numeric" Or colDataType = "bit" Or colDataType = "smallint" Or colDataType = "decimal" Or colDataType = "smallmoney" Or colDataType = "int" Or colDataType = "tinyint" Or colDataType = "money" Or colDataType = "float" Or colDataType = "real" Then
                                sValue = "0"
                            ElseIf colDataType = "date" Or colDataType = "datetimeoffset" Or colDataType = "datetime2" Or colDataType = "smalldatetime" Or colDataType = "datetime" Or colDataType = "time" Then
                                sValue = "01/01/1900 00:00:00"
                            End If
                        End If

                        If myWhereString = "" Then
                            ' FixData receives the table name with its suffix stripped, while the
                            ' qualifier in the clause keeps the suffix.
                            myWhereString = " WHERE " + myTable2 + "." + myRowC.Item("Act Field") + sOperation + FixData(sValue, Split(myRowC.Item("Table"), "_")(0), myRowC.Item("Act Field"))
                        Else
                            myWhereString = myWhereString + " AND " + myTable2 + "." + myRowC.Item("Act Field") + sOperation + FixData(sValue, Split(myRowC.Item("Table"), "_")(0), myRowC.Item("Act Field"))
                        End If
                        ' The saved row stores the default-filled value and the operation as text
                        ' such as "Less Than", not as the symbol. GetWhereTableString maps that
                        ' text back.
                        AddToWhereTable(myTable2, myRowC.Item("Act Field"), myRowC.Item("Field"), mySelectRow.Item("Operation"), sValue)
                    End If
                Next
            End If
        Next iAloop
        sWhere2 = myWhereString
    End Sub
#End Region
    ''' <summary>
    ''' Only DBNull is changed: numeric columns give "0", and every other type gives "". Unlike the
    ''' list in GenerateWhereString, bit is not treated as numeric here, so a null bit column gives
    ''' "". Any other value is returned converted to String.
    ''' </summary>
    Private Function FixAllNullToString(ByVal sTable As String, ByVal sColumn As String, ByVal sVal As Object) As String
        Dim sCol As String

        If sVal Is DBNull.Value Then
            sCol = GetColumnDataType(sTable, sColumn)

            If sCol <> "bigint" And sCol <> "decimal" And sCol <> "int" And sCol <> "numeric" And sCol <> "smallint" And sCol <> "money" And sCol <> "tinyint" And sCol <> "smallmoney" And sCol <> "float" And sCol <> "real" Then
                sVal = ""
            Else
                sVal = "0"
            End If
        End If

        Return sVal
    End Function

End Class
