' Collects values for a report before it runs, in one of two modes chosen by sDialogType, which
' must be set before the form loads. In "Parameter" mode the parent's parameter rows are copied
' into a local table. The user types one value per row into an editor masked by the column's SQL
' Server type. On an OK close each value becomes a constraint row, a select row and a formula ID
' in myMum's tables, plus one condition in a WHERE clause returned through sParamWhere. In any
' other mode the parent's static value table is blanked and edited in place. myMum owns the tables
' and myDad supplies the database connection, so both must be set by the caller.
Imports DevExpress.XtraGrid.Views.Base
Public Class frmReportParam

    Public myDad As frmBellerophon
    Public myMum As frmReports2
    Private mySQLString, myExecString As String
    ''' <summary>
    ''' One command is reused for every type lookup, and its parameters are cleared before each
    ''' query.
    ''' </summary>
    Private myExec As New OleDb.OleDbCommand
    Private myParamTable As DataTable
    ''' <summary>
    ''' Holds the WHERE text being built. The closing code compares it to this starting value to
    ''' tell whether a condition is the first one, which takes no AND.
    ''' </summary>
    Private sWhere As String = " WHERE "
    ''' <summary>
    ''' One counter is shared by LoadStatic, LoadParameters and the closing loop, and each of them
    ''' resets it before use.
    ''' </summary>
    Private iALoop As Integer
    Public sDialogType As String

    Private Sub LoadStatic()
        ' Every Value is blanked first so entries from an earlier opening do not show again. The
        ' grid is then bound to the parent's own table, so edits land there directly.
        For iALoop = 0 To myMum.myStaticTable.Rows.Count - 1
            myMum.myStaticTable.Rows(iALoop)("Value") = ""
        Next
        gridParam.DataSource = myMum.myStaticTable
        gridviewParam.Columns("SYSREPORTSTATIC").Visible = False
        gridviewParam.Columns("sNAME").Caption = "Name"
        gridviewParam.Columns("SYSREPORTS").Visible = False
    End Sub

    Private Sub LoadParameters()

        Try
            ' A fresh table is built on each load. Value is never filled here, so its cells stay
            ' DBNull until the user types, and the closing check relies on that.
            myParamTable = New DataTable("Parameters")

            Dim myColumn As DataColumn
            Dim myRow As DataRow

            myColumn = New DataColumn()
            With myColumn
                .DataType = GetType(System.String)
                .ColumnName = "Table"
                .Caption = "Table"
            End With
            myParamTable.Columns.Add(myColumn)

            myColumn = New DataColumn()
            With myColumn
                .DataType = GetType(System.String)
                .ColumnName = "Act Field"
                .Caption = "Act Field"
            End With
            myParamTable.Columns.Add(myColumn)

            myColumn = New DataColumn()
            With myColumn
                .DataType = GetType(System.String)
                .ColumnName = "Field"
                .Caption = "Field"
            End With
            myParamTable.Columns.Add(myColumn)

            myColumn = New DataColumn()
            With myColumn
                .DataType = GetType(System.String)
                .ColumnName = "Operation"
                .Caption = "Operation"
            End With
            myParamTable.Columns.Add(myColumn)

            myColumn = New DataColumn()
            With myColumn
                .DataType = GetType(System.String)
                .ColumnName = "Value"
                .Caption = "Value"
            End With

            myParamTable.Columns.Add(myColumn)

            ' One row is made per parent parameter, in the same order, because SetFormatString
            ' indexes this table by the grid's focused row handle.
            For iALoop = 0 To myMum.myReportParamTable.Rows.Count - 1
                Dim oldRow As DataRow
                oldRow = myMum.myReportParamTable.Rows(iALoop)
                myRow = myParamTable.NewRow
                myRow("Table") = oldRow("sFIELDTABLE")
                myRow("Act Field") = oldRow("sACTFIELDNAME")
                myRow("Field") = oldRow("sFRFIELD")
                myRow("Operation") = oldRow("sOP")
                myParamTable.Rows.Add(myRow)

            Next

            gridParam.DataSource = myParamTable
            gridviewParam.Columns("Act Field").Visible = False
            ' Every Value cell shares the one repoValue editor, so SetFormatString must re-mask it
            ' whenever another row gets focus.
            gridviewParam.Columns("Value").ColumnEdit = Me.repoValue
            SetFormatString()
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error loading the report parameters.", "Error", False, False)
        End Try


    End Sub

    Private Sub frmReportParam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Only an OK close does any work. Any other result closes without touching the parent.
            If Me.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim bEMpty As Boolean = False
                If sDialogType = "Parameter" Then
                    ' The clause is reset here because a close cancelled for an empty value leaves
                    ' the form open, and the user may press OK again.
                    sWhere = " WHERE "
                    iALoop = 0
                    For Each drCheck As DataRow In myParamTable.Rows
                        If drCheck("Value") Is System.DBNull.Value Then bEMpty = True
                    Next
                    ' Every row is checked first. If any Value is still DBNull the loop does not
                    ' run, that flag then cancels the close, and nothing is added to the parent's
                    ' tables.
                    Do While iALoop < myParamTable.Rows.Count And Not bEMpty
                        Dim drArray As DataRow = myParamTable.Rows(iALoop)
                        If Not drArray("Value") Is System.DBNull.Value Then
                            'This returns a formatted query. So I need to convert the value by type.
                            ' 1. Add to the parameter select Table
                            Dim iNewFormID As Integer = 0
                            ' Formula IDs continue from the last constraint row. With a last ID of
                            ' 4 the new rows get 5, and with no rows they get 0.
                            If myMum.myConstraintFieldTable.Rows.Count > 0 Then
                                iNewFormID = myMum.myConstraintFieldTable.Rows(myMum.myConstraintFieldTable.Rows.Count - 1)("Formula ID") + 1
                            End If
                            Dim myNewConstraint As DataRow = myMum.myConstraintFieldTable.NewRow
                            Dim myNewSelect As DataRow = myMum.mySelectTable.NewRow

                            myNewConstraint("Operation") = drArray("Operation")
                            myNewConstraint("Formula ID") = iNewFormID
                            myNewConstraint("Field") = drArray("Field")
                            myNewConstraint("Act Field") = drArray("Act Field")
                            myNewConstraint("Table") = drArray("Table")

                            myNewSelect("Operation") = drArray("Operation")
                            ' The type comes from the database schema, not from the grid. It
                            ' drives both the select row's value here and the literal form in the
                            ' condition below. Only "datetime" reformats the select value at this
                            ' step.
                            Dim sType As String = GetColumnDataType(drArray("Table"), drArray("Act Field"))
                            If sType = "datetime" Then
                                myNewSelect("Value") = CType(drArray("Value"), Date).ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                            Else
                                myNewSelect("Value") = drArray("Value")
                            End If

                            myNewSelect("Formula ID") = iNewFormID
                            myNewSelect("Subject Field") = drArray("Field")

                            myMum.myConstraintFieldTable.Rows.Add(myNewConstraint)
                            myMum.mySelectTable.Rows.Add(myNewSelect)
                            ' arrParamFormIDs keeps each formula ID added by this dialog.
                            myMum.arrParamFormIDs.Add(iNewFormID)

                            ' The operation is stored as words, for example "Less Than", and goes into
                            ' the condition as its SQL operator.
                            Dim strForNumber As String = "="
                            ' Any other text, an empty operation included, keeps the default "=".
                            Select Case drArray("Operation").ToString
                                Case "Not Equal To"
                                    strForNumber = "<>"
                                Case "Less Than"
                                    strForNumber = "<"
                                Case "Less Than Or Equal To"
                                    strForNumber = "<="
                                Case "Greater Than"
                                    strForNumber = ">"
                                Case "Greater Than Or Equal To"
                                    strForNumber = ">="
                            End Select
                            Dim sValue As String
                            ' As an example, take an int column with "Greater Than" and "1,234" in
                            ' a culture that uses comma thousands. The value parses to 1234, so
                            ' the condition becomes "T.A > 1234". Text such as "abc" would be
                            ' quoted instead. For binary and varbinary a parsed number goes only
                            ' into the condition, and the select row keeps the typed value.
                            If sType = "bigint" Or _
                            sType = "int" Or _
                            sType = "smallint" Or _
                            sType = "tinyint" Or _
                            sType = "decimal" Or _
                            sType = "money" Or _
                            sType = "smallmoney" Or _
                            sType = "float" Or _
                            sType = "real" Or _
                            sType = "binary" Or _
                            sType = "varbinary" Then
                                sValue = drArray("Value").ToString
                                Dim dNumber As Decimal
                                ' A value that parses as a number in the current culture goes into
                                ' the condition in invariant form. Anything else is quoted as text.
                                If Not Decimal.TryParse(sValue, Globalization.NumberStyles.Float Or Globalization.NumberStyles.AllowThousands, Globalization.CultureInfo.CurrentCulture, dNumber) Then
                                    sValue = QuoteLiteral(sValue)
                                Else
                                    sValue = dNumber.ToString(Globalization.CultureInfo.InvariantCulture)
                                    ' The report's query takes the select row's value unquoted too.
                                    If sType <> "binary" And sType <> "varbinary" Then myNewSelect("Value") = sValue
                                End If

                            ElseIf sType = "datetime" Or _
                             sType = "smalldatetime" Then
                                ' Dates use a fixed month-first pattern with the invariant
                                ' culture, so the text does not depend on the user's locale.
                                sValue = "'" & CType(drArray("Value"), Date).ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "'"
                            Else
                                ' Every other type, text included, becomes a quoted literal.
                                sValue = QuoteLiteral(drArray("Value").ToString)
                            End If

                            ' The first condition follows WHERE directly and later ones are joined
                            ' with AND. Two rows give " WHERE  T.A = 1 AND T.B = 'x' ".
                            If sWhere = " WHERE " Then
                                sWhere = sWhere + " " + drArray("Table") + "." + drArray("Act Field") + " " + strForNumber + " " + sValue + " "
                            Else
                                sWhere = sWhere + "AND " + drArray("Table") + "." + drArray("Act Field") + " " + strForNumber + " " + sValue + " "
                            End If
                        Else
                            bEMpty = True
                        End If
                        iALoop = iALoop + 1
                    Loop
                    ' Cancelling keeps the form open so the user can fill the gaps and press OK
                    ' again.
                    If bEMpty Then
                        cMsgBoxOK("OK", "Please fill in all parameter values.", "Error", False, False)
                        e.Cancel = True
                    Else
                        ' The parent reads the finished clause from sParamWhere.
                        myMum.sParamWhere = sWhere

                    End If
                Else

                End If

            End If
        Catch ex As Exception
            ' On an error in parameter mode the parent's clause is cleared. The close itself is
            ' not cancelled.
            If sDialogType = "Parameter" Then
                cMsgBoxOK("OK", "There was an error generation the parameter query", "Error", False, False)
                myMum.sParamWhere = ""
            End If
        End Try
    End Sub

    Private Function QuoteLiteral(ByVal sText As String) As String
        ' Each single quote is doubled so it stays inside the literal: it's becomes 'it''s'.
        Return "'" & sText.Replace("'", "''") & "'"
    End Function

    Private Sub frmReportParam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' sDialogType decides both the title and which table the grid shows. The same value is
        ' checked again on row focus and on closing.
        If sDialogType = "Parameter" Then
            Me.Text = "Pleses Enter Report Parameters"
            LoadParameters()
        Else
            Me.Text = "Please Enter Report Static Values"
            LoadStatic()
        End If
    End Sub

    Private Sub gridviewParam_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gridviewParam.FocusedColumnChanged
        ' Only the column captioned "Value" can be edited. Moving focus to any other column locks
        ' the grid.
        If e.FocusedColumn.Caption = "Value" Then
            gridviewParam.OptionsBehavior.Editable = True

        Else
            gridviewParam.OptionsBehavior.Editable = False
        End If
    End Sub

    Function GetColumnDataType(ByVal Table As String, ByVal Column As String) As String
        Dim result As String
        ' OleDb binds ? placeholders by position, not by the names given below, so the table must
        ' be added before the column. Only the dbo schema is searched.
        myExecString = "SELECT DATA_TYPE FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = ?) AND (COLUMN_NAME = ?) AND (TABLE_SCHEMA = 'dbo')"
        myExec.CommandText = myExecString
        myExec.Parameters.Clear()
        myExec.Parameters.AddWithValue("@TableName", If(Table, String.Empty))
        myExec.Parameters.AddWithValue("@ColumnName", If(Column, String.Empty))
        ' The connection belongs to myDad, and ExecuteScalar needs it open already.
        myExec.Connection = myDad.myOleConnection
        ' ExecuteScalar gives the first DATA_TYPE found, or Nothing when the table and column are
        ' not in the schema. Callers compare the result with type names such as "int".
        result = FixNull(myExec.ExecuteScalar)

        Return result
    End Function

    Private Sub SetFormatString()
        Dim myRow As DataRow
        Dim sFormat As String
        Dim sDataType As String
        ' This is skipped when no row is focused, as with an empty table, where the handle is
        ' negative.
        If gridviewParam.FocusedRowHandle >= 0 And gridviewParam.Columns.Count > 0 Then

            ' The focused row handle is used directly as the table row index.
            myRow = myParamTable.Rows(gridviewParam.FocusedRowHandle)
            sDataType = GetColumnDataType(myRow("Table"), myRow("Act Field"))
            sFormat = ""
            ' A type outside these lists leaves the mask type as the previous row set it, while
            ' the format becomes empty.
            Select Case sDataType
                Case "bigint", "int", "smallint", "tinyint"
                    sFormat = "n0"
                    repoValue.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
                Case "decimal", "money", "smallmoney", "float", "real"
                    sFormat = "n"
                    repoValue.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
                Case "datetime", "smalldatetime"
                    sFormat = "G"
                    repoValue.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
                Case "char", "text", "varchar", "nchar", "nvarchar", "ntext"
                    sFormat = ""
                    repoValue.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
                Case "binary", "varbinary"
                    ' The regular expression admits only one or more of the digits 0 and 1.
                    sFormat = "[01]+"
                    repoValue.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
            End Select
            repoValue.Mask.EditMask = sFormat
            repoValue.EditFormat.FormatString = sFormat
            repoValue.DisplayFormat.FormatString = sFormat
            ' Null input is refused in the editor. This matches the closing rule that every value
            ' must be filled.
            repoValue.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        End If

    End Sub

    Private Sub gridviewParam_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewParam.FocusedRowChanged
        ' Only parameter mode re-masks the editor on row change. Static mode never calls
        ' SetFormatString.
        If sDialogType = "Parameter" Then

            SetFormatString()
        End If

    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sTitle As String
        Try
            ' sender is late bound, so a sender without a Text property throws and falls back to
            ' "Help", as does an empty title.
            sTitle = sender.text
        Catch ex As Exception
            sTitle = "Help"
        End Try
        If sTitle = "" Then
            sTitle = "Help"
        End If
        ' The form's name and the control's name are passed to ShowHelp along with the title.
        Call ShowHelp(Me.Name, sender.Name, myDad, sTitle, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        ' The control tree is walked depth first, hooking children before their parent, so every
        ' nested control shows help on hover.
        For Each myCont As Control In ParentCont.Controls
            If myCont.Controls.Count > 0 Then
                ItterateControls(myCont)
            End If
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' This is a second Load handler, and it runs on the same event as frmReportParam_Load.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
