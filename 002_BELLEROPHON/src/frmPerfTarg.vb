' Sets up performance targets: the user picks a financial year, a target type and a division or
' staff member, enters a target name and amount, then splits the amount across the accounting
' periods by percentage and saves one row per period. FrmStart must run after myDad is assigned,
' because every query uses its ADODB or OleDb connection. SimpleButton1_Click builds the periods
' grid and sets the shared fields myRow, myTotals, retval and myColumn. calcTotal, the cell-change
' handler and SimpleButton2_Click all read those fields, so they only give useful results once the
' grid has been built. Lookup checklists are filled from database tables and refilled when the
' radio group or customer combo changes.
Imports DevExpress.XtraGrid.Columns
Public Class frmPerfTarg
    ''' <summary>
    ''' Owning form that supplies myConnection (ADODB) and myOleConnection (OleDb); it must be set
    ''' before FrmStart or any button is used.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Two-row grid source: row 0 holds percentages and row 1 holds amounts. Column 0 is a text
    ''' label, columns 1..retval are the periods and the last column is Total.
    ''' </summary>
    Dim myPeriods As New DataTable("Periods")
    Dim mySQLString As String
    Dim i As Integer = 0
    ''' <summary>
    ''' Number of distinct periods, set when the grid is built. It stays 0 until then, so every
    ''' 1-to-retval loop does nothing before the first build.
    ''' </summary>
    Dim retval As Integer = 0
    ''' <summary>
    ''' After the grid is built this holds the Total column, whose ReadOnly flag is switched off
    ''' briefly wherever code writes a total.
    ''' </summary>
    Dim myColumn As DataColumn
    ''' <summary>
    ''' myRow is the percentages row and myTotals the amounts row of myPeriods.
    ''' </summary>
    Dim myRow, myTotals As DataRow
    ''' <summary>
    ''' Picks which query feeds chDataFields when the first radio option is selected; any value
    ''' other than "Sigma" switches to invoice values.
    ''' </summary>
    Dim sCust As String = "Sigma"
    Public Sub FrmStart()
        getYears()
        ' Needs cbType to have at least one item, otherwise Items(0) throws.
        cbType.Text = cbType.Properties.Items(0).ToString
        LoadDivisions()
        ClearBoxes()
        FillBoxes()
    End Sub
    Private Sub FillBoxes()
        Dim sName As String
        Dim iBoxId As Integer

        Dim SQLString As String = ""
        ' Every branch returns a column called Name, which the loop below reads to fill the list.
        If Me.RadioGroup1.SelectedIndex = 0 Then
            If sCust = "Sigma" Then
                SQLString = "SELECT * from s3SQLGENFIELDS WHERE [FIELD] like 's3ORDERPRICE%' ORDER BY [NAME]"
            Else
                SQLString = "SELECT sNAME AS NAME FROM agINVOICEVALUES ORDER BY sNAME"
            End If
        Else
            SQLString = "SELECT * from s3SQLGENFIELDS  WHERE [FIELD] like 's3ORDERDETAIL%' ORDER BY [NAME]"
        End If
        Dim myNewRecordset As New ADODB.Recordset
        ' The list is cleared first because FillBoxes runs again on each radio or customer change,
        ' and re-adding would duplicate entries.
        myNewRecordset.ActiveConnection = myDad.myConnection : chDataFields.Items.Clear()
        myNewRecordset.Open(SQLString)
        If Not myNewRecordset.EOF Then
            myNewRecordset.MoveFirst()
            While Not myNewRecordset.EOF
                chDataFields.Items.Add(myNewRecordset.Fields("Name").Value, CheckState.Unchecked)
                myNewRecordset.MoveNext()
            End While
        End If
        myNewRecordset.Close()
        SQLString = "SELECT * from s3ORDERSTATUS"
        ' MoveFirst throws on an empty table; the empty Catch then leaves the status list empty
        ' instead of failing the form.
        Try
            chOrderStatus.Items.Clear()
            myNewRecordset.Open(SQLString)
            myNewRecordset.MoveFirst()
            While Not myNewRecordset.EOF
                chOrderStatus.Items.Add(myNewRecordset.Fields("sDESCRIPTION").Value, CheckState.Unchecked)
                myNewRecordset.MoveNext()
            End While
        Catch ex As Exception
        End Try
        myNewRecordset.Close()

        SQLString = "SELECT * from s3STOCKTYPES"
        Try
            chProductTypes.Items.Clear()
            myNewRecordset.Open(SQLString)
            myNewRecordset.MoveFirst()
            While Not myNewRecordset.EOF
                chProductTypes.Items.Add(myNewRecordset.Fields("sTypeDesc").Value, CheckState.Unchecked)
                myNewRecordset.MoveNext()
            End While
        Catch ex As Exception

        End Try
        ' The Catch can leave the recordset open or closed, so it is closed only if still open
        ' before being reused in the loop.
        If myNewRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then myNewRecordset.Close()
        iBoxId = 1
        Dim oBox = New DevExpress.XtraEditors.CheckedListBoxControl
        ' Fills CheckedListBoxControl1 to 7 from s3ORDERTYPELEVEL1 to 7. Each control must exist
        ' on XtraTabPage1 or Find(...)(0) throws. These items start checked, unlike the other
        ' lists.
        For iBoxId = 1 To 7
            oBox = Me.XtraTabPage1.Controls.Find("CheckedListBoxControl" + iBoxId.ToString, True)(0)
            oBox.Items.Clear()
            SQLString = "Select * from s3ORDERTYPELEVEL" & iBoxId & " order by lDesc"
            myNewRecordset.Open(SQLString)
            If Not myNewRecordset.EOF Then myNewRecordset.MoveFirst()
            While Not myNewRecordset.EOF
                sName = myNewRecordset.Fields("lDesc").Value
                oBox.Items.Add(sName, CheckState.Checked)
                myNewRecordset.MoveNext()
            End While
            myNewRecordset.Close()
        Next
    End Sub
    Private Sub frmPerfTarg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ClearBoxes, called from FrmStart, empties this box, so the value shown depends on
        ' whether FrmStart runs before or after Load.
        TextEdit1.Text = "0"
    End Sub
    Private Sub ClearBoxes()
        txtTarName.Text = ""
        TextEdit1.Text = ""
    End Sub
    Private Sub LoadDivisions()
    End Sub
    ''' <summary>
    ''' Scans every period row and returns the pYEAR of a period whose start and end dates include
    ''' today. Rows with a null start are skipped. If several periods match, the last one read wins;
    ''' if none match, it returns an empty string. A keyset cursor is used so RecordCount gives the
    ''' real row count for the loop.
    ''' </summary>
    Private Function CalcYear() As String
        Dim iRecord As Integer
        Dim datBookDate As Date
        CalcYear = ""
        Dim myNewRecordset As New ADODB.Recordset
        Dim SQLSTRING = "SELECT * FROM s3ACCOUNTPERIODS"
        ' Dropping the time of day keeps today inside a period that ends today.
        datBookDate = Now.Date
        myNewRecordset.Open(SQLSTRING, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myNewRecordset.RecordCount > 0 Then
            For iRecord = 1 To myNewRecordset.RecordCount
                If myNewRecordset.Fields("pPERIODSTART").Value Is System.DBNull.Value Then
                Else
                    If datBookDate >= myNewRecordset.Fields("pPERIODSTART").Value And datBookDate <= myNewRecordset.Fields("pPERIODEND").Value Then
                        CalcYear = myNewRecordset.Fields("pYEAR").Value
                    End If
                End If
                myNewRecordset.MoveNext()
            Next
        End If
        myNewRecordset.Close()
    End Function
    Private Sub getYears()
        Dim SQLString = "SELECT DISTINCT pYEAR from s3ACCOUNTPERIODS order by pYEAR"
        Dim myNewRecordset As New ADODB.Recordset
        myNewRecordset.ActiveConnection = myDad.myConnection
        Try
            cbFinYear.Properties.Items.Clear()
            myNewRecordset.Open(SQLString)
            myNewRecordset.MoveFirst()
            Do While Not myNewRecordset.EOF
                cbFinYear.Properties.Items.Add(myNewRecordset.Fields("pYear").Value.ToString)
                myNewRecordset.MoveNext()
            Loop
            ' Preselects the year that contains today; it stays blank when no period covers today.
            cbFinYear.Text = CalcYear()
        Catch ex As Exception
        Finally
            If myNewRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then myNewRecordset.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Validates the name and amount, then builds the periods grid with every percentage and amount
    ''' set to 0.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If txtTarName.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "You need to enter a target name", "Error", True, True)
            Exit Sub
        End If
        If TextEdit1.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "You need to enter a target amount", "Error", True, True)
            Exit Sub
        End If
        Try
            ' Both rows and columns are cleared so that clicking again rebuilds the grid from
            ' scratch.
            myPeriods.Clear()
            myPeriods.Columns.Clear()
            Dim myNewRecordSet As New ADODB.Recordset
            myNewRecordSet.ActiveConnection = myDad.myConnection
            Dim SQLString As String = "SELECT DISTINCT pPERIODNO from s3ACCOUNTPERIODS order by pPERIODNO"
            myRow = myPeriods.NewRow
            myTotals = myPeriods.NewRow
            myNewRecordSet.Open(SQLString)
            myColumn = New DataColumn
            ' A single-space name gives the label column a blank header.
            myColumn.ColumnName = " "
            myColumn.ReadOnly = True
            myColumn.Unique = False
            myPeriods.Columns.Add(myColumn)
            myRow.Item(0) = "Percentage (%)"
            myTotals.Item(0) = "Actual Amount (£)"
            While Not myNewRecordSet.EOF
                myColumn = New DataColumn
                ' For example, periods 1 to 12 produce columns "Period 1" to "Period 12" at
                ' indexes 1 to 12, which is why the loops index periods by number.
                myColumn.ColumnName = "Period " & myNewRecordSet.Fields("pPERIODNO").Value
                myColumn.DataType = System.Type.GetType("System.Int64")
                myColumn.ReadOnly = False
                myColumn.Unique = False
                myPeriods.Columns.Add(myColumn)
                myRow.Item(myColumn.ColumnName) = 0
                myTotals.Item(myColumn.ColumnName) = 0
                myNewRecordSet.MoveNext()
            End While
            myColumn = New DataColumn
            myColumn.ColumnName = "Total"
            myColumn.DataType = System.Type.GetType("System.Int64")
            myColumn.Unique = False
            myPeriods.Columns.Add(myColumn)
            myPeriods.Rows.Add(myRow)
            myPeriods.Rows.Add(myTotals)
            Dim mySQLCommand As New OleDb.OleDbCommand
            mySQLCommand.Connection = myDad.myOleConnection
            ' The count comes from the same table as the period columns, so retval + 1 is the
            ' Total column. With 12 periods, Total is at index 13.
            SQLString = "SELECT COUNT( DISTINCT pPERIODNO ) from s3ACCOUNTPERIODS"
            mySQLCommand.CommandText = SQLString
            retval = mySQLCommand.ExecuteScalar
            myTotals.Item(retval + 1) = 0

            calcTotal()
            gridPeriods.DataSource = myPeriods
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Populating The Periods Grid", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' After any cell edit, recomputes the percentage total, then sets each period amount to
    ''' CInt(target) × percent / 100 and adds the amounts into the amounts-row Total. For example, a
    ''' target of 12000 with Period 3 at 25 gives 12000 × 0.25 = 3000. If the target text does not
    ''' parse, TryParse leaves 0 and every amount becomes 0.
    ''' </summary>
    Private Sub gridViewPeriods_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gridViewPeriods.CellValueChanged
        calcTotal()
        Dim i As Integer = 0
        Dim iCurrTotal As Integer = 0
        Dim dTarget As Double = 0 : Double.TryParse(TextEdit1.Text, dTarget)
        For i = 1 To retval
            myTotals.Item(i) = s3GBCode.FixNullInt(CInt(dTarget)) * (s3GBCode.FixNullInt(myRow.Item(i)) / 100)
            iCurrTotal += myTotals.Item(i)
        Next
        myColumn.ReadOnly = False
        myTotals.Item(retval + 1) = iCurrTotal
        myColumn.ReadOnly = True
    End Sub
    ''' <summary>
    ''' Fills cbSub with division names for "Division" or with "Forename Surname" of enabled, linked
    ''' staff for "Individual", then selects the first item. Any other type leaves it empty, and an
    ''' empty table is caught and leaves the list empty.
    ''' </summary>
    Private Sub getSubItems(ByVal sItemType As String)
        If sItemType = "Division" Then
            Dim sqlString As String = "SELECT * from s3StaffDIVISIONS" : Dim myNewRecordset As New ADODB.Recordset : myNewRecordset.ActiveConnection = myDad.myConnection
            Try
                cbSub.Properties.Items.Clear()
                myNewRecordset.Open(sqlString)
                myNewRecordset.MoveFirst()
                While Not myNewRecordset.EOF
                    cbSub.Properties.Items.Add(myNewRecordset.Fields("DIVISION").Value.ToString)
                    myNewRecordset.MoveNext()
                End While
                cbSub.Text = cbSub.Properties.Items(0).ToString
            Catch ex As Exception
            Finally
                If myNewRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then myNewRecordset.Close()
            End Try
        ElseIf sItemType = "Individual" Then
            Dim sqlString As String = "select FORENAME, SURNAME from s3user, s3staff where s3user.enabled = 1 and s3staff.userid = s3user.sysid and (userid is not null and userid <> 0)"
            Dim myNewRecordset As New ADODB.Recordset
            myNewRecordset.ActiveConnection = myDad.myConnection
            Try
                cbSub.Properties.Items.Clear()
                myNewRecordset.Open(sqlString)
                myNewRecordset.MoveFirst()
                While Not myNewRecordset.EOF
                    cbSub.Properties.Items.Add(myNewRecordset.Fields("FORENAME").Value.ToString + " " + myNewRecordset.Fields("SURNAME").Value.ToString)
                    myNewRecordset.MoveNext()
                End While
                cbSub.Text = cbSub.Properties.Items(0).ToString
            Catch ex As Exception
            Finally
                If myNewRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then myNewRecordset.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Adds the period percentages into the Total column using the class field i as the loop
    ''' counter. Above 100 it only warns; for example, 30 + 40 + 35 = 105 shows the message but
    ''' keeps the values.
    ''' </summary>
    Public Sub calcTotal()
        myColumn.ReadOnly = False
        myRow.Item("Total") = 0
        For i = 1 To retval
            myRow.Item("Total") = s3GBCode.FixNullInt(myRow.Item("Total")) + s3GBCode.FixNullInt(myRow.Item(i))
        Next
        If s3GBCode.FixNullInt(myRow("Total")) > 100 Then
            s3GBCode.cMsgBoxOK("OK", "The periods total over 100", "Percentage Problem", False, True)
        End If
        myColumn.ReadOnly = True
    End Sub
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSub.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' The sub list is rebuilt to match the new type.
    ''' </summary>
    Private Sub cbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbType.SelectedIndexChanged
        cbSub.Properties.Items.Clear()
        getSubItems(cbType.Text)
    End Sub
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        FillBoxes()
    End Sub
    Private Sub ComboBoxEdit1_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        sCust = ComboBoxEdit1.Text
        FillBoxes()
    End Sub
    ''' <summary>
    ''' Writes one INSERT per period from the grid rows, each with a fresh id from GetNewSeed. "Sub
    ''' Division" saves nothing. A failed insert shows a message and moves on to the next period, so
    ''' a save can be partial. With no grid built (retval = 0), nothing is written.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim sSQL As String
        If cbType.Text = "Division" Then
            ' The division id is looked up by the name shown in cbSub, with single quotes doubled.
            Dim iDivisionId As Integer = s3GBCode.GetID("sysID", "s3STAFFDIVISIONS", "Division = '" + Replace(cbSub.Text, "'", "''") + "'", myDad)
            Dim myComm As New OleDb.OleDbCommand
            myComm.Connection = myDad.myOleConnection
            For i = 1 To retval
                sSQL = "INSERT INTO s3DIVISIONTARGETS (SYSID, NAME, YEAR, PERDIOD, TARGETPERC, TARGETCURR, DIVISION) VALUES (" & s3GBCode.GetNewSeed(myDad) & ", '" & s3GBCode.CheckString(txtTarName.Text) & "','" & Replace(cbFinYear.Text, "'", "''") & "','" & i & "','" & myRow.Item(i) & "','" & myTotals.Item(i) & "','" & iDivisionId & "')"
                myComm.CommandText = sSQL
                Try
                    myComm.ExecuteScalar()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error adding target", "Error", True, True)
                End Try
            Next
        ElseIf cbType.Text = "Sub Division" Then
            Exit Sub
        ElseIf cbType.Text = "Individual" Then
            ' Matches on the same Forename + ' ' + Surname form that getSubItems used to build the
            ' list, so the selected text finds the staff row.
            Dim iIndivId As Integer = s3GBCode.GetID("sysID", "s3Staff", "Forename + ' ' + Surname = '" + Replace(cbSub.Text, "'", "''") + "'", myDad)
            Dim myComm As New OleDb.OleDbCommand
            sSQL = "SELECT DIVISION FROM S3STAFF WHERE SYSID = " & iIndivId
            myComm.CommandText = sSQL
            myComm.Connection = myDad.myOleConnection
            ' The staff member's division is stored with every period row; a null comes back
            ' through FixNull.
            Dim sDivision As String = s3GBCode.FixNull(myComm.ExecuteScalar)
            For i = 1 To retval
                sSQL = "INSERT INTO S3INDIVIDUALTARGETS (SYSID, TARGETNAME, YEAR, PERIOD, TARGETPERC, TARGETCURR, STAFFMEMBER, DIVISION) VALUES (" & s3GBCode.GetNewSeed(myDad) & ", '" & s3GBCode.CheckString(txtTarName.Text) & "','" & Replace(cbFinYear.Text, "'", "''") & "','" & i & "','" & myRow.Item(i) & "','" & myTotals.Item(i) & "','" & iIndivId & "','" & Replace(sDivision, "'", "''") & "')"
                myComm.CommandText = sSQL
                Try
                    myComm.ExecuteScalar()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error adding target", "Error", True, True)
                End Try
            Next
        End If
    End Sub
    ''' <summary>
    ''' Hover handler that opens help for the control under the mouse. It uses the control's text as
    ''' the field name and falls back to "Help" when the text is empty or cannot be read late-bound.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim FieldName As String
        Try
            FieldName = sender.text
        Catch ex As Exception
            FieldName = "Help"
        End Try
        If FieldName = "" Then FieldName = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, FieldName, Nothing)
    End Sub
    ''' <summary>
    ''' Recurses through nested containers so that every control at every depth gets the DoHelp
    ''' hover handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim CT As Control
        For Each CT In ParentCont.Controls
            If CT.Controls.Count > 0 Then
                ItterateControls(CT)
            End If
            Try
                AddHandler CT.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Runs on Load alongside frmPerfTarg_Load and wires hover help across the whole form.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
