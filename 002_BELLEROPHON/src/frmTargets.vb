' Lets the user set per-period percentage targets for a named budget and build ad hoc aggregate
' queries over orders. FrmStart sets things up in order: it builds period columns from
' s3ACCOUNTPERIODS on four grids, fills the year list and preselects the year containing today,
' binds existing division targets for that year into dgvDiv, and fills the lookup list views.
' btNew makes a one-row dgvEdit, each cell edit recomputes the row total and stores the period's
' money amount in the cell's Tag, and btUpdate saves the row once the total is exactly 100.
' Checked list-view items feed SQLOrderlevel, which assembles, copies and runs an aggregate
' SELECT. Every query goes through myDad's ADO connection or its OleDb connection.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports ADODB

Public Class frmTargets
    ''' <summary>
    ''' Parent form that supplies both connections: myConnection for ADO recordsets and
    ''' myOleConnection for OleDb commands and adapters.
    ''' </summary>
    Public myDad As BELLEROPHON.frmBellerophon
    ''' <summary>
    ''' Used only on dispose, where its bPerfTarg flag is cleared.
    ''' </summary>
    Public myMum As BELLEROPHON.frmBellerophon

    ''' <summary>
    ''' Fills the client area with a diagonal gradient from white to the stdC colour, and On Error
    ''' Resume Next keeps any drawing error from escaping the paint.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim lgBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(lgBrush, Me.ClientRectangle)
        lgBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Each step has its own Try, so a failure in the first (for example myMum never set) still
    ''' lets DelUserScreen run.
    ''' </summary>
    Private Sub frmTargets_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bPerfTarg = False
        Catch ex As Exception
        End Try

        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs on Load, as does frmGen_Load further down, so both handlers run when the form loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)
    End Sub


    ''' <summary>
    ''' Walks every accounting period and returns pYEAR of the last row whose start-to-end range
    ''' includes today, or "" when no row matches; rows with a null start are skipped. If two
    ''' overlapping rows both contain today, the later row in the recordset wins.
    ''' </summary>
    Private Function CalcYear() As String
        Dim dd As Date
        Dim myPeriods As Recordset
        Dim sSQL As String

        CalcYear = ""

        myPeriods = New Recordset
        ' The date alone drops the time of day, so a period whose end date is
        ' today still matches.
        dd = Now.Date
        sSQL = "SELECT * FROM s3ACCOUNTPERIODS"
        ' A keyset cursor is opened because ADO reports RecordCount as -1 for a forward-only
        ' cursor, which would make the loop below never run.
        myPeriods.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If myPeriods.RecordCount > 0 Then
            For imycount As Integer = 1 To myPeriods.RecordCount
                If myPeriods.Fields("pPERIODSTART").Value Is DBNull.Value Then
                Else
                    ' Period start not null
                    If dd >= myPeriods.Fields("pPERIODSTART").Value And dd <= myPeriods.Fields("pPERIODEND").Value Then
                        CalcYear = myPeriods.Fields("pYEAR").Value
                    End If
                End If
                myPeriods.MoveNext()
            Next
        End If
        myPeriods.Close()

    End Function

    ''' <summary>
    ''' Gives the four grids one shared layout: hidden SYSID at index 0, NAME at 1, one
    ''' "Per&lt;n&gt;" column per distinct period number, then TOTAL last. With 13 periods that is
    ''' columns 0..15, so TOTAL is index 15 and the periods are 2..14, the indices btUpdate_Click
    ''' and UpdateDivision rely on.
    ''' </summary>
    Private Sub SetColumns()

        Dim sSQL As String
        Dim myPeriods As Recordset

        sSQL = "SELECT DISTINCT pPERIODNO from s3ACCOUNTPERIODS order by pPERIODNO"
        myPeriods = New Recordset
        myPeriods.ActiveConnection = myDad.myConnection
        dgvEdit.Columns.Clear()
        dgvEdit.Rows.Clear()
        ' DataSource is cleared along with rows and columns because dgvDiv may already be bound by
        ' LoadDivisions, and Rows.Clear cannot be called on a bound grid.
        dgvEdit.DataSource = Nothing

        dgvDiv.Columns.Clear()
        dgvDiv.Rows.Clear()
        dgvDiv.DataSource = Nothing

        dgvSub.Columns.Clear()
        dgvSub.Rows.Clear()
        dgvSub.DataSource = Nothing

        dgvInd.Columns.Clear()
        dgvInd.Rows.Clear()
        dgvInd.DataSource = Nothing

        Try

            myPeriods.Open(sSQL)
            ' On an empty period table MoveFirst raises an ADO error, the Catch swallows it, and
            ' all four grids are left with no columns at all.
            myPeriods.MoveFirst()

            dgvEdit.Columns.Add("SYSID", "SYSID")
            dgvEdit.Columns("SYSID").Visible = False

            dgvDiv.Columns.Add("SYSID", "SYSID")
            dgvDiv.Columns("SYSID").Visible = False

            dgvSub.Columns.Add("SYSID", "SYSID")
            dgvSub.Columns("SYSID").Visible = False

            dgvInd.Columns.Add("SYSID", "SYSID")
            dgvInd.Columns("SYSID").Visible = False

            dgvEdit.Columns.Add("NAME", "Name")
            dgvEdit.Columns("NAME").Width = 120

            dgvDiv.Columns.Add("NAME", "Name")
            dgvDiv.Columns("NAME").Width = 120

            dgvSub.Columns.Add("NAME", "Name")
            dgvSub.Columns("NAME").Width = 120

            dgvInd.Columns.Add("NAME", "Name")
            dgvInd.Columns("NAME").Width = 120

            While Not (myPeriods.EOF)
                dgvEdit.Columns.Add("Per" & myPeriods.Fields("pPERIODNO").Value.ToString(), "Period " & myPeriods.Fields("pPERIODNO").Value.ToString() & " (%)")
                dgvEdit.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).Width = 65
                dgvEdit.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' Only dgvEdit's period columns are typed Double, so typed entries are parsed as
                ' numbers, which the total arithmetic in dgvEdit_CellEndEdit needs; the other
                ' grids keep untyped columns.
                dgvEdit.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).ValueType = GetType(System.Double)

                dgvDiv.Columns.Add("Per" & myPeriods.Fields("pPERIODNO").Value.ToString(), "Period " & myPeriods.Fields("pPERIODNO").Value.ToString())
                dgvDiv.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).Width = 65
                dgvDiv.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                dgvSub.Columns.Add("Per" & myPeriods.Fields("pPERIODNO").Value.ToString(), "Period " & myPeriods.Fields("pPERIODNO").Value.ToString())
                dgvSub.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).Width = 65
                dgvSub.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                dgvInd.Columns.Add("Per" & myPeriods.Fields("pPERIODNO").Value.ToString(), "Period " & myPeriods.Fields("pPERIODNO").Value.ToString())
                dgvInd.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).Width = 65
                dgvInd.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                myPeriods.MoveNext()
            End While

            dgvEdit.Columns.Add("TOTAL", "Total")
            dgvEdit.Columns("TOTAL").Width = 50

            dgvDiv.Columns.Add("TOTAL", "Total")
            dgvDiv.Columns("TOTAL").Width = 50

            dgvSub.Columns.Add("TOTAL", "Total")
            dgvSub.Columns("TOTAL").Width = 50

            dgvInd.Columns.Add("TOTAL", "Total")
            dgvInd.Columns("TOTAL").Width = 50

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds just dgvEdit with the same column layout as SetColumns and adds one row whose NAME
    ''' cell (index 1) holds the new target name; period cells stay empty until edited.
    ''' </summary>
    Private Sub NewTarget(ByVal myName As String)

        Dim sSQL As String
        Dim myPeriods As Recordset

        sSQL = "SELECT DISTINCT pPERIODNO from s3ACCOUNTPERIODS order by pPERIODNO"
        myPeriods = New Recordset
        myPeriods.ActiveConnection = myDad.myConnection
        dgvEdit.Columns.Clear()
        dgvEdit.Rows.Clear()
        dgvEdit.DataSource = Nothing

        Try

            myPeriods.Open(sSQL)

            myPeriods.MoveFirst()

            dgvEdit.Columns.Add("SYSID", "SYSID")
            dgvEdit.Columns("SYSID").Visible = False

            dgvEdit.Columns.Add("NAME", "Name")
            dgvEdit.Columns("NAME").Width = 120

            While Not (myPeriods.EOF)
                dgvEdit.Columns.Add("Per" & myPeriods.Fields("pPERIODNO").Value.ToString(), "Period " & myPeriods.Fields("pPERIODNO").Value.ToString() & " (%)")
                dgvEdit.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).Width = 65
                dgvEdit.Columns("Per" & myPeriods.Fields("pPERIODNO").Value.ToString()).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                myPeriods.MoveNext()
            End While

            dgvEdit.Columns.Add("TOTAL", "Total")
            dgvEdit.Columns("TOTAL").Width = 50

            dgvEdit.Rows.Add()
            dgvEdit.Rows(0).Cells(1).Value = myName

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fills cbYears with the distinct pYEAR values in ascending order, then sets its text to the
    ''' current year from CalcYear, which is "" if no period contains today. If the table is empty,
    ''' MoveFirst fails, the list stays empty and CalcYear is not called.
    ''' </summary>
    Private Sub getYears()

        Dim sSQL As String
        Dim myPeriods As Recordset

        sSQL = "SELECT DISTINCT pYEAR from s3ACCOUNTPERIODS order by pYEAR"
        myPeriods = New Recordset
        myPeriods.ActiveConnection = myDad.myConnection

        Try
            cbYears.Items.Clear()
            myPeriods.Open(sSQL)
            myPeriods.MoveFirst()

            While Not (myPeriods.EOF)
                cbYears.Items.Add(myPeriods.Fields("pYear").Value.ToString())
                myPeriods.MoveNext()
            End While

            cbYears.Text = CalcYear()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub GetDivisions()

    End Sub

    ''' <summary>
    ''' Call order matters: getYears must set cbYears before LoadDivisions, which filters by that
    ''' text, and ClearBoxes empties the entry fields before FillBoxes reloads the lists. cbType
    ''' must hold at least one item, or Items(0) throws here with no Try around it.
    ''' </summary>
    Public Sub FrmStart()

        SetColumns()
        getYears()
        GetDivisions()
        cbType.Text = cbType.Items(0).ToString()

        LoadDivisions()
        ClearBoxes()
        FillBoxes()

    End Sub

    ''' <summary>
    ''' Sets the heading from the tab index, 0 to 2; any other index leaves the heading unchanged.
    ''' </summary>
    Private Sub TabPage1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.TabIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            Label5.Text = "Modify Targets - (Divisions)"
        End If
        If TabControl1.SelectedIndex = 1 Then
            Label5.Text = "Modify Targets - (Sub Divisions)"
        End If
        If TabControl1.SelectedIndex = 2 Then
            Label5.Text = "Modify Targets - (Individuals)"
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric budget becomes 0, and the 0.00000001 threshold then rejects zero along with
    ''' any blank name. Passing only builds the edit row through NewTarget; nothing is saved until
    ''' btUpdate.
    ''' </summary>
    Private Sub btNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNew.Click
        Dim dTotBudget As Double

        If Not IsNumeric(tbTarget.Text) Then
            dTotBudget = 0
        Else
            dTotBudget = tbTarget.Text
        End If

        If tbName.Text = "" Or dTotBudget < 0.00000001 Then
            cMsgBoxOK("OK", "Please make sure you enter a valid New Target Name and Budget", "Error on Create", True, True)
        Else
            NewTarget(tbName.Text)
        End If
    End Sub

    ''' <summary>
    ''' The last column is TOTAL, so clicking it sends focus back to the grid itself;
    ''' dgvEdit_CellEnter does the same when that column is entered.
    ''' </summary>
    Private Sub dgvEdit_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEdit.CellClick

        If e.ColumnIndex = dgvEdit.Columns.Count - 1 Then
            dgvEdit.Focus()
        End If

    End Sub

    ''' <summary>
    ''' On a numeric entry, sums the period columns 2..Count-2, which skips SYSID, NAME and TOTAL,
    ''' and writes the sum into TOTAL. For example 40 in period 1 and 60 in period 2 give TOTAL 100.
    ''' A non-numeric entry is reset to 0 without recomputing the total.
    ''' </summary>
    Private Sub dgvEdit_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEdit.CellEndEdit
        Dim X As Integer
        Dim dSum As Double
        Dim dValue As Double
        Try

            If Not (IsNumber(dgvEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString())) Then
                dgvEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
            Else

                dSum = 0
                For X = 2 To dgvEdit.Columns.Count - 2
                    dSum += dgvEdit.Rows(e.RowIndex).Cells(X).Value
                Next
                dgvEdit.Rows(e.RowIndex).Cells("TOTAL").Value = dSum

                ' Going over 100 only warns here; btUpdate_Click later refuses any row whose total
                ' is not exactly 100.
                If dSum > 100 Then
                    cMsgBoxOK("OK", "Be aware your totals exceed 100%", "Error on update", True, True)
                End If

                dValue = dgvEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                ' The Tag keeps the money share of the budget at the time of the edit: a budget of
                ' 12000 and 25 in the cell give a Tag of 3000. Changing tbTarget afterwards leaves
                ' existing Tags as they were.
                dgvEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag = (CDbl(tbTarget.Text) / 100) * dValue
            End If

        Catch ex As Exception
            ' An empty cell has no Value, so ToString above throws and the cell ends as 0 here.
            dgvEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
        End Try

    End Sub

    Private Sub dgvEdit_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEdit.CellEnter

        If e.ColumnIndex = dgvEdit.Columns.Count - 1 Then
            dgvEdit.Focus()
        End If

    End Sub

    Private Sub tbName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbName.DoubleClick

        If tbName.Text <> "" Then
            tbName.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Handles double-clicks on both tbTarget and tbCrit, and either one clears tbTarget only.
    ''' </summary>
    Private Sub tbTarget_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTarget.DoubleClick, tbCrit.DoubleClick

        If tbTarget.Text <> "" Then
            tbTarget.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Only the "Division" type loads anything: cbSub gets every DIVISION name, and the first one
    ''' is selected. Any other type leaves cbSub empty, because the caller has already cleared it.
    ''' </summary>
    Private Sub getSubItems(ByVal sItemType As String)

        Dim sSQL As String
        Dim myPeriods As Recordset

        If sItemType = "Division" Then
            sSQL = "SELECT * from s3StaffDIVISIONS"
            myPeriods = New Recordset
            myPeriods.ActiveConnection = myDad.myConnection

            Try
                cbSub.Items.Clear()
                myPeriods.Open(sSQL)
                myPeriods.MoveFirst()

                While Not (myPeriods.EOF)
                    cbSub.Items.Add(myPeriods.Fields("DIVISION").Value.ToString())
                    myPeriods.MoveNext()
                End While

                cbSub.Text = cbSub.Items(0).ToString()

            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub cbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbType.SelectedIndexChanged

        cbSub.Items.Clear()
        getSubItems(cbType.Text)

    End Sub

    Private Sub getWhoForItems(ByVal subType As String)

    End Sub

    Private Sub cbSub_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSub.SelectedIndexChanged
        getWhoForItems(cbType.Text)
    End Sub

    ''' <summary>
    ''' Builds one row per period-1 target for the chosen year. Correlated subqueries pull
    ''' targetVALUE for periods 1 to 13 of the same year, division and name into the columns Period
    ''' 1..Period 13, and [Division Name] maps the stored division SYSID back to its name.
    ''' </summary>
    Private Sub LoadDivisions()
        Dim myDA As OleDbDataAdapter
        Dim myDT As DataTable

        Dim strSQL As String = "SELECT DIVISION,[NAME], (SELECT DIVISION FROM s3STAFFDIVISIONS where SYSID=a.DIVISION) as [Division Name], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=1 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 1], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=2 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 2], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=3 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 3], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=4 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 4], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=5 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 5], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=6 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 6], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=7 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 7], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=8 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 8], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=9 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 9], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=10 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 10], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=11 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 11], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=12 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 12], (SELECT targetVALUE from s3DIVISIONTARGETS b WHERE b.[YEAR]=a.[YEAR] and b.PERIOD=13 and b.DIVISION = a.DIVISION and b.[name]= a.[name]) as [Period 13] FROM s3DIVISIONTARGETS a where period=1 and [YEAR]=? GROUP BY [YEAR],DIVISION,[NAME],SYSID"

        myDA = New OleDbDataAdapter(strSQL, myDad.myOleConnection)
        ' OleDb binds parameters by position, so this value fills the single ? in the WHERE clause
        ' and its name is ignored.
        myDA.SelectCommand.Parameters.AddWithValue("@YEAR", cbYears.Text)
        myDT = New DataTable("Customer Orders")

        ' Clearing the columns drops the layout SetColumns gave dgvDiv, so the bound table's own
        ' columns replace it.
        dgvDiv.Columns.Clear()
        dgvDiv.Rows.Clear()

        Try

            myDA.Fill(myDT)
            dgvDiv.DataSource = myDT

            ' The result columns are DIVISION, NAME, Division Name, then the periods, so index 0
            ' (the division id) is hidden and indices 3 onward, the period values, share the
            ' leftover width.
            dgvDiv.Columns(0).Visible = False
            For n As Short = 3 To dgvDiv.Columns.Count - 1
                dgvDiv.Columns(n).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Next

        Catch ex As Exception

        End Try

    End Sub

    Private Sub UpdateSubDivision()

        Dim myCommand As OleDbCommand
        Dim sSQL As String

        sSQL = "     "
        myCommand = New OleDbCommand
        myCommand.Connection = myDad.myOleConnection

        Try
            myCommand.ExecuteScalar()

        Catch ex As Exception
            cMsgBoxOK("OK", ex.ToString(), "Error on update", True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the SYSID for a division name. A failed query leaves -1, but when no row matches
    ''' ExecuteScalar returns Nothing, which converts to 0, so callers can get 0 for an unknown
    ''' name.
    ''' </summary>
    Private Function getDIVISION(ByVal sDIVNAME As String) As Long
        Dim lVAL As Long
        Dim myCommand As OleDbCommand
        Dim sSQL As String

        lVAL = -1

        sSQL = "SELECT SYSID from s3StaffDIVISIONS where DIVISION=?"
        myCommand = New OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = sSQL
        myCommand.Parameters.AddWithValue("@DIVISION", sDIVNAME)

        Try
            lVAL = myCommand.ExecuteScalar()

        Catch ex As Exception

        End Try
        Return lVAL
    End Function

    ''' <summary>
    ''' Rows are cleared but dgvEdit's columns stay, so btUpdate_Click finds no row 0 until btNew
    ''' builds one again.
    ''' </summary>
    Private Sub ClearBoxes()

        tbName.Text = ""
        tbTarget.Text = ""

        dgvEdit.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Fills lv1..lv7 from s3ORDERTYPELEVEL1..7, lvStat from s3ORDERSTATUS and lvProd from
    ''' s3STOCKTYPES. In each list view the item text is the description and SubItems(1) is the
    ''' SYSID that SQLOrderlevel puts into its filters. One Recordset is reused, closed before each
    ''' reopen, and each table has its own Try, so one failure does not stop the rest.
    ''' </summary>
    Private Sub FillBoxes()

        Dim rrsSource2 As Recordset
        Dim sSQL As String
        Dim x As Short
        Dim myListView As ListView

        rrsSource2 = New Recordset
        rrsSource2.ActiveConnection = myDad.myConnection

        sSQL = "SELECT * from s3ORDERTYPELEVEL1"

        Try
            lv1.Items.Clear()
            rrsSource2.Open(sSQL)
            rrsSource2.MoveFirst()

            While Not (rrsSource2.EOF)
                Dim lviX As New ListViewItem(rrsSource2.Fields("lDESC").Value.ToString())
                lviX.SubItems.Add(rrsSource2.Fields("SYSID").Value.ToString())
                lv1.Items.Add(lviX)

                rrsSource2.MoveNext()
            End While
        Catch ex As Exception
        End Try

        x = 2
        For x = 2 To 7
            ' The search includes nested children, but lv2..lv7 must exist somewhere under Panel3,
            ' or indexing the empty result throws outside any Try.
            myListView = CType(Panel3.Controls.Find("lv" + x.ToString(), True)(0), ListView)
            rrsSource2.Close()
            sSQL = "SELECT * from s3ORDERTYPELEVEL" + x.ToString()

            Try
                myListView.Items.Clear()
                rrsSource2.Open(sSQL)
                rrsSource2.MoveFirst()

                While Not (rrsSource2.EOF)
                    Dim lviX As New ListViewItem(rrsSource2.Fields("lDESC").Value.ToString())
                    lviX.SubItems.Add(rrsSource2.Fields("SYSID").Value.ToString())
                    myListView.Items.Add(lviX)

                    rrsSource2.MoveNext()
                End While
            Catch ex As Exception

            End Try

        Next


        rrsSource2.Close()
        sSQL = "SELECT * from s3ORDERSTATUS"

        Try
            lvStat.Items.Clear()
            rrsSource2.Open(sSQL)
            rrsSource2.MoveFirst()

            While Not (rrsSource2.EOF)
                Dim lviX As New ListViewItem(rrsSource2.Fields("sDESCRIPTION").Value.ToString())
                lviX.SubItems.Add(rrsSource2.Fields("SYSID").Value.ToString())
                lvStat.Items.Add(lviX)

                rrsSource2.MoveNext()
            End While
        Catch ex As Exception

        End Try

        rrsSource2.Close()
        sSQL = "SELECT * from s3STOCKTYPES"

        Try
            lvProd.Items.Clear()
            rrsSource2.Open(sSQL)
            rrsSource2.MoveFirst()

            While Not (rrsSource2.EOF)
                Dim lviX As New ListViewItem(rrsSource2.Fields("sTYPEDESC").Value.ToString())
                lviX.SubItems.Add(rrsSource2.Fields("SYSID").Value.ToString())
                lvProd.Items.Add(lviX)

                rrsSource2.MoveNext()
            End While
        Catch ex As Exception

        End Try

        ' Refreshes lvData too, so one call reloads every list the query builder uses.
        GetFields()

    End Sub

    ''' <summary>
    ''' The checked radio button limits the field list to s3ORDERPRICE or s3ORDERDETAIL expressions,
    ''' and with neither checked every row is listed. Each item shows NAME and carries FIELD in
    ''' SubItems(1), which SQLOrderlevel pastes into the query as written.
    ''' </summary>
    Private Sub GetFields()
        Dim rrsDetail As Recordset
        Dim sSQL As String
        Dim sWhere As String = ""

        If rbOrd.Checked Then
            sWhere = " WHERE [FIELD] like 's3ORDERPRICE%'"
        End If

        If rbItem.Checked Then
            sWhere = " WHERE [FIELD] like 's3ORDERDETAIL%'"
        End If

        rrsDetail = New Recordset
        rrsDetail.ActiveConnection = myDad.myConnection
        sSQL = "SELECT * from s3SQLGENFIELDS " & sWhere & " ORDER BY [NAME]"

        Try
            lvData.Items.Clear()
            rrsDetail.Open(sSQL)
            rrsDetail.MoveFirst()

            While Not (rrsDetail.EOF)
                Dim lviX As New ListViewItem(rrsDetail.Fields("NAME").Value.ToString())
                lviX.SubItems.Add(rrsDetail.Fields("FIELD").Value.ToString())
                lvData.Items.Add(lviX)

                rrsDetail.MoveNext()
            End While
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Inserts one row for each of periods 1 to 13, taking grid columns 2..14 (period = x - 1). The
    ''' cell Value is the percentage and the Tag is the money amount. Each row gets its own SYSID
    ''' from GetNewSeed, and the division id from getDIVISION is written into the statement text.
    ''' </summary>
    Private Sub UpdateDivision()

        Dim x As Integer
        Dim stOr As String
        Dim myCommand As OleDbCommand
        Dim sSQL As String

        Dim lValue As Long

        Try
            x = 2
            stOr = getDIVISION(cbSub.Text).ToString()

            For x = 2 To 14

                lValue = GetNewSeed(myDad)

                ' The four ? markers are bound by position, so the AddWithValue calls below must
                ' stay in NAME, YEAR, TARGETPERC, TARGETVALUE order.
                sSQL = "INSERT s3DIVISIONTARGETS (SYSID,NAME,YEAR,PERIOD,DIVISION,TARGETPERC,TARGETVALUE) VALUES (" & lValue.ToString() & ",?,?," & (x - 1).ToString() & "," & stOr & ",?,?)  "
                myCommand = New OleDbCommand
                myCommand.CommandText = sSQL
                myCommand.Parameters.AddWithValue("@NAME", tbName.Text)
                myCommand.Parameters.AddWithValue("@YEAR", cbYears.Text)
                myCommand.Parameters.AddWithValue("@TARGETPERC", CDbl(dgvEdit.Rows(0).Cells(x).Value))
                ' A period cell that was never edited has no Tag, and CDbl of Nothing gives 0.
                myCommand.Parameters.AddWithValue("@TARGETVALUE", CDbl(dgvEdit.Rows(0).Cells(x).Tag))
                myCommand.Connection = myDad.myOleConnection
                ' No transaction is used, so rows inserted before a failing period stay in the
                ' table while the error message is shown.
                myCommand.ExecuteScalar()
            Next

            cMsgBoxOK("OK", "Updated target successfully", "Update Complete", True, True)
            ClearBoxes()

        Catch ex As Exception
            cMsgBoxOK("OK", ex.ToString(), "Error on update", True, True)
        End Try

    End Sub

    Private Sub UpdateIndividual()

        Dim myCommand As OleDbCommand
        Dim sSQL As String

        sSQL = "     "
        myCommand = New OleDbCommand
        myCommand.Connection = myDad.myOleConnection

        Try
            myCommand.ExecuteScalar()

        Catch ex As Exception
            cMsgBoxOK("OK", ex.ToString(), "Error on update", True, True)
        End Try

    End Sub

    ''' <summary>
    ''' VB's And does not short-circuit, so Rows(0) is always read; with no edit row it throws and
    ''' the Catch shows the same message. Cells(15) is TOTAL only when there are 13 periods, and
    ''' 99.5 or 100.5 is refused.
    ''' </summary>
    Private Sub btUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdate.Click
        Try

            If cbYears.Text <> "" And tbName.Text <> "" And cbType.Text <> "" And cbSub.Text <> "" And tbTarget.Text <> "" And dgvEdit.Rows(0).Cells(15).Value = 100 Then

                Select Case cbType.Text
                    Case Is = "Division"
                        UpdateDivision()
                    Case Is = "Sub Division"
                        UpdateSubDivision()
                    Case Is = "Individual"
                        UpdateIndividual()
                End Select
            Else
                cMsgBoxOK("OK", "Fill in all data", "Error on update", True, True)
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "Fill in all data", "Error on update", True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Lets through digits, '.' and backspace; any other key is replaced by a null character and
    ''' never reaches the box. Several dots can still be typed, and btNew_Click's IsNumeric check
    ''' turns such text into 0.
    ''' </summary>
    Private Sub tbTarget_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbTarget.KeyPress, tbCrit.KeyPress

        If e.KeyChar <> ControlChars.Back Then
            If InStr("1234567890.", e.KeyChar) > 0 Then
                ' Yes it is a number, or a '.' or a backspace
            Else
                e.KeyChar = ControlChars.NullChar
            End If
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FillBoxes()
    End Sub

    ''' <summary>
    ''' Builds an aggregate over the sum of the checked field expressions, for example
    ''' SUM(s3ORDERPRICE.a+s3ORDERPRICE.b), with Mid dropping the trailing "+". The WHERE clause is
    ''' a chain of groups in brackets: checked status ids are ORed together, then each checked stock
    ''' type adds a test that the order has a detail line of that type.
    ''' </summary>
    Private Sub SQLOrderlevel()
        ' build SQL from selected items
        Dim sSQL As String
        Dim myCommand As OleDbCommand
        Dim bStat As Boolean
        Dim bProd As Boolean
        Dim bLevel As Boolean

        ' generate the order level SQL

        ' ctreate select clause
        sSQL = "SELECT "
        Dim lb As New ListBox

        If rbSum.Checked Then
            sSQL += "SUM("
        End If

        If rbCount.Checked Then
            sSQL += "COUNT("
        End If

        If rbAve.Checked Then
            sSQL += "AVG("
        End If

        If rbMin.Checked Then
            sSQL += "MIN("
        End If

        If rbMax.Checked Then
            sSQL += "MAX("
        End If


        Dim sData As String
        Dim lvI As ListViewItem
        For Each lvI In lvData.CheckedItems

            sData = lvI.SubItems(1).Text
            Dim doit As Boolean = True
            For Each item As Object In lb.Items
                If item = Mid(sData, 1, InStr(sData, ".") - 1) Then
                    doit = False
                End If
            Next
            If doit Then
                lb.Items.Add(Mid(sData, 1, InStr(sData, ".") - 1))
            End If

            sSQL += sData & "+"
        Next

        ' Each order row is joined to its price and type rows through s3ORDERS.SYSID, so the
        ' aggregate covers the joined rows.
        sSQL = Mid(sSQL, 1, sSQL.Length - 1) & ") FROM s3ORDERS INNER JOIN s3ORDERPRICE ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID INNER JOIN s3ORDERTYPE ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID "

        ' top off the order level
        sSQL += "WHERE "

        ' order status first
        sSQL += "("
        Dim mydata As String
        bStat = False
        For Each lvI In lvStat.CheckedItems
            mydata = lvI.SubItems(1).Text
            sSQL += "(s3ORDERS.ORDSTATUS = " & mydata & ") OR "
            bStat = True
        Next

        If bStat Then
            ' Trimming 4 characters removes the last " OR ". Statuses 3 and 5 give
            ' "((s3ORDERS.ORDSTATUS = 3) OR (s3ORDERS.ORDSTATUS = 5))" and open the next group.
            sSQL = Mid(sSQL, 1, sSQL.Length - 4) & ") "
            sSQL += " AND ( "
        End If

        ' now the item type
        bProd = False
        For Each lvI In lvProd.CheckedItems
            mydata = lvI.SubItems(1).Text
            ' The correlated count is at least 1 only when this order has a detail line whose
            ' stock item has the checked stock type.
            sSQL += "(SELECT COUNT (s3ORDERDETAIL.SYSID) FROM s3STOCKDESCRIPTION INNER JOIN s3ORDERDETAIL ON s3ORDERDETAIL.sITEM=s3STOCKDESCRIPTION.sSTOCKID WHERE s3STOCKDESCRIPTION.sSTOCKTYPE = " & mydata & " and s3ORDERDETAIL.sORDERID=s3ORDERS.SYSID)>=1 OR "
            bProd = True
        Next

        ' Each group closes itself and opens the next one, as the status group does.
        If bProd Then
            sSQL = Mid(sSQL, 1, sSQL.Length - 3) & ") "
            sSQL += " AND ( "
        End If

        bLevel = False
        For Each lvI In lv1.CheckedItems
            mydata = lvI.SubItems(1).Text

            sSQL += ""
            bLevel = True
        Next

        If bLevel Then
            sSQL = Mid(sSQL, 1, sSQL.Length - 4) & ") "
        Else
            ' With nothing checked in lv1, "1=1)" closes whichever group is still open, so
            ' selecting no filters at all gives "WHERE (1=1)".
            sSQL += "1=1)"
        End If

        myCommand = New OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = sSQL
        ' The finished statement goes to the clipboard before it runs, so the text is available
        ' even when the query fails.
        Clipboard.SetText(sSQL)

        Try
            ' ExecuteScalar returns the first column of the first row, the single aggregate value
            ' shown in the box, and any error is shown in full instead.
            MsgBox(myCommand.ExecuteScalar())
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' At least one data field must be checked, because SQLOrderlevel's trim of the trailing "+"
    ''' assumes one was added; only the order-level query is built.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If lvData.CheckedItems.Count < 1 Then
            cMsgBoxOK("OK", "You must select at least one data field", "Error on SQL Link", True, True)
        Else
            If rbOrd.Checked Then
                SQLOrderlevel()
            End If

            If rbItem.Checked Then
                MsgBox("Not done yet")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reloads lvData whenever the order/item choice changes, so checked fields always belong to
    ''' the chosen level.
    ''' </summary>
    Private Sub rbItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbOrd.Click, rbItem.Click
        GetFields()
    End Sub

    ''' <summary>
    ''' Uses the hovered control's caption as the help title; it falls back to "Help" when the
    ''' control has no text property or the caption is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mystr As String

        Try
            mystr = sender.text
        Catch ex As Exception
            mystr = "Help"
        End Try

        If mystr = "" Then
            mystr = "Help"
        End If

        ShowHelp(Me.Name, sender.Name, myDad, mystr, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to every control's MouseHover, nested
    ''' ones included. Each call adds handlers again, so calling it twice would show help twice per
    ''' hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)
        Dim oCont As Windows.Forms.Control

        For Each oCont In ParentCont.Controls
            If oCont.Controls.Count > 0 Then
                ItterateControls(oCont)
            End If
            Try
                AddHandler oCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Runs once on Load, so all controls already on the form receive the hover help handler.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
