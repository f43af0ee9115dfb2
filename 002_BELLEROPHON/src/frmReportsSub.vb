Imports DevExpress.XtraReports.UI
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors

Public Class frmReportsSub
    Inherits DevExpress.XtraEditors.XtraForm

    'Property
    Public myDad As frmBellerophon
    ''' <summary>
    ''' This supplies the running total, formula and static tables used for the Value lookups.
    ''' </summary>
    Public myMum As frmReports2
    Private mySQLString As String
    Private myExecString As String
    Private myExec As New OleDbCommand
    Private myRepTable As New DataTable("Reports")
    Private myParamTable As New DataTable("Parameters")
    Private myFieldTable As New DataTable("Fields")
    ''' <summary>
    ''' mySubRepEdit is read on load to restore a sub-report and replaced when the dialog closes
    ''' with OK.
    ''' </summary>
    Public myCaller As frmReports2.ReportSourceRepxEditor
    Private mySubStaticTable As New DataTable("Static")

    Private Sub frmReportsSub_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load the report fields
        myExecString = "SELECT sFRFIELD, sTABLE, sACTFIELD, sTABLE + '.' + sFRFIELD AS FULLFIELD FROM agREPORTFIELDS"
        Dim temp As New OleDbDataAdapter(myExecString, myDad.myOleConnection)
        ' FULLFIELD joins table and field, so table T and field F give "T.F". This table is filled
        ' once per dialog.
        temp.Fill(myFieldTable)

        ' Load the report
        LoadReports()
        ' An existing sub-report is being edited, so its report, parameters and static values are
        ' restored.
        If Not myCaller.mySubRepEdit Is Nothing Then
            LoadReportDetails(myCaller.mySubRepEdit)
        End If
    End Sub

    Private Sub LoadReportDetails(ByVal myRepSource As mySubRepSource)
        ' Select the existing report
        ' Load the existing parameters
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim boolHold As Boolean = False

        Try
            'Select the required report in the list
            Do While i < myRepTable.Rows.Count And boolHold = False

                ' The first part of the Tag is the SYSREPORTS id, written when the dialog closes
                ' with OK.
                If myRepTable.Rows(i).Item("SYSREPORTS").ToString = Split(CType(myRepSource.Tag, String), ",")(0) Then
                    ' Setting the focused row fires gridViewReports_FocusedRowChanged, which
                    ' rebuilds myParamTable and mySubStaticTable for this report. The loops below
                    ' must run after this line so they fill the new tables.
                    gridViewReports.FocusedRowHandle = i
                    boolHold = True
                Else
                    i = i + 1
                End If
            Loop
            ' Load the parameter values from the report object into the parameters table
            boolHold = False

            For i = 0 To myParamTable.Rows.Count - 1

                ' Loop through the parameters looking for the matching parameters from the report object
                ' setting the value to the type/value in the report object
                Dim dtRow As DataRow = myParamTable.Rows(i)
                Dim rsField As Parameter

                j = 0
                boolHold = False
                ' Only fields whose tag starts with "Parameter" are matched. Static entries are
                ' skipped here.
                Do While j < myRepSource.CalculatedFields.Count And boolHold = False
                    If Split(myRepSource.CalculatedFields(j).DisplayName, ",")(0) = "Parameter" Then
                        rsField = GetParameter(myRepSource.CalculatedFields(j).Name)

                        ' if we found the matching field - load the values into the parameters table
                        If rsField.sActField = dtRow.Item("sACTFIELDNAME") And _
                            rsField.sFrField = dtRow.Item("sFRFIELD") And _
                            rsField.sOperation = dtRow.Item("sOP") And _
                            rsField.sTable = dtRow.Item("sFIELDTABLE") Then

                            boolHold = True
                            dtRow.Item("Value Type") = rsField.sType
                            ' A Field value is saved as the lookup's FULLFIELD, "table.field".
                            ' The whole value is put back, and a value with no dot leaves Value
                            ' empty.
                            If rsField.sType = "Field" Then
                                ' If it is a field, split it to get the field name/tbale name
                                Dim tempArray() As String = Split(rsField.sValue, ".")

                                If tempArray.Length > 1 Then
                                    dtRow.Item("Value") = rsField.sValue
                                End If
                            Else
                                dtRow.Item("Value") = rsField.sValue
                            End If
                        Else
                            j = j + 1
                        End If
                    Else
                        'Its not a parameter
                        j = j + 1

                    End If
                Loop


            Next

            ' Load the static values from the report object into the static table
            For i = 0 To mySubStaticTable.Rows.Count - 1
                Dim dtRow As DataRow = mySubStaticTable.Rows(i)
                j = 0
                boolHold = False
                Do While j < myRepSource.CalculatedFields.Count And boolHold = False
                    Dim stringSplit() As String
                    stringSplit = Split(myRepSource.CalculatedFields(j).DisplayName, ",")
                    If stringSplit(0) = "Static" Then
                        ' Position 1 of a static tag is the SYSREPORTSTATIC id.
                        If stringSplit(1).ToString = dtRow.Item("SYSREPORTSTATIC").ToString Then
                            ' The name and the value are written as they are and may hold commas,
                            ' so the type comes after as many parts as the row's own name has, and
                            ' the value is all that follows the type.
                            Dim iType As Integer = 3 + UBound(Split(dtRow.Item("sNAME").ToString, ","))
                            dtRow.Item("Value Type") = stringSplit(iType)
                            dtRow.Item("Value") = Join(stringSplit.Skip(iType + 1).ToArray(), ",")
                            boolHold = True
                        Else
                            j = j + 1
                        End If
                    Else
                        j = j + 1
                    End If
                Loop

            Next
        Catch ex As Exception
            ' Any error stops the remaining rows. Rows already filled keep their values.
            cMsgBoxOK("OK", "There was an error loading the report details", "Error", False, False)
        End Try
    End Sub

    Private Sub LoadReports()
        ' Bind the Report names to the Reports Table
        myExecString = "SELECT SYSREPORTS, sFILENAME FROM agREPORTS"
        Dim temp As New OleDbDataAdapter(myExecString, myDad.myOleConnection)
        ' A new table is bound each time, so earlier report rows are discarded.
        myRepTable = New DataTable("Reports")
        temp.Fill(myRepTable)
        gridReports.DataSource = myRepTable
        ' The column names must match the SELECT in this method.
        gridViewReports.Columns("SYSREPORTS").Visible = False
        gridViewReports.Columns("sFILENAME").Caption = "Report"
    End Sub

    ''' <summary>
    ''' repoValLookup is one editor shared by both grids and every row. Its data source is rebuilt
    ''' for the focused row on each focus, tab or type change, so its lookup list always follows the
    ''' focused row.
    ''' </summary>
    Private Sub PopValues()
        ' To populate the values combobox
        If tabControlSub.SelectedTabPageIndex = 0 Then
            ' The row handle is used as a DataTable row index. The designer turns off sorting,
            ' filtering and grouping for this view, which keeps the two in line.
            Dim iRow As Integer = gridViewParameters.FocusedRowHandle
            Dim strHold As String
            If iRow >= 0 Then
                ' A null type leaves whatever editor was last assigned to the Value column.
                If Not myParamTable.Rows(iRow).Item("Value Type") Is DBNull.Value Then
                    strHold = myParamTable.Rows(iRow).Item("Value Type").ToString
                    Select Case strHold
                        ' These case strings must match the repoValType items exactly. The static
                        ' grid also uses repoValType for its type column.
                        Case "Defined Value"
                            gridViewParameters.Columns("Value").ColumnEdit = repoValText
                        Case "Field"
                            ' Nested Select statement for fields in the same table as the main report table
                            repoValLookup.Columns.Clear()
                            repoValLookup.DataSource = myFieldTable
                            repoValLookup.Columns.Add(New LookUpColumnInfo("sFRFIELD", 100, "Field"))
                            ' The stored value becomes FULLFIELD, for example "T.F", while the
                            ' cell shows only the field name.
                            repoValLookup.ValueMember = "FULLFIELD"
                            repoValLookup.DisplayMember = "sFRFIELD"
                            gridViewParameters.Columns("Value").ColumnEdit = repoValLookup
                        Case "Running Total"
                            repoValLookup.Columns.Clear()
                            repoValLookup.DataSource = myMum.myTotalTable
                            repoValLookup.Columns.Add(New LookUpColumnInfo("Field", 100, "Running Total"))
                            repoValLookup.ValueMember = "SYSID"
                            repoValLookup.DisplayMember = "Field"
                            gridViewParameters.Columns("Value").ColumnEdit = repoValLookup
                        Case "Formula"
                            repoValLookup.Columns.Clear()
                            repoValLookup.DataSource = myMum.myFormulaViewTable
                            repoValLookup.Columns.Add(New LookUpColumnInfo("Formula", 100, "Formula"))
                            repoValLookup.ValueMember = "Formula"
                            repoValLookup.DisplayMember = "Formula"
                            gridViewParameters.Columns("Value").ColumnEdit = repoValLookup

                        Case "Static Value"
                            repoValLookup.Columns.Clear()
                            repoValLookup.DataSource = myMum.myStaticTable
                            repoValLookup.Columns.Add(New LookUpColumnInfo("sNAME", 100, "Static Value"))
                            repoValLookup.ValueMember = "sNAME"
                            repoValLookup.DisplayMember = "sNAME"
                            gridViewParameters.Columns("Value").ColumnEdit = repoValLookup

                    End Select
                End If
            End If
        Else
            Dim iRow As Integer = gridviewStatic.FocusedRowHandle
            Dim strHold As String
            If iRow >= 0 Then
                If Not mySubStaticTable.Rows(iRow).Item("Value Type") Is DBNull.Value Then
                    strHold = mySubStaticTable.Rows(iRow).Item("Value Type").ToString
                    Select Case strHold
                        Case "Defined Value"
                            gridviewStatic.Columns("Value").ColumnEdit = repoValText
                        Case "Field"
                            ' Nested Select statement for fields in the same table as the main report table
                            repoValLookup.Columns.Clear()
                            repoValLookup.DataSource = myFieldTable
                            repoValLookup.Columns.Add(New LookUpColumnInfo("sFRFIELD", 100, "Field"))
                            repoValLookup.ValueMember = "FULLFIELD"
                            repoValLookup.DisplayMember = "sFRFIELD"
                            gridviewStatic.Columns("Value").ColumnEdit = repoValLookup
                        Case "Running Total"
                            repoValLookup.Columns.Clear()
                            repoValLookup.DataSource = myMum.myTotalTable
                            repoValLookup.Columns.Add(New LookUpColumnInfo("Value Name", 100, "Running Total"))
                            repoValLookup.ValueMember = "Value ID"
                            repoValLookup.DisplayMember = "Value Name"
                            gridviewStatic.Columns("Value").ColumnEdit = repoValLookup
                        Case "Formula"
                            repoValLookup.Columns.Clear()
                            repoValLookup.DataSource = myMum.myFormulaViewTable
                            repoValLookup.Columns.Add(New LookUpColumnInfo("Formula", 100, "Formula"))
                            repoValLookup.ValueMember = "Formula"
                            repoValLookup.DisplayMember = "Formula"
                            gridviewStatic.Columns("Value").ColumnEdit = repoValLookup
                        Case "Static Value"
                            repoValLookup.Columns.Clear()
                            repoValLookup.DataSource = myMum.myStaticTable
                            repoValLookup.Columns.Add(New LookUpColumnInfo("sNAME", 100, "Static Value"))
                            repoValLookup.ValueMember = "sNAME"
                            repoValLookup.DisplayMember = "sNAME"
                            gridviewStatic.Columns("Value").ColumnEdit = repoValLookup
                    End Select
                End If
            End If
        End If
    End Sub


    Private Sub LoadParameters(ByVal iRow As Integer)
        ' Find the table asocciated with the selected report and loads the parameters into the parameters table
        myExecString = "SELECT * FROM agREPORTPARAMETERS WHERE SYSREPORTS=?"
        Dim temp As New OleDbDataAdapter(myExecString, myDad.myOleConnection)
        ' OLE DB binds "?" placeholders by position, so the parameter name here is not used for
        ' matching.
        temp.SelectCommand.Parameters.AddWithValue("@SYSREPORTS", myRepTable.Rows(iRow).Item("SYSREPORTS"))
        ' The table is recreated so that adding "Value Type" and "Value" again does not clash with
        ' columns from a previous report.
        myParamTable = New DataTable("Parameters")
        temp.Fill(myParamTable)

        Dim dcHold As New DataColumn
        dcHold.DataType = GetType(String)
        dcHold.ColumnName = "Value Type"
        dcHold.Caption = "Value Type"
        myParamTable.Columns.Add(dcHold)

        dcHold = New DataColumn
        dcHold.DataType = GetType(String)
        dcHold.ColumnName = "Value"
        dcHold.Caption = "Value"
        myParamTable.Columns.Add(dcHold)

        gridParameters.DataSource = myParamTable
        ' These names come from SELECT * on agREPORTPARAMETERS and must exist in that table.
        gridViewParameters.Columns("SYSREPORTPARAMETERS").Visible = False
        gridViewParameters.Columns("SYSREPORTS").Visible = False
        gridViewParameters.Columns("sDATATYPE").Visible = False
        gridViewParameters.Columns("sACTFIELDNAME").Visible = False
        gridViewParameters.Columns("sFRFIELD").Caption = "Field"
        gridViewParameters.Columns("sFIELDTABLE").Caption = "Table"
        gridViewParameters.Columns("sOP").Caption = "Operation"

        ' Add the values combo box to the values column
        gridViewParameters.Columns("Value Type").ColumnEdit = repoValType

        ' setting the values for the parameters
        For i As Integer = 0 To myParamTable.Rows.Count - 1

            ' "Static" is not one of the repoValType items. Until the user picks a type, PopValues
            ' matches no case and leaves the Value editor as it was.
            myParamTable.Rows(i).Item("Value Type") = "Static"
        Next




    End Sub

    Private Sub LoadStatic(ByVal iRow As Integer)
        Try
            ' Selecting all static values from the report and loading them into the
            ' Static values table and corresponding grid
            mySubStaticTable = New DataTable()
            myExecString = "SELECT * FROM agREPORTSTATIC WHERE SYSREPORTS=?"
            Dim temp As New OleDbDataAdapter(myExecString, myDad.myOleConnection)
            temp.SelectCommand.Parameters.AddWithValue("@SYSREPORTS", myRepTable.Rows(iRow).Item("SYSREPORTS"))
            temp.Fill(mySubStaticTable)

            Dim dcHold As New DataColumn
            dcHold.DataType = GetType(String)
            dcHold.ColumnName = "Value Type"
            dcHold.Caption = "Value Type"
            mySubStaticTable.Columns.Add(dcHold)

            dcHold = New DataColumn
            dcHold.ColumnName = "Value"
            dcHold.Caption = "Value"
            dcHold.DataType = GetType(Object)
            mySubStaticTable.Columns.Add(dcHold)

            gridStatic.DataSource = mySubStaticTable
            gridviewStatic.Columns("SYSREPORTSTATIC").Visible = False
            gridviewStatic.Columns("sNAME").Caption = "Name"
            gridviewStatic.Columns("SYSREPORTS").Visible = False
            gridviewStatic.Columns("Value Type").ColumnEdit = repoValType

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error opening the report static values", "Error", False, False)
        End Try
    End Sub

    Private Sub gridViewReports_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridViewReports.FocusedRowChanged
        ' When the report is changed
        ' load the parameters from the selected report
        If Not e.FocusedRowHandle < 0 Then
            LoadParameters(e.FocusedRowHandle)
            LoadStatic(e.FocusedRowHandle)
        End If
    End Sub

    Private Sub gridViewParameters_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gridViewParameters.CellValueChanged
    End Sub

    Private Sub gridViewParameters_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gridViewParameters.CellValueChanging
    End Sub

    Private Sub gridViewParameters_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gridViewParameters.FocusedColumnChanged
        ' Only the Value and Value Type columns become editable. The comparison uses captions, so
        ' renaming those captions disables editing.
        If e.FocusedColumn.Caption = "Value" Or e.FocusedColumn.Caption = "Value Type" Then
            gridViewParameters.OptionsBehavior.Editable = True
        Else
            gridViewParameters.OptionsBehavior.Editable = False
        End If
        PopValues()
    End Sub

    Private Sub gridviewStatic_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gridviewStatic.FocusedColumnChanged
        If e.FocusedColumn.Caption = "Value" Or e.FocusedColumn.Caption = "Value Type" Then
            gridviewStatic.OptionsBehavior.Editable = True
        Else
            gridviewStatic.OptionsBehavior.Editable = False
        End If
        PopValues()
    End Sub

    ''' <summary>
    ''' Nothing is saved unless the dialog closes with OK. On Cancel, myCaller.mySubRepEdit keeps
    ''' its earlier value.
    ''' </summary>
    Private Sub frmReportsSub_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Saves the parameters
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Dim j As Integer = 0
            Dim boolHold As Boolean = False
            Dim mySubParams As New ArrayList
            'SubRep creating variable
            Dim mySubRep As New mySubRepSource
            ' The loop stops at the first parameter without a value, and boolHold then blocks the
            ' save. The report file is fetched and the layout loaded once, before the loop.
            s3GBCode.GetFileFromDB("iREPORT", "agREPORTS", "SYSREPORTS=" & myRepTable.Rows(gridViewReports.FocusedRowHandle).Item("SYSREPORTS").ToString, cnstFILEPATH & "SubRep", myDad)
            'Creates the SubRep report and Layout object from the existing file
            mySubRep.LoadLayout(cnstFILEPATH & "SubRep")
            Do While j < myParamTable.Rows.Count And boolHold = False
                Dim calTemp As New DevExpress.XtraReports.UI.CalculatedField
                Dim strCTag As String = ""

                'inserts the parameter values into property values for the subreport
                'creating the user defined field

                If myParamTable.Rows(j).Item("Value") Is Nothing OrElse myParamTable.Rows(j).Item("Value") Is DBNull.Value Then
                    boolHold = True
                Else
                    Dim myParam As New Parameter
                    myParam.sActField = myParamTable.Rows(j).Item("sACTFIELDNAME")
                    myParam.sFrField = myParamTable.Rows(j).Item("sFRFIELD")
                    myParam.sTable = myParamTable.Rows(j).Item("sFIELDTABLE")
                    myParam.sType = myParamTable.Rows(j).Item("Value Type")
                    myParam.sValue = myParamTable.Rows(j).Item("Value")
                    mySubParams.Add(myParam)
                    ' The tag is positional and comma-separated. For example, parameter id 7,
                    ' table T, actual field A, field F, operation "=", type Field and value T.F
                    ' give "Parameter,7,T,A,F,=,Field,T.F". There is no escaping, so a comma
                    ' inside any part shifts every later position when it is read back.
                    strCTag = ("Parameter," & myParamTable.Rows(j).Item("SYSREPORTPARAMETERS").ToString & ",") + myParamTable.Rows(j).Item("sFIELDTABLE") + "," + myParamTable.Rows(j).Item("sACTFIELDNAME") + "," + myParamTable.Rows(j).Item("sFRFIELD") + "," + myParamTable.Rows(j).Item("sOP") + "," + myParamTable.Rows(j).Item("Value Type") + "," + myParamTable.Rows(j).Item("Value").ToString
                    ' Name and DisplayName carry the same tag. LoadReportDetails reads the kind
                    ' from DisplayName and passes Name to GetParameter.
                    calTemp.Name = strCTag
                    calTemp.DisplayName = strCTag
                    mySubRep.CalculatedFields.Add(calTemp)
                End If
                j = j + 1
            Loop

            ' Loop the the static values and add to the sub report object
            If Not boolHold Then
                Dim strStaticVal As String = ""
                ' Static rows are written even when their value is empty, which leaves an empty
                ' last part in the tag.
                For i As Integer = 0 To mySubStaticTable.Rows.Count - 1
                    Dim calTemp As New DevExpress.XtraReports.UI.CalculatedField()
                    ' The static tag is "Static,SYSREPORTSTATIC,sNAME,Value Type,Value". For
                    ' example, "Static,3,Total,Defined Value,10" is read back in LoadReportDetails
                    ' as type "Defined Value" and value "10", also where the name or value holds a
                    ' comma.
                    strStaticVal = "Static," & mySubStaticTable.Rows(i).Item("SYSREPORTSTATIC").ToString + "," + _
                        mySubStaticTable.Rows(i).Item("sNAME").ToString + "," + _
                        mySubStaticTable.Rows(i).Item("Value Type").ToString + "," + _
                        mySubStaticTable.Rows(i).Item("Value").ToString
                    calTemp.DisplayName = strStaticVal
                    calTemp.Name = strStaticVal
                    mySubRep.CalculatedFields.Add(calTemp)
                Next

                'Adding the sub report info to the tag of the object
                mySubRep.Tag = myRepTable.Rows(gridViewReports.FocusedRowHandle).Item("SYSREPORTS").ToString + "," + myRepTable.Rows(gridViewReports.FocusedRowHandle).Item("sFILENAME")
                ' The sub-report is named after the stored report file name.
                mySubRep.Name = myRepTable.Rows(gridViewReports.FocusedRowHandle).Item("sFILENAME")
                'setting the caller's parameters for the subreport
                myCaller.mySubRepEdit = mySubRep
            Else
                cMsgBoxOK("OK", "Please fill in all parameter values", "Error", False, False)
                ' Cancelling the close keeps the dialog open so the missing values can be entered.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub repoValType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles repoValType.SelectedIndexChanged
        PopValues()
    End Sub

    Private Sub gridViewParameters_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridViewParameters.FocusedRowChanged
        PopValues()
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strHelp As String
        Try
            ' sender is late bound. A control without a text falls back to "Help".
            strHelp = sender.text
        Catch ex As Exception
            strHelp = "Help"
        End Try
        ' Get meaning full help if not just put in default
        If strHelp = "" Then strHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strHelp, Nothing)
    End Sub

    ''' <summary>
    ''' This recurses into nested controls, so every control gets its own MouseHover handler.
    ''' Running it twice would attach the handler twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        ' turns a control and its nested controls into objects
        ' used for adding help bindings
        For Each ctlControl As Control In ParentCont.Controls

            If ctlControl.Controls.Count > 0 Then

                ItterateControls(ctlControl)
            End If
            Try
                AddHandler ctlControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' runs itterate controls to add the help bindings
        ItterateControls(Me)

    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub bttnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCancel.Click

    End Sub

    Private Sub tabControlSub_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabControlSub.SelectedPageChanged
        PopValues()
    End Sub

   
End Class
