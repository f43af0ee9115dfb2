' Maintains staff purchasing limits and the links between authorising users and the staff whose
' orders they may authorise. FormStart must run after the parent form is set: it finds the current
' accounting period, then fills the staff grid and the authoriser grid. Selecting a staff row
' fills the edit boxes and recalculates spend totals from the period fields that CalcPeriodNo set.
' Selecting an authoriser row fills the third grid of people that user can authorise. Each add,
' update or remove runs SQL on the parent's OleDb connection and then reloads the affected grids.
Imports ADODB
Public Class frmPOManage

    'Housekeeping declarations
    Public mymum As myPurchasingMenu
    ''' <summary>
    ''' Both menu flags are cleared when the form is disposed.
    ''' </summary>
    Public mymum1 As mySysMenu
    ''' <summary>
    ''' Supplies both connections used here: the ADODB connection for the period lookup and the
    ''' OleDb connection for every other query.
    ''' </summary>
    Public myDad As frmBellerophon
    Public MainForm As System.Windows.Forms.Form
    Public MainForm1 As System.Windows.Forms.Form


    'Private declarations
    Private myCurrentPeriod As Int16 = 0
    Private myPeriodStartDate As Date
    Private myPeriodEndDate As Date
    Private myPeriodYear As String
    Private myPeriodOneStartDate As Date

    ''' <summary>
    ''' Each reset has its own Try, so a missing menu reference or a failure to remove the screen
    ''' entry does not stop the other steps.
    ''' </summary>
    Private Sub frmPOManage_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bPOManagement = False
        Catch ex As Exception
        End Try

        Try
            Call DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try

        Try
            mymum1.bPOManagement1 = False
        Catch ex As Exception
        End Try

    End Sub
#Region "Help"
    ''' <summary>
    ''' Opens help for the control under the mouse, using its Text as the topic title. Controls
    ''' without a readable Text, or with an empty one, fall back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strCtlText As String
        strCtlText = ""
        Try
            ' Late-bound access, so controls that have no Text member throw and take the fallback.
            strCtlText = sender.text
        Catch ex As Exception
            strCtlText = "Help"
        End Try
        If strCtlText = "" Then strCtlText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strCtlText, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, so nested panels and their children all get the hover
    ''' handler. It runs only on Load, so controls added later get none.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim Cont As System.Windows.Forms.Control
        For Each Cont In ParentCont.Controls
            If Cont.Controls.Count > 0 Then Call ItterateControls(Cont)
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ItterateControls(Me)
    End Sub
#End Region
    ''' <summary>
    ''' CalcPeriodNo runs first because filling the staff grid can move the focused row, and the
    ''' credit recalculation that follows reads the period fields.
    ''' </summary>
    Public Sub FormStart()
        Call CalcPeriodNo()
        Call GetStaffPurchasingDetails()
        Call GetAuthStaff()
    End Sub
    ''' <summary>
    ''' The right outer joins keep every s3PURCHASINGPOWER row even when the staff record or
    ''' department is missing; Name and Dept are then null. ID is the purchasing power SYSID, not
    ''' the staff SYSID.
    ''' </summary>
    Private Function ReturnStaffSQL(Optional ByVal bShowUserID As Boolean = True) As String
        Dim mySQL1 As String = ""
        Dim myTemp1 As String = ""

        ' The staff grid needs USERID because the column setup and the credit queries read it. The
        ' lookup in btnAddCanAuthUser_Click passes False, so only ID, Name and the limits appear
        ' there.
        If bShowUserID = True Then myTemp1 = "SF.USERID AS USERID,"

        mySQL1 = "SELECT PURCH.SYSID AS ID, " & myTemp1 & " SF.FORENAME+' '+SF.SURNAME AS Name, PURCH.CREDITLIMIT AS CreditLimit, PURCH.ANNUALSPEND AS AnnualAllow, "
        mySQL1 = mySQL1 & "s3STAFFDEPARTMENTS.DEPARTMENT AS Dept, PURCH.ONSTOP AS OnStop "
        mySQL1 = mySQL1 & "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
        mySQL1 = mySQL1 & "s3STAFF AS SF ON s3STAFFDEPARTMENTS.SYSID = SF.DEPARTMENT RIGHT OUTER JOIN "
        mySQL1 = mySQL1 & "s3PURCHASINGPOWER AS PURCH ON SF.STAFFID = PURCH.STAFFID "
        mySQL1 = mySQL1 & "ORDER BY FORENAME ASC,SURNAME ASC"

        Return mySQL1

    End Function
    ''' <summary>
    ''' Reloads the staff grid from ReturnStaffSQL. If the query fails, the grid is left bound to
    ''' the empty table and an error message is shown.
    ''' </summary>
    Private Sub GetStaffPurchasingDetails()

        Try
            Dim myAdapter1 As OleDb.OleDbDataAdapter
            Dim mySet1 As DataTable = New DataTable("Clear")

            ' Binding an empty table first clears the grid, so stale rows are not left in place if
            ' the fill fails.
            gcStaff.DataSource = mySet1
            Dim myTable1 As DataTable
            Dim mySQL1 As String

            mySQL1 = ReturnStaffSQL(True)
            myAdapter1 = New OleDb.OleDbDataAdapter(mySQL1, myDad.myOleConnection)
            myTable1 = New DataTable("Staff")
            myAdapter1.Fill(myTable1)
            gcStaff.DataSource = myTable1

            'Hide the columns we do not want to see
            gvStaff.Columns.Item("ID").Visible = False
            ' Hiding this column needs the USERID column, which is present only because True is
            ' passed above; without it this line throws and the catch reports a load error.
            gvStaff.Columns.Item("USERID").Visible = False
            gvStaff.Columns.Item("Name").Width = 100
            gvStaff.Columns.Item("AnnualAllow").Width = 80
            gvStaff.Columns.Item("OnStop").Width = 60

        Catch
            Call cMsgBoxOK("Ok", "Error Populating Staff List.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call GetStaffPurchasingDetails()
    End Sub

    Private Sub gvStaff_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvStaff.FocusedRowChanged
        ' Negative handles mean no real data row is focused, so the edit boxes keep their old
        ' values.
        If e.FocusedRowHandle >= 0 Then
            txtName.Text = Convert.ToString(gvStaff.GetRowCellValue(e.FocusedRowHandle, "Name"))
            txtCreditLimit.Text = Convert.ToString(gvStaff.GetRowCellValue(e.FocusedRowHandle, "CreditLimit"))
            txtAnnualAllow.Text = Convert.ToString(gvStaff.GetRowCellValue(e.FocusedRowHandle, "AnnualAllow"))
            ' Only the exact text "Y" ticks the box; "N", null or anything else clears it.
            If Convert.ToString(gvStaff.GetRowCellValue(e.FocusedRowHandle, "OnStop")) = "Y" Then
                chkboxOnStop.Checked = True
            Else
                chkboxOnStop.Checked = False
            End If

            ' USERID and Dept come from the row; an empty USERID produces invalid SQL in
            ' CalcCreditDetails, and that shows its error message.
            Call CalcCreditDetails(Convert.ToString(gvStaff.GetRowCellValue(e.FocusedRowHandle, "USERID")), Convert.ToString(gvStaff.GetRowCellValue(e.FocusedRowHandle, "Dept")))
        End If
    End Sub
    ''' <summary>
    ''' Finds the period containing today and the start of period 1 in the same year, storing both
    ''' in the form fields. It has no Try, so a failure here is raised to the caller of FormStart.
    ''' </summary>
    Private Sub CalcPeriodNo()
        Dim rsPer As Recordset
        Dim DateToUse As Date

        rsPer = New Recordset

        ' Only the date part is used, so today still matches on the last day of a period whose end
        ' date has no time.
        DateToUse = Now.Date

        Dim sSQL As String

        sSQL = "SELECT * FROM s3ACCOUNTPERIODS"
        ' A keyset cursor is opened so RecordCount returns a real count rather than -1.
        rsPer.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
        If rsPer.RecordCount > 0 Then
            'Find the period we are currently in
            While Not rsPer.EOF
                ' Rows without a start date are skipped by this empty branch.
                If rsPer.Fields("pPERIODSTART").Value Is System.DBNull.Value Then
                ElseIf DateToUse >= rsPer.Fields("pPERIODSTART").Value And DateToUse <= rsPer.Fields("pPERIODEND").Value Then
                    ' The first row whose start-to-end range contains today wins; later
                    ' overlapping rows are ignored.
                    myCurrentPeriod = rsPer.Fields("pPERIODNO").Value
                    myPeriodStartDate = rsPer.Fields("pPERIODSTART").Value
                    myPeriodEndDate = rsPer.Fields("pPERIODEND").Value
                    myPeriodYear = rsPer.Fields("pYEAR").Value
                    Exit While
                End If
                rsPer.MoveNext()
            End While
            ' Rewinds for a second pass to find period number 1 of the year just found; its start
            ' date anchors the year-to-date totals.
            rsPer.MoveFirst()
            While Not rsPer.EOF
                If rsPer.Fields("pPERIODSTART").Value Is System.DBNull.Value Then
                ElseIf rsPer.Fields("pYEAR").Value = myPeriodYear And rsPer.Fields("pPERIODNO").Value = 1 Then
                    myPeriodOneStartDate = rsPer.Fields("pPERIODSTART").Value
                    Exit While
                End If
                rsPer.MoveNext()
            End While
        Else
            'Period dates are not set.
        End If

        rsPer.Close()

    End Sub
    ''' <summary>
    ''' Recalculates the spend figures for one staff member from s3POMAIN, counting only authorised
    ''' orders. The year-to-date and period totals count orders the user placed or authorised; the
    ''' department totals join orders to the placer's department. Any error, including an empty or
    ''' non-numeric limit box, ends the whole calculation and shows one message.
    ''' </summary>
    Private Sub CalcCreditDetails(ByVal myUserID As String, ByVal myDept As String)
        'Used to re-calculate the credit details
        Dim myCreditLimit As Decimal
        Dim myAnnualAllow As Decimal
        Dim mySQL As String
        Dim myOLECommand As OleDb.OleDbCommand
        Dim myAvailSpend As Decimal
        Dim myPOSpend As Decimal


        Try
            myOLECommand = New OleDb.OleDbCommand
            myOLECommand.Connection = myDad.myOleConnection

            ' Converting an empty box throws, so the boxes must hold numbers before this runs; the
            ' grid row supplies them.
            myCreditLimit = CType(txtCreditLimit.Text, Decimal)
            myAnnualAllow = CType(txtAnnualAllow.Text, Decimal)

            ' Shows the stored period values so the dates used in the totals below can be checked.
            txtPeriod.Text = myCurrentPeriod
            txtPstart.Text = myPeriodStartDate
            txtpEnd.Text = myPeriodEndDate
            txtpYear.Text = myPeriodYear
            txtPeriod1.Text = myPeriodOneStartDate

            mySQL = "SELECT ISNULL(SUM(pTOTAL), 0) AS TOTAL "
            mySQL = mySQL & "FROM s3POMAIN "
            ' AND binds tighter than OR, so this counts authorised orders since the start of
            ' period 1 where the user either placed or authorised the order. Dates are sent as
            ' month/day/four-digit-year text.
            mySQL = mySQL & "WHERE (pAUTH = 'Y') AND (pORDEREDBY = " & myUserID & ") AND (pDATE >= '" & Format(myPeriodOneStartDate, "MM/dd/yyyy") & "') OR "
            mySQL = mySQL & "(pAUTH = 'Y') AND (pAUTHBY = " & myUserID & ") AND (pDATE >= '" & Format(myPeriodOneStartDate, "MM/dd/yyyy") & "')"

            myOLECommand.CommandText = mySQL

            myAvailSpend = 0
            ' The command has no parameters yet, so only the inline values apply to this query and
            ' the next.
            myAvailSpend = CType(FixNullDbl(myOLECommand.ExecuteScalar), Decimal)
            txtCurrentBal.Text = Format(myAvailSpend, "######,##0.00")


            'Calculate the current periods spend.
            mySQL = "SELECT ISNULL(SUM(pTOTAL), 0) AS TOTAL FROM s3POMAIN WHERE pAUTH='Y' AND pORDEREDBY=" & myUserID
            mySQL = mySQL & " AND pDATE>='" & Format(myPeriodStartDate, "MM/dd/yyyy") & "'"
            mySQL = mySQL & " AND pDATE<='" & Format(myPeriodEndDate, "MM/dd/yyyy") & "'"
            ' Same grouping as above, limited to the current period's start and end dates, both
            ' inclusive.
            mySQL = mySQL & " OR pAUTH='Y' AND pAUTHBY =" & myUserID
            mySQL = mySQL & " AND pDATE>='" & Format(myPeriodStartDate, "MM/dd/yyyy") & "'"
            mySQL = mySQL & " AND pDATE<='" & Format(myPeriodEndDate, "MM/dd/yyyy") & "'"
            myOLECommand.CommandText = mySQL
            myPOSpend = 0
            myPOSpend = CType(FixNullDbl(myOLECommand.ExecuteScalar), Decimal)
            txtPeriodSpend.Text = Format(myPOSpend, "######,##0.00")

            ' Remaining annual allowance, e.g. an allowance of 12000 with 3000 spent so far this
            ' year shows 9000.
            txtAvailSpend.Text = Format(myAnnualAllow - myAvailSpend, "######,##0.00")

            ' Spreads the remaining allowance over the periods left including the current one. For
            ' example, with myNoOfPeriods at 12 and current period 4, 9000 / (12 - 3) = 1000. A
            ' zero divisor throws and is reported by the catch.
            txtAvailPeriodSpend.Text = Format((myAnnualAllow - myAvailSpend) / (myNoOfPeriods - (myCurrentPeriod - 1)), "######,##0.00")


            'We are going to calculate the spend for this users department
            mySQL = "SELECT SUM(pTOTAL) AS myTOTAL "
            mySQL = mySQL & "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
            mySQL = mySQL & "s3STAFF AS STAFF ON s3STAFFDEPARTMENTS.SYSID = STAFF.DEPARTMENT RIGHT OUTER JOIN "
            ' Orders are joined to the department of the staff member who placed them, so orders a
            ' user only authorised do not count toward that user's department here.
            mySQL = mySQL & "s3POMAIN ON STAFF.USERid = s3POMAIN.pORDEREDBY "
            mySQL = mySQL & "WHERE s3POMAIN.pAUTH ='Y' AND s3POMAIN.pDATE >='" & Format(myPeriodOneStartDate, "MM/dd/yyyy") & "' "
            mySQL = mySQL & "AND s3STAFFDEPARTMENTS.DEPARTMENT =?"

            myOLECommand.CommandText = mySQL
            ' OleDb binds "?" by position. This one parameter stays on the command and is reused
            ' by the period query below.
            myOLECommand.Parameters.AddWithValue("?", myDept & "")
            myPOSpend = 0
            myPOSpend = CType(FixNullDbl(myOLECommand.ExecuteScalar), Decimal)
            txtDeptSpend.Text = Format(myPOSpend, "######,##0.00")

            'We are going to calculate the spend for this users department
            'Calculate the current periods spend for the users department
            mySQL = "SELECT SUM(pTOTAL) AS myPTOTAL "
            mySQL = mySQL & "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
            mySQL = mySQL & "s3STAFF AS STAFF ON s3STAFFDEPARTMENTS.SYSID = STAFF.DEPARTMENT RIGHT OUTER JOIN "
            mySQL = mySQL & "s3POMAIN ON STAFF.USERid = s3POMAIN.pORDEREDBY "
            ' The period query adds no new parameter, so its "?" takes the department value added
            ' above.
            mySQL = mySQL & "WHERE s3POMAIN.pAUTH ='Y' AND s3POMAIN.pDATE >='" & Format(myPeriodStartDate, "MM/dd/yyyy") & "'"
            mySQL = mySQL & "AND s3POMAIN.pDATE <='" & Format(myPeriodEndDate, "MM/dd/yyyy") & "' AND s3STAFFDEPARTMENTS.DEPARTMENT =?"
            myOLECommand.CommandText = mySQL
            txtDeptSpendPeriod.Text = Format(FixNullDbl(myOLECommand.ExecuteScalar), "######,##0.00")
        Catch
            Call cMsgBoxOK("Ok", "Error retrieving spending details.", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Makes the focused staff member an authoriser by inserting an s3PURCHASINGAUTH row that pairs
    ''' the member's USERID with the member's own purchasing power ID. That row also makes them
    ''' appear in their own "can authorise" list.
    ''' </summary>
    Private Sub btnAddAuth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAuth.Click
        'We are going to add the user as an authorisation user
        If gvStaff.FocusedRowHandle < 0 Then Exit Sub
        Dim myAlreadyAdded As Boolean
        Dim mySQL As String
        Dim myOLECommand As OleDb.OleDbCommand
        Dim myNewSeed As Long
        Dim myNewID As Long

        myAlreadyAdded = False
        mySQL = ""
        myOLECommand = New OleDb.OleDbCommand
        mySQL = "SELECT TOP 1 SYSID FROM s3PURCHASINGAUTH WHERE pUSERID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID").ToString
        myOLECommand.CommandText = mySQL
        myOLECommand.Connection = myDad.myOleConnection
        ' Any existing row for this USERID counts as already added, whatever its pPOWERID; a
        ' nonzero SYSID shows that a row was found.
        If FixNullInt(myOLECommand.ExecuteScalar) <> 0 Then myAlreadyAdded = True

        If myAlreadyAdded = True Then
            Call cMsgBoxOK("Ok", "The staff member is already added as an authorisation user.", "Error", False, False)
        End If
        If myAlreadyAdded = False Then
            ' A return of 1 is the first button, Yes.
            If cMsgBox("Yes", "No", "Add this staff member as an authorisation user?", "Please Confirm", False, False) = 1 Then
                ' The new key comes from GetNewSeed and becomes the SYSID of the inserted row.
                myNewSeed = GetNewSeed(myDad)
                myNewID = myNewSeed.ToString
                mySQL = "INSERT INTO s3PURCHASINGAUTH "
                mySQL = mySQL & "(SYSID,pUSERID,pPOWERID) VALUES "
                mySQL = mySQL & "(" & myNewID.ToString & ","
                mySQL = mySQL & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID").ToString & ","
                mySQL = mySQL & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "ID").ToString & ")"
                myOLECommand.CommandText = mySQL
                myOLECommand.Connection = myDad.myOleConnection
                Try
                    myOLECommand.ExecuteScalar()
                Catch ex As Exception
                    Call cMsgBoxOK("Ok", "Error adding the staff member as an authorisation user", "Error", False, False)
                End Try
                ' Reloads only the authoriser grid; the staff grid is unchanged by this insert.
                Call GetAuthStaff()
            End If
        End If
    End Sub

    Private Sub txtName_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtName.ButtonClick
        ' Searching with an empty name is skipped; the same check guards the Enter key handler.
        If Trim(txtName.Text) = "" Then Exit Sub
        Call SearchName()
    End Sub

    Private Sub txtName_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.EditValueChanged

    End Sub
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If Trim(txtName.Text) = "" Then Exit Sub
        Call SearchName()
    End Sub
    ''' <summary>
    ''' Opens a lookup of staff whose names contain the typed text, and writes the chosen staff
    ''' SYSID into lblSYSID for btnAddNew_Click.
    ''' </summary>
    Private Sub SearchName()
        Dim mySQL As String
        Dim myTemp1 As String = ""

        If Trim(txtName.Text) <> "" Then
            ' The typed text is passed through CheckString before it is placed in the LIKE
            ' pattern.
            myTemp1 = " AND FORENAME+' '+SURNAME LIKE '%" & CheckString(txtName.Text) & "%' "
        End If


        ' USERID<>0 leaves out staff records without a user ID, so only users with a login can be
        ' given purchasing power.
        mySQL = "SELECT s3STAFF.SYSID AS ID,FORENAME+' '+SURNAME AS Name,s3STAFFDEPARTMENTS.DEPARTMENT AS Dept FROM s3STAFF LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE USERID<>0 " & myTemp1 & "ORDER BY FORENAME ASC,SURNAME ASC"
        lblSYSID.Text = ShowLookupGrid(myDad, mySQL, txtName, "Name", "ID", True)
    End Sub
    ''' <summary>
    ''' Returns True when the staff member chosen in the lookup already has a s3PURCHASINGPOWER row.
    ''' It first maps the staff SYSID in lblSYSID to that member's STAFFID, because power rows are
    ''' keyed by STAFFID.
    ''' </summary>
    Private Function CheckUserAdded() As Boolean
        Dim returnValue As Boolean = False

        Dim mySQL As String
        Dim myOLECommand As OleDb.OleDbCommand

        mySQL = ""
        myOLECommand = New OleDb.OleDbCommand

        Dim myStaffID As String
        myStaffID = GetText("STAFFID", "s3STAFF", "SYSID=" & lblSYSID.Text, myDad)
        mySQL = "SELECT TOP 1 SYSID FROM s3PURCHASINGPOWER WHERE STAFFID=?"
        myOLECommand.Parameters.AddWithValue("?", myStaffID & "")
        myOLECommand.Connection = myDad.myOleConnection
        myOLECommand.CommandText = mySQL
        If FixNullInt(myOLECommand.ExecuteScalar) <> 0 Then returnValue = True

        Return returnValue

    End Function
    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        ' "0" is treated as no staff member chosen from the lookup.
        If lblSYSID.Text = "0" Then Exit Sub
        If CheckUserAdded() = True Then
            Call cMsgBoxOK("Ok", "The staff member you are trying to add has already been added to the list. Please check.", "Information", False, False)
            txtName.Focus()
            txtName.SelectAll()
            Exit Sub
        End If

        If cMsgBox("Yes", "No", "Are you sure you want to Add these New Details?", "Please Confirm", False, False) <> 1 Then Exit Sub

        ' Empty limits are saved as zero rather than left blank.
        If txtCreditLimit.Text = "" Then txtCreditLimit.Text = "0"
        If txtAnnualAllow.Text = "" Then txtAnnualAllow.Text = "0"

        Dim mySQL As String
        Dim myOLECommand As OleDb.OleDbCommand

        mySQL = ""
        myOLECommand = New OleDb.OleDbCommand

        Dim myStopTemp As String = ""

        If chkboxOnStop.Checked = True Then
            myStopTemp = "Y"
        Else
            myStopTemp = "N"
        End If

        Dim myNewSeed As Long
        Dim myNewID As Long

        myNewSeed = GetNewSeed(myDad)
        myNewID = myNewSeed.ToString
        mySQL = "INSERT INTO s3PURCHASINGPOWER "
        mySQL = mySQL & "(SYSID,STAFFID,CREDITLIMIT,ANNUALSPEND,ONSTOP) VALUES "
        ' Positional parameters must be added in the order the "?" marks appear: STAFFID, then
        ' credit limit, then annual allowance. ONSTOP is written inline as 'Y' or 'N'.
        mySQL = mySQL & "(" & myNewID.ToString & ",?,?,?,'"
        myOLECommand.Parameters.AddWithValue("?", GetText("STAFFID", "s3STAFF", "SYSID=" & lblSYSID.Text, myDad) & "")
        myOLECommand.Parameters.AddWithValue("?", txtCreditLimit.Text & "")
        myOLECommand.Parameters.AddWithValue("?", txtAnnualAllow.Text & "")
        mySQL = mySQL & myStopTemp & "')"

        myOLECommand.CommandText = mySQL
        myOLECommand.Connection = myDad.myOleConnection
        Try
            myOLECommand.ExecuteScalar()
        Catch
            Call cMsgBoxOK("Ok", "Error adding the new details.", "Error", False, False)
        End Try

        ' Reloads the grid so the new row appears. A failed insert still reloads after its
        ' message.
        Call GetStaffPurchasingDetails()
    End Sub
    Private Sub txtCreditLimit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCreditLimit.EditValueChanged

    End Sub
    Private Sub txtCreditLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCreditLimit.KeyPress
        ' A True result rejects the key; marking the event handled stops the character from
        ' reaching the box.
        If AllowNumberAnd1DecPoint(e.KeyChar, sender) Then e.Handled = True
    End Sub

    Private Sub txtAnnualAllow_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnnualAllow.EditValueChanged

    End Sub
    Private Sub txtAnnualAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnualAllow.KeyPress
        If AllowNumberAnd1DecPoint(e.KeyChar, sender) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Saves the edit boxes to the purchasing power row of the focused staff row, identified by its
    ''' ID column.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        'Update the details
        If gvStaff.FocusedRowHandle < 0 Then Exit Sub
        If txtCreditLimit.Text = "" Then txtCreditLimit.Text = "0"
        If txtAnnualAllow.Text = "" Then txtAnnualAllow.Text = "0"

        If cMsgBox("Yes", "No", "Are you sure you want to Update these details?", "Please Confirm", False, False) <> 1 Then Exit Sub

        Dim mySQL As String
        Dim myOLECommand As OleDb.OleDbCommand

        myOLECommand = New OleDb.OleDbCommand

        Dim myStopTemp As String

        If chkboxOnStop.Checked = True Then
            myStopTemp = "Y"
        Else
            myStopTemp = "N"
        End If

        mySQL = "UPDATE s3PURCHASINGPOWER SET CREDITLIMIT =?,"
        mySQL = mySQL & "ANNUALSPEND=?,"
        ' Added in the same order as the two "?" marks: credit limit, then annual allowance.
        myOLECommand.Parameters.AddWithValue("?", txtCreditLimit.Text & "")
        myOLECommand.Parameters.AddWithValue("?", txtAnnualAllow.Text & "")
        mySQL = mySQL & "ONSTOP='" & myStopTemp & "' "
        mySQL = mySQL & "WHERE SYSID='" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "ID").ToString & "'"
        myOLECommand.CommandText = mySQL
        myOLECommand.Connection = myDad.myOleConnection
        Try
            myOLECommand.ExecuteScalar()
        Catch
            Call cMsgBoxOK("Ok", "Error updating the details.", "Error", False, False)
        End Try
        ' Reloading rebinds the grid and loses focus, so the row handle is saved and restored.
        ' This relies on the name ordering keeping the row in the same place; restoring focus also
        ' reruns the credit recalculation.
        Dim myInt As Int32
        myInt = gvStaff.FocusedRowHandle
        Call GetStaffPurchasingDetails()
        gvStaff.FocusedRowHandle = myInt
    End Sub


    Private Sub gvStaff_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvStaff.RowStyle
        Try
            ' Rows marked on stop are drawn red with white text; values that cannot be compared,
            ' such as nulls, are ignored by the empty catch.
            If gvStaff.GetRowCellValue(e.RowHandle, "OnStop") = "Y" Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.ForeColor = Color.White
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the focused member's purchasing power and every authorisation link involving them.
    ''' The three deletes run one after another without a transaction, so an error stops the later
    ''' deletes and keeps the earlier ones.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If gvStaff.FocusedRowHandle < 0 Then Exit Sub
        If cMsgBox("Yes", "No", "Removing this staff member will also remove them from the authorisation lists below if added." & Chr(13) & Chr(10) & "Are you sure you want to remove these details?", "Confirm Delete", False, False) <> 1 Then Exit Sub

        Dim myOleCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Try
            Dim mySQL1 As String = ""
            mySQL1 = "DELETE FROM s3PURCHASINGPOWER WHERE SYSID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "ID").ToString
            myOleCommand.CommandText = mySQL1
            myOleCommand.Connection = myDad.myOleConnection
            myOleCommand.ExecuteScalar()

            ' Removes links where this member is the person being authorised.
            mySQL1 = "DELETE FROM s3PURCHASINGAUTH WHERE pPOWERID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "ID").ToString
            myOleCommand.CommandText = mySQL1
            myOleCommand.Connection = myDad.myOleConnection
            myOleCommand.ExecuteScalar()

            ' Removes links where this member is the authoriser.
            mySQL1 = "DELETE FROM s3PURCHASINGAUTH WHERE pUSERID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID").ToString
            myOleCommand.CommandText = mySQL1
            myOleCommand.Connection = myDad.myOleConnection
            myOleCommand.ExecuteScalar()


        Catch ex As Exception
            Call cMsgBoxOK("Ok", "Error removing the details.", "Error", False, False)
        End Try

        Call GetStaffPurchasingDetails()
        Call GetAuthStaff()
    End Sub

    ''' <summary>
    ''' Loads one row per authoriser. The right outer join keeps every s3PURCHASINGAUTH row, and the
    ''' GROUP BY collapses an authoriser's many links into a single row carrying the authoriser's
    ''' own limits.
    ''' </summary>
    Private Sub GetAuthStaff()
        Try
            Dim myAdapter1 As OleDb.OleDbDataAdapter
            Dim mySet1 As DataTable = New DataTable("Clear")

            gcAuthUsers.DataSource = mySet1
            Dim myTable1 As DataTable
            Dim mySQL1 As String = ""

            mySQL1 = "SELECT s3PURCHASINGAUTH.pUSERID AS USERID, AUTHUSERS.FORENAME+' '+ AUTHUSERS.SURNAME AS Name, s3PURCHASINGPOWER.CREDITLIMIT AS CreditLimit, s3PURCHASINGPOWER.ANNUALSPEND AS AnnualAllow, s3STAFFDEPARTMENTS.DEPARTMENT AS Dept FROM s3STAFF AS AUTHUSERS LEFT OUTER JOIN s3STAFFDEPARTMENTS ON AUTHUSERS.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID LEFT OUTER JOIN s3PURCHASINGPOWER ON AUTHUSERS.STAFFID = s3PURCHASINGPOWER.STAFFID RIGHT OUTER JOIN s3PURCHASINGAUTH ON AUTHUSERS.USERid = s3PURCHASINGAUTH.pUSERID GROUP BY AUTHUSERS.FORENAME, AUTHUSERS.SURNAME, s3PURCHASINGAUTH.pUSERID, s3PURCHASINGPOWER.CREDITLIMIT, s3PURCHASINGPOWER.ANNUALSPEND, s3STAFFDEPARTMENTS.DEPARTMENT"
            myAdapter1 = New OleDb.OleDbDataAdapter(mySQL1, myDad.myOleConnection)
            myTable1 = New DataTable("AuthUsers")
            myAdapter1.Fill(myTable1)
            gcAuthUsers.DataSource = myTable1

            'Hide the columns we do not want to see
            gvAuthUsers.Columns.Item("USERID").Visible = False
            gvAuthUsers.Columns.Item("Name").Width = 100
            gvAuthUsers.Columns.Item("AnnualAllow").Width = 80

        Catch
            Call cMsgBoxOK("Ok", "Error populating authorised staff list.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnRefreshAuthUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAuthUsers.Click
        Call GetAuthStaff()
    End Sub

    ''' <summary>
    ''' Deleting by pUSERID removes the authoriser and every link to people they could authorise, as
    ''' the prompt warns.
    ''' </summary>
    Private Sub btnRemoveAuthUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAuthUser.Click
        If gvAuthUsers.FocusedRowHandle < 0 Then Exit Sub
        If cMsgBox("Yes", "No", "Removing this user will also remove all the people they can authorise." & Chr(13) & Chr(10) & "Are you sure you want to do this?", "Please Confirm", False, False) <> 1 Then Exit Sub

        Try
            Dim mySQL1 As String = ""
            Dim myOleCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand
            'Let's remove any auth users with this user
            mySQL1 = "DELETE FROM s3PURCHASINGAUTH WHERE pUSERID=" & gvAuthUsers.GetRowCellValue(gvAuthUsers.FocusedRowHandle, "USERID").ToString
            myOleCommand.CommandText = mySQL1
            myOleCommand.Connection = myDad.myOleConnection
            myOleCommand.ExecuteScalar()
        Catch ex As Exception
            Call cMsgBoxOK("Ok", "Error trying to remove the authorisation user.", "Error", False, False)
        End Try

        Call GetAuthStaff()
    End Sub

    Private Sub gvAuthUsers_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvAuthUsers.FocusedRowChanged
        Call GetWhoICanAuth()
    End Sub

    ''' <summary>
    ''' Fills the third grid with every s3PURCHASINGAUTH link for the focused authoriser, naming the
    ''' person behind each linked purchasing power. Errors are ignored, including the case where no
    ''' authoriser row is focused and the USERID lookup returns nothing, leaving the grid empty.
    ''' </summary>
    Private Sub GetWhoICanAuth()

        Try
            Dim myAdapter1 As OleDb.OleDbDataAdapter
            Dim mySet1 As DataTable = New DataTable("Clear")

            gcCanAuth.DataSource = mySet1
            Dim myTable1 As DataTable
            Dim mySQL1 As String = ""

            ' POWERID is kept, though hidden, because removing a single link needs both USERID and
            ' POWERID.
            mySQL1 = "SELECT s3PURCHASINGAUTH.pUSERID AS USERID, s3PURCHASINGAUTH.pPOWERID AS POWERID, s3STAFF.FORENAME+' '+s3STAFF.SURNAME AS [Name]" & _
                "FROM s3PURCHASINGPOWER LEFT OUTER JOIN s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID RIGHT OUTER JOIN " & _
                "s3PURCHASINGAUTH ON s3PURCHASINGPOWER.SYSID = s3PURCHASINGAUTH.pPOWERID" & _
                " WHERE s3PURCHASINGAUTH.pUSERID = " & gvAuthUsers.GetRowCellValue(gvAuthUsers.FocusedRowHandle, "USERID").ToString

            myAdapter1 = New OleDb.OleDbDataAdapter(mySQL1, myDad.myOleConnection)
            myTable1 = New DataTable("CanAuth")
            myAdapter1.Fill(myTable1)
            gcCanAuth.DataSource = myTable1

            'Hide the columns we do not want to see
            gvCanAuth.Columns.Item("USERID").Visible = False
            gvCanAuth.Columns.Item("POWERID").Visible = False
            gvCanAuth.Columns.Item("Name").Width = 100

            ' The caption names the focused authoriser.
            GroupControl4.Text = gvAuthUsers.GetRowCellValue(gvAuthUsers.FocusedRowHandle, "Name") + " can authorise"
        Catch

        End Try

    End Sub

    Private Sub btnRemoveCanAuthUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCanAuthUser.Click
        If gvCanAuth.FocusedRowHandle < 0 Then Exit Sub
        If cMsgBox("Yes", "No", "Are you sure you want to remove the user?", "Please Confirm", False, False) <> 1 Then Exit Sub

        Try
            Dim mySQL1 As String = ""
            Dim myOleCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand
            ' Deletes one authoriser and power pair only; other links for the same authoriser
            ' remain.
            mySQL1 = "DELETE FROM s3PURCHASINGAUTH WHERE pUSERID=" & gvCanAuth.GetRowCellValue(gvCanAuth.FocusedRowHandle, "USERID").ToString & " AND pPOWERID=" & gvCanAuth.GetRowCellValue(gvCanAuth.FocusedRowHandle, "POWERID").ToString
            myOleCommand.CommandText = mySQL1
            myOleCommand.Connection = myDad.myOleConnection
            myOleCommand.ExecuteScalar()
        Catch ex As Exception
            Call cMsgBoxOK("Ok", "Error removing the user.", "Error", False, False)
        End Try

        Call GetWhoICanAuth()
    End Sub

    ''' <summary>
    ''' Lets the user pick a staff member with purchasing power from a lookup and links that person
    ''' to the focused authoriser, unless the pair already exists.
    ''' </summary>
    Private Sub btnAddCanAuthUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCanAuthUser.Click
        'We are going to add the user as an authorisation user
        If gvAuthUsers.FocusedRowHandle < 0 Then Exit Sub

        Dim mySelectedStaff As Control
        Dim myStaffIDReturned As Long = 0
        ' The lookup needs a control to write the chosen name into; a new unshown control is used
        ' because only the returned ID is wanted.
        mySelectedStaff = New Control
        ' The lookup uses the staff SQL without USERID, so the returned ID is a purchasing power
        ' SYSID, stored as pPOWERID; zero means nothing was chosen.
        myStaffIDReturned = ShowLookupGrid(myDad, ReturnStaffSQL(False), mySelectedStaff, "Name", "ID", False)
        If myStaffIDReturned <> 0 Then
            If CheckCanAuthUserAdded(gvAuthUsers.GetRowCellValue(gvAuthUsers.FocusedRowHandle, "USERID").ToString, myStaffIDReturned.ToString) = False Then
                'Add the user
                Dim mySQL1 As String = ""
                Dim myOleCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand
                mySQL1 = "INSERT INTO s3PURCHASINGAUTH "
                mySQL1 = mySQL1 & "(SYSID,pUSERID,pPOWERID) VALUES ("
                mySQL1 = mySQL1 & GetNewSeed(myDad).ToString & ","
                mySQL1 = mySQL1 & gvAuthUsers.GetRowCellValue(gvAuthUsers.FocusedRowHandle, "USERID").ToString & ","
                mySQL1 = mySQL1 & myStaffIDReturned.ToString & ")"
                myOleCommand.CommandText = mySQL1
                myOleCommand.Connection = myDad.myOleConnection
                Try
                    myOleCommand.ExecuteScalar()
                Catch ex As Exception
                    Call cMsgBoxOK("Ok", "Error adding the staff member to the authorisation user.", "Error", False, False)
                End Try
                Call GetWhoICanAuth()
            Else
                Call cMsgBoxOK("Ok", "The staff member is already assigned to the authorisation user.", "Information", False, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when a link for this exact authoriser and power pair exists; a nonzero SYSID
    ''' shows a row was found.
    ''' </summary>
    Private Function CheckCanAuthUserAdded(ByVal myUserID As String, ByVal myPowerID As String) As Boolean
        Dim returnValue As Boolean = False

        Dim mySQL As String
        Dim myOLECommand As OleDb.OleDbCommand

        mySQL = ""
        myOLECommand = New OleDb.OleDbCommand
        mySQL = "SELECT TOP 1 SYSID FROM s3PURCHASINGAUTH WHERE pUSERID=" & myUserID & " AND pPOWERID=" & myPowerID
        myOLECommand.Connection = myDad.myOleConnection
        myOLECommand.CommandText = mySQL
        If FixNullInt(myOLECommand.ExecuteScalar) <> 0 Then returnValue = True

        Return returnValue

    End Function
    Private Sub frmPOManage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Keeps the two panels of equal width; errors while setting the position are ignored.
            SplitContainerControl2.SplitterPosition = Me.Width / 2
        Catch ex As Exception

        End Try

    End Sub
End Class
