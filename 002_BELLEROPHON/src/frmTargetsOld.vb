' A Windows Forms screen for setting targets as percentages spread over accounting periods,
' reading everything through the ADODB connection of the parent form held in myDad. FrmStart
' builds the same column layout in four grids from the distinct period numbers. It then fills the
' year list, choosing the year whose period contains today, and selects the first target type,
' which loads the second combo from division, subdivision or staff rows. Creating a target
' rebuilds the edit grid with one row. Editing a period cell recomputes the row total and stores
' that cell's share of the budget in the cell's Tag.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb 

Public Class frmTargetsOld

    ''' <summary>
    ''' Parent form whose myConnection serves every query here, so it must be set before FrmStart
    ''' runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Lets the base paint run, then fills the client area with a diagonal gradient from white to
    ''' the standard colour held in s3GBCode.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' A failure here, such as the brush constructor rejecting an empty client rectangle while
        ' minimised, skips the rest of the painting instead of raising.
        On Error Resume Next
        Dim BoundsRect As Rectangle = Me.ClientRectangle
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(BoundsRect, _
          Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), _
          System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(brush, BoundsRect)
        brush.Dispose()
    End Sub



    ''' <summary>
    ''' Despite its name this handles Load, not Activated, so the skin is applied once, alongside
    ''' frmGen_Load.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        s3GBCode.Skin(Me)
    End Sub

    ''' <summary>
    ''' Scans every period row and returns pYEAR of the last row whose start-to-end range contains
    ''' today; rows with a null start are skipped, and an empty string comes back when no row
    ''' matches.
    ''' </summary>
    Private Function CalcYear() As String
        Dim RetStr As String = ""
        Dim rs As New Recordset
        ' Taking only the date part drops the time of day. The period containing today then
        ' matches on its last day when pPERIODEND is stored without a time.
        Dim today As Date = Now.Date
        Dim sqlSt As String = "SELECT * FROM s3ACCOUNTPERIODS"
        ' A keyset cursor is needed because RecordCount drives the For loop, and ADO reports -1
        ' for a forward-only cursor.
        rs.Open(sqlSt, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        If rs.RecordCount > 0 Then
            For i = 1 To rs.RecordCount
                If rs.Fields("pPERIODSTART").Value Is System.DBNull.Value Then

                Else
                    If today >= rs.Fields("pPERIODSTART").Value And today <= rs.Fields("pPERIODEND").Value Then
                        RetStr = rs.Fields("pYEAR").Value
                    End If
                End If
                rs.MoveNext()
            Next
        End If
        rs.Close()
        Return RetStr

    End Function
    ''' <summary>
    ''' Clears the four grids and gives each the same layout: hidden SYSID at index 0, NAME at 1,
    ''' one column per distinct period number, and TOTAL last. dgvEdit_CellEndEdit relies on this
    ''' order when it sums the columns from index 2 to Count - 2.
    ''' </summary>
    Private Sub SetColumns()
        Dim sqlSt2 As String = "SELECT DISTINCT pPERIODNO from s3ACCOUNTPERIODS order by pPERIODNO"
        Dim rs2 As New Recordset
        rs2.ActiveConnection = myDad.myConnection
        dgvEdit.Columns.Clear()
        dgvEdit.Rows.Clear()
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
        ' When the query fails or returns no periods, MoveFirst raises, the Catch swallows it and
        ' the grids keep only the columns added so far.
        Try
            rs2.Open(sqlSt2)
            rs2.MoveFirst()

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

            While Not rs2.EOF
                ' Period 3, for example, gives a column named "Per3" headed "Period 3 (%)"; only
                ' the edit grid shows the percent sign and types its cells as Double.
                dgvEdit.Columns.Add("Per" & rs2.Fields("pPERIODNO").Value.ToString, "Period " & rs2.Fields("pPERIODNO").Value.ToString & " (%)")
                dgvEdit.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).Width = 65
                dgvEdit.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvEdit.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).ValueType = GetType(Double)

                dgvDiv.Columns.Add("Per" & rs2.Fields("pPERIODNO").Value.ToString, "Period " & rs2.Fields("pPERIODNO").Value.ToString)
                dgvDiv.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).Width = 65
                dgvDiv.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvSub.Columns.Add("Per" & rs2.Fields("pPERIODNO").Value.ToString, "Period " & rs2.Fields("pPERIODNO").Value.ToString)
                dgvSub.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).Width = 65
                dgvSub.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvInd.Columns.Add("Per" & rs2.Fields("pPERIODNO").Value.ToString, "Period " & rs2.Fields("pPERIODNO").Value.ToString)
                dgvInd.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).Width = 65
                dgvInd.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                rs2.MoveNext()
            End While
            ' TOTAL is added last, so Columns.Count - 1 in the CellClick and CellEnter handlers
            ' points at it.
            dgvEdit.Columns.Add("TOTAL", "Total")
            dgvEdit.Columns("TOTAL").Width = 50
            dgvDiv.Columns.Add("TOTAL", "Total")
            dgvDiv.Columns("TOTAL").Width = 50
            dgvSub.Columns.Add("TOTAL", "Total")
            dgvSub.Columns("TOTAL").Width = 50
            dgvInd.Columns.Add("TOTAL", "Total")
            dgvInd.Columns("TOTAL").Width = 50
        Catch ex As Exception

        Finally
            If rs2.State = ObjectStateEnum.adStateOpen Then rs2.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds only dgvEdit in the SetColumns layout, without the Double value type, and adds one
    ''' row with the new name in the NAME column. If the period query fails, that row is never
    ''' added.
    ''' </summary>
    Private Sub NewTarget(ByVal myName As String)
        Dim sqlSt2 As String = "SELECT DISTINCT pPERIODNO from s3ACCOUNTPERIODS order by pPERIODNO"
        Dim rs2 As New Recordset
        rs2.ActiveConnection = myDad.myConnection
        dgvEdit.Columns.Clear()
        dgvEdit.Rows.Clear()
        dgvEdit.DataSource = Nothing
        Try
            rs2.Open(sqlSt2)
            rs2.MoveFirst()

            dgvEdit.Columns.Add("SYSID", "SYSID")
            dgvEdit.Columns("SYSID").Visible = False
            dgvEdit.Columns.Add("NAME", "Name")
            dgvEdit.Columns("NAME").Width = 120

            While Not rs2.EOF
                dgvEdit.Columns.Add("Per" & rs2.Fields("pPERIODNO").Value.ToString, "Period " & rs2.Fields("pPERIODNO").Value.ToString & " (%)")
                dgvEdit.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).Width = 65
                dgvEdit.Columns("Per" & rs2.Fields("pPERIODNO").Value.ToString).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                rs2.MoveNext()
            End While

            dgvEdit.Columns.Add("TOTAL", "Total")
            dgvEdit.Columns("TOTAL").Width = 50
            dgvEdit.Rows.Add()
            dgvEdit.Rows(0).Cells(1).Value = myName
        Catch ex As Exception

        Finally
            If rs2.State = ObjectStateEnum.adStateOpen Then rs2.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Fills cbYears with the distinct years in ascending order, then sets its text to the CalcYear
    ''' result, which is blank when today falls in no period.
    ''' </summary>
    Private Sub getYears()
        Dim sqlSt2 As String = "SELECT DISTINCT pYEAR from s3ACCOUNTPERIODS order by pYEAR"
        Dim rs2 As New Recordset
        rs2.ActiveConnection = myDad.myConnection
        Try
            cbYears.Items.Clear()
            rs2.Open(sqlSt2)
            rs2.MoveFirst()
            While Not rs2.EOF
                cbYears.Items.Add(rs2.Fields("pYear").Value.ToString)
                rs2.MoveNext()
            End While
            cbYears.Text = CalcYear()

        Catch ex As Exception

        Finally
            If rs2.State = ObjectStateEnum.adStateOpen Then rs2.Close()
        End Try
    End Sub
    Private Sub GetDivisions()

    End Sub
    ''' <summary>
    ''' Columns and years have to be in place before a type is chosen. Setting cbType's text to its
    ''' first item selects that item, which raises cbType_SelectedIndexChanged and loads cbSub; an
    ''' empty cbType makes Items(0) throw.
    ''' </summary>
    Public Sub FrmStart()
        SetColumns()
        getYears()
        GetDivisions()
        cbType.Text = cbType.Items(0).ToString
    End Sub

    ''' <summary>
    ''' Sets the heading for the first three tabs; any later tab leaves the previous heading in
    ''' place.
    ''' </summary>
    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            Label5.Text = "Modify Targets - (Invoice Sales)"
        End If
        If TabControl1.SelectedIndex = 1 Then
            Label5.Text = "Modify Targets - (Leads)"

        End If
        If TabControl1.SelectedIndex = 2 Then
            Label5.Text = "Modify Targets - (Conversion Rates)"

        End If


    End Sub

    ''' <summary>
    ''' Non-numeric budget text counts as 0. The name must be non-empty and the budget at least
    ''' 0.00000001, so zero and negatives are refused: "abc" gives 0 and shows the message, while
    ''' "1500" goes on to NewTarget.
    ''' </summary>
    Private Sub btNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNew.Click

        Dim myTarget As Double
        If Not IsNumeric(tbTarget.Text) Then
            myTarget = 0
        Else
            myTarget = CDbl(tbTarget.Text)
        End If

        If tbName.Text = "" Or (myTarget < 0.00000001) Then
            s3GBCode.cMsgBoxOK("OK", "Please make sure you enter a valid New Target Name and Budget", "Error on Create", True, True)
        Else
            NewTarget(tbName.Text)

        End If


    End Sub

    ''' <summary>
    ''' When the last column, TOTAL, is clicked, focus is set on the grid itself.
    ''' </summary>
    Private Sub dgvEdit_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEdit.CellClick
        If e.ColumnIndex = dgvEdit.Columns.Count - 1 Then
            dgvEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric entry is replaced by 0, and the total is not recomputed on that pass. An
    ''' emptied cell makes Value.ToString throw, and the Catch also writes 0.
    ''' </summary>
    Private Sub dgvEdit_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEdit.CellEndEdit
        Try
            If Not s3GBCode.IsNumber(dgvEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString) Then
                dgvEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
            Else
                Dim i As Integer
                Dim myTotal As Double = 0

                ' Sums every period column between NAME and TOTAL for the edited row; a row of 30,
                ' 30 and 50 gives 110 and shows the warning.
                For i = 2 To dgvEdit.Columns.Count - 2
                    myTotal = myTotal + dgvEdit.Rows(e.RowIndex).Cells(i).Value
                Next
                dgvEdit.Rows(e.RowIndex).Cells("TOTAL").Value = myTotal
                If myTotal > 100 Then
                    s3GBCode.cMsgBoxOK("OK", "Be aware your totals exceed 100%", "Error on update", True, True)
                End If
                Dim myValue As Double = CDbl(dgvEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                ' The Tag holds the cell's share of the budget: with a budget of 2000 and 25
                ' entered, the Tag becomes 500. If tbTarget is not numeric, CDbl throws after
                ' TOTAL has been written and the Catch resets the edited cell to 0.
                dgvEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag = ((CDbl(tbTarget.Text) / 100) * myValue)

            End If
        Catch ex As Exception
            dgvEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0

        End Try
    End Sub

    ''' <summary>
    ''' Same focus move as the CellClick handler, but for reaching the TOTAL column by keyboard.
    ''' </summary>
    Private Sub dgvEdit_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEdit.CellEnter
        If e.ColumnIndex = dgvEdit.Columns.Count - 1 Then
            dgvEdit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles DoubleClick despite its name: a double-click empties the name box.
    ''' </summary>
    Private Sub tbName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbName.DoubleClick
        If tbName.Text <> "" Then tbName.Text = ""

    End Sub

    ''' <summary>
    ''' Handles DoubleClick, not TextChanged: a double-click empties the budget box.
    ''' </summary>
    Private Sub tbTarget_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTarget.DoubleClick
        If tbTarget.Text <> "" Then tbTarget.Text = ""

    End Sub

    ''' <summary>
    ''' Loads cbSub from the table matching the exact type text "Division", "Sub Division" or
    ''' "Individual"; any other text leaves cbSub as the caller cleared it. Each branch selects the
    ''' first item. An empty result makes MoveFirst raise, and the Catch leaves cbSub empty.
    ''' </summary>
    Private Sub getSubItems(ByVal sItemType As String)
        Dim sqlSt3 As String
        If sItemType = "Division" Then
            sqlSt3 = "SELECT * from s3TARGETDIVISIONS"
            Dim rs3 As New Recordset
            rs3.ActiveConnection = myDad.myConnection
            Try
                cbSub.Items.Clear()
                rs3.Open(sqlSt3)
                rs3.MoveFirst()
                While Not rs3.EOF
                    cbSub.Items.Add(rs3.Fields("NAME").Value.ToString)
                    rs3.MoveNext()
                End While
                cbSub.Text = cbSub.Items(0).ToString
            Catch ex As Exception
            Finally
                If rs3.State = ObjectStateEnum.adStateOpen Then rs3.Close()
            End Try
        End If

        If sItemType = "Sub Division" Then
            sqlSt3 = "SELECT * from s3TARGETSUBDIVISIONS"
            Dim rs3 As New Recordset
            rs3.ActiveConnection = myDad.myConnection
            Try
                cbSub.Items.Clear()
                rs3.Open(sqlSt3)
                rs3.MoveFirst()
                While Not rs3.EOF
                    cbSub.Items.Add(rs3.Fields("NAME").Value.ToString)
                    rs3.MoveNext()
                End While
                cbSub.Text = cbSub.Items(0).ToString
            Catch ex As Exception
            Finally
                If rs3.State = ObjectStateEnum.adStateOpen Then rs3.Close()
            End Try
        End If
        If sItemType = "Individual" Then
            ' Individuals are the enabled users' members of staff, as Performance Targets lists them.
            sqlSt3 = "select FORENAME, SURNAME from s3user, s3staff where s3user.enabled = 1 and s3staff.userid = s3user.sysid and (userid is not null and userid <> 0)"
            Dim rs3 As New Recordset
            rs3.ActiveConnection = myDad.myConnection
            Try
                cbSub.Items.Clear()
                rs3.Open(sqlSt3)
                rs3.MoveFirst()
                While Not rs3.EOF
                    ' Each individual is listed as forename and surname joined by a single space.
                    cbSub.Items.Add(rs3.Fields("FORENAME").Value.ToString + " " + rs3.Fields("SURNAME").Value.ToString)
                    rs3.MoveNext()
                End While
                cbSub.Text = cbSub.Items(0).ToString
            Catch ex As Exception
            Finally
                If rs3.State = ObjectStateEnum.adStateOpen Then rs3.Close()
            End Try
        End If


    End Sub
    ''' <summary>
    ''' Clears the list first so a type that matches no branch in getSubItems leaves no items from
    ''' the previous type.
    ''' </summary>
    Private Sub cbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbType.SelectedIndexChanged
        cbSub.Items.Clear()
        getSubItems(cbType.Text)
    End Sub

    Private Sub getWhoForItems(ByVal subType As String)

    End Sub
    Private Sub cbSub_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSub.SelectedIndexChanged
        getWhoForItems(cbType.Text)
    End Sub

    Private Sub UpdateTarget(ByVal ForWhom As String)

    End Sub
    Private Sub btUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdate.Click
        UpdateTarget(cbType.Text)
    End Sub

#Region "Help & Control Itterator"
    ''' <summary>
    ''' Uses the hovered control's Text, read late-bound, as the help title, falling back to "Help"
    ''' when the control has no Text or it is empty. The form and control names are passed to
    ''' s3GBCode.ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim helpstr As String
        Try
            helpstr = sender.text

        Catch
            helpstr = "Help"
        End Try
        If helpstr = "" Then helpstr = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, helpstr, Nothing)

    End Sub
    ''' <summary>
    ''' Recurses into children before wiring the parent, so controls nested in panels or tab pages
    ''' get the hover handler as well as their containers.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each ctl As Control In ParentCont.Controls
            If ctl.Controls.Count > 0 Then ItterateControls(ctl)
            Try
                AddHandler ctl.MouseHover, AddressOf DoHelp

            Catch ex As Exception

            End Try
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Runs once on Load, so each control gets a single help handler.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)

    End Sub

End Class
