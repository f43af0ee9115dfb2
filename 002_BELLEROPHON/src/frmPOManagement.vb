' Maintains each staff member's purchasing limits and the links that say who may authorise whose
' purchase orders, through three list views backed by s3PURCHASINGPOWER and s3PURCHASINGAUTH.
' FormStart must run after myDad is set. It fills the staff and purchaser lists from one shared
' query, loads the authoriser list, finds the current accounting period into form fields, and
' fills the staff combo together with the parallel arrEMPNAME array. Clicking a staff row copies
' its columns into the edit controls, and CalcCreditDetails then turns those controls and the
' period fields into spend totals. Reads use ADODB recordsets on myDad.myConnection, and writes
' use OleDb commands on myDad.myOleConnection, each followed by a reload of the affected lists.
Partial Public Class frmPOManagement
    ''' <summary>
    ''' Used here only in the Disposed handler, where its bPOManagement flag is cleared when the
    ''' form closes.
    ''' </summary>
    Public mymum As myPurchasingMenu
    ''' <summary>
    ''' Like mymum, only touched on dispose, where bPOManagement1 is cleared.
    ''' </summary>
    Public mymum1 As mySysMenu
    Public MainForm As System.Windows.Forms.Form
    Public MainForm1 As System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies both database connections and is passed to GetNewSeed, DelUserScreen and ShowHelp,
    ''' so it must be assigned before FormStart or any button runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' True while the staff list view has focus. Both numeric KeyPress filters do nothing while it
    ''' is True, and it starts True until the list first loses focus.
    ''' </summary>
    Dim myStaffListFocus As Boolean = True
    ''' <summary>
    ''' Set by CalcPeriodNo from the period row that contains today. It stays 0, and the dates below
    ''' stay at their defaults, when no row matches.
    ''' </summary>
    Dim myCurrentPeriod As Short = 0
    Dim myPeriodStartDate As Date
    Dim myPeriodEndDate As Date
    Dim myPeriodYear As String
    ''' <summary>
    ''' Start date of period 1 in the same year as the current period. It is the lower bound for
    ''' every year-to-date total in CalcCreditDetails.
    ''' </summary>
    Dim myPeriodOneStartDate As Date
    ''' <summary>
    ''' One staff record as loaded by PopStaff, holding the values the combo cannot show but Save
    ''' and SelectedIndexChanged need: department, USERID and STAFFID.
    ''' </summary>
    Private Structure EMPNAME
        Dim SYSID As Long
        Dim FORENAME As String
        Dim SURNAME As String
        Dim DEPT As String
        Dim USERID As Long
        Dim STAFFID As String
    End Structure
    Dim arrEMPNAME() As EMPNAME

    ''' <summary>
    ''' Paints a diagonal gradient from white to the shared colour in s3GBCode over the whole client
    ''' area, but only when s3GBCode.bRemote is False. Otherwise only the base background is drawn.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any error in building or using the brush is ignored, so painting never raises from here.
        On Error Resume Next
        Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not s3GBCode.bRemote Then
            e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        End If
        ' The brush is created and released even when bRemote stops the fill.
        myBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles Load, so the skin is applied once when the form loads, not on
    ''' each activation.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Each cleanup step has its own Try, so a Nothing or failing reference in one step does not
    ''' stop the later steps from running.
    ''' </summary>
    Private Sub frmPOManagement_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            mymum.bPOManagement = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
        Try
            mymum1.bPOManagement1 = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads all form data in order. CalcPeriodNo must have run before any CalcCreditDetails call,
    ''' because that method reads the period fields it sets. PopStaff returns the array that must
    ''' stay aligned with the combo items.
    ''' </summary>
    Public Sub FormStart()
        GetStaffPurchasingDetails(lviewStaffList)
        GetStaffPurchasingDetails(lviewPurchList)
        GetAuthStaff()
        CalcPeriodNo()
        arrEMPNAME = PopStaff(cboxStaff, arrEMPNAME)
    End Sub
    ''' <summary>
    ''' Fills the given list view with one item per s3PURCHASINGPOWER row. The right outer joins
    ''' keep a row even when its staff or department has no match. Column layout: 0 SYSID, 1 full
    ''' name, 2 credit limit, 3 annual spend, 4 USERID, 5 department, 6 ONSTOP. The click handler
    ''' and the add/delete buttons read these indices.
    ''' </summary>
    Private Sub GetStaffPurchasingDetails(ByVal myListView As System.Windows.Forms.ListView)
        Dim intCount As Integer
        Try
            Dim myRecordset As New ADODB.Recordset
            Dim myItem As System.Windows.Forms.ListViewItem
            Dim myFullName As String
            Dim myENLC As Color = Nothing
            Dim mySYSID As Long
            Dim myChoice As Color = Nothing
            Dim myCount As Long
            Dim myQuery As String

            myQuery = "SELECT PURCH.SYSID, PURCH.CREDITLIMIT, PURCH.ANNUALSPEND, PURCH.ONSTOP, "
            myQuery &= "SF.FORENAME, SF.SURNAME, SF.USERID,  s3STAFFDEPARTMENTS.DEPARTMENT "
            myQuery &= "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
            myQuery &= "s3STAFF AS SF ON s3STAFFDEPARTMENTS.SYSID = SF.DEPARTMENT RIGHT OUTER JOIN "
            myQuery &= "s3PURCHASINGPOWER AS PURCH ON SF.STAFFID = PURCH.STAFFID "
            myQuery &= "ORDER BY FORENAME ASC,SURNAME ASC"

            ' A keyset cursor is used so RecordCount gives the real row count that the loop below
            ' depends on.
            myRecordset.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            myCount = myRecordset.RecordCount

            ' Cleared before the loop, so an error part-way through leaves the rows already added
            ' and shows the message below.
            myListView.Items.Clear()
            If myCount > 0 Then
                myRecordset.MoveFirst()
                For intCount = 0 To myCount - 1
                    mySYSID = myRecordset.Fields("SYSID").Value
                    myFullName = myRecordset.Fields("FORENAME").Value & " " & myRecordset.Fields("SURNAME").Value
                    myItem = New System.Windows.Forms.ListViewItem(mySYSID)
                    ' Rows on stop ("Y") are drawn red and every other value green. The raw flag
                    ' is also kept in column 6.
                    If myRecordset.Fields("ONSTOP").Value = "Y" Then
                        myENLC = Color.Red
                    Else
                        myENLC = Color.Green
                    End If
                    myItem.ForeColor = myENLC
                    myItem.SubItems.Add(myFullName)
                    myItem.SubItems.Add(myRecordset.Fields("CREDITLIMIT").Value)
                    myItem.SubItems.Add(myRecordset.Fields("ANNUALSPEND").Value)
                    myItem.SubItems.Add(myRecordset.Fields("USERID").Value)
                    myItem.SubItems.Add(myRecordset.Fields("DEPARTMENT").Value)
                    myItem.SubItems.Add(myRecordset.Fields("ONSTOP").Value)
                    ' Added one at a time in query order, so the list keeps the forename then
                    ' surname ordering.
                    myListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {myItem})
                    myRecordset.MoveNext()
                Next intCount
            End If
            myRecordset.Close()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Staff List.", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Lists each authoriser once. The right join to s3PURCHASINGAUTH keeps every authorisation
    ''' row, and the GROUP BY collapses the many rows an authoriser has (one per purchaser) into
    ''' one. Columns: 0 name, 1 credit limit, 2 annual spend, 3 department, 4 pUSERID.
    ''' GetWhoICanAuth and the remove button read column 4.
    ''' </summary>
    Private Sub GetAuthStaff()
        Try
            Dim myQuery As String = ""
            Dim myRecordset As New ADODB.Recordset
            Dim myItem As System.Windows.Forms.ListViewItem
            Dim myFullName As String
            myQuery = "SELECT AUTHUSERS.FORENAME, AUTHUSERS.SURNAME, s3PURCHASINGAUTH.pUSERID, " & _
                    "s3PURCHASINGPOWER.CREDITLIMIT, s3PURCHASINGPOWER.ANNUALSPEND, s3STAFFDEPARTMENTS.DEPARTMENT " & _
                    "FROM s3STAFF AS AUTHUSERS LEFT OUTER JOIN s3STAFFDEPARTMENTS ON " & _
                    "AUTHUSERS.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID LEFT OUTER JOIN " & _
                    "s3PURCHASINGPOWER ON AUTHUSERS.STAFFID = s3PURCHASINGPOWER.STAFFID RIGHT OUTER JOIN " & _
                    "s3PURCHASINGAUTH ON AUTHUSERS.USERid = s3PURCHASINGAUTH.pUSERID " & _
                    "GROUP BY AUTHUSERS.FORENAME, AUTHUSERS.SURNAME, s3PURCHASINGAUTH.pUSERID, " & _
                    "s3PURCHASINGPOWER.CREDITLIMIT, s3PURCHASINGPOWER.ANNUALSPEND, " & _
                    "s3STAFFDEPARTMENTS.DEPARTMENT"
            myRecordset.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            lviewAuthList.Items.Clear()
            If myRecordset.RecordCount > 0 Then
                myRecordset.MoveFirst()
                While Not myRecordset.EOF
                    myFullName = myRecordset.Fields("FORENAME").Value & " " & myRecordset.Fields("SURNAME").Value
                    myItem = New System.Windows.Forms.ListViewItem(myFullName)
                    myItem.SubItems.Add(myRecordset.Fields("CREDITLIMIT").Value)
                    myItem.SubItems.Add(myRecordset.Fields("ANNUALSPEND").Value)
                    myItem.SubItems.Add(myRecordset.Fields("DEPARTMENT").Value)
                    myItem.SubItems.Add(myRecordset.Fields("pUSERID").Value)
                    lviewAuthList.Items.AddRange(New System.Windows.Forms.ListViewItem() {myItem})
                    myRecordset.MoveNext()
                End While
            End If
            myRecordset.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Authorised Staff List.", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Lists the purchasers the selected authoriser may authorise, filtered on that authoriser's
    ''' pUSERID (column 4 of lviewAuthList). With nothing selected, SelectedItems(0) throws and the
    ''' catch shows the error message. Columns: 0 purchaser name, 1 pUSERID, 2 pPOWERID, which
    ''' btnRemoveCanAuth uses to delete one exact link.
    ''' </summary>
    Private Sub GetWhoICanAuth()
        Try
            Dim myQuery As String = ""
            Dim myRecordset As New ADODB.Recordset
            Dim myItem As System.Windows.Forms.ListViewItem
            Dim myFullName As String
            myQuery = "SELECT s3PURCHASINGAUTH.pUSERID, s3PURCHASINGPOWER.CREDITLIMIT, s3PURCHASINGPOWER.ANNUALSPEND, s3STAFF.FORENAME, s3STAFF.SURNAME, s3PURCHASINGAUTH.SYSID, s3PURCHASINGAUTH.pPOWERID " & _
                        "FROM s3PURCHASINGPOWER LEFT OUTER JOIN s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID RIGHT OUTER JOIN s3PURCHASINGAUTH " & _
                        "ON s3PURCHASINGPOWER.SYSID = s3PURCHASINGAUTH.pPOWERID WHERE s3PURCHASINGAUTH.pUSERID = " & lviewAuthList.SelectedItems(0).SubItems(4).Text
            myRecordset.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            ' The list is only cleared once the query has opened. A failure in building or opening
            ' the query leaves the previous authoriser's rows in place.
            lviewAuthUserList.Items.Clear()
            If myRecordset.RecordCount > 0 Then
                myRecordset.MoveFirst()
                While Not myRecordset.EOF
                    myFullName = myRecordset.Fields("FORENAME").Value & " " & myRecordset.Fields("SURNAME").Value
                    myItem = New System.Windows.Forms.ListViewItem(myFullName)
                    myItem.SubItems.Add(myRecordset.Fields("pUSERID").Value)
                    myItem.SubItems.Add(myRecordset.Fields("pPOWERID").Value)
                    lviewAuthUserList.Items.AddRange(New System.Windows.Forms.ListViewItem() {myItem})
                    myRecordset.MoveNext()
                End While
            End If
            myRecordset.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Can Authorise List.", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Marks every key as handled, so keyboard input in the staff list is swallowed here.
    ''' </summary>
    Private Sub lviewStaffList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lviewStaffList.KeyDown
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Loads the clicked row into the edit controls using the column layout from
    ''' GetStaffPurchasingDetails, then switches to edit mode: Update and Delete on, Save off. It
    ''' assumes a row is selected.
    ''' </summary>
    Private Sub lviewStaffList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewStaffList.Click
        lblSYSID.Text = lviewStaffList.SelectedItems(0).SubItems(0).Text
        cboxStaff.Text = lviewStaffList.SelectedItems(0).SubItems(1).Text
        txtCreditLimit.Text = lviewStaffList.SelectedItems(0).SubItems(2).Text
        txtAnnualAllow.Text = lviewStaffList.SelectedItems(0).SubItems(3).Text
        lblUSERID.Text = lviewStaffList.SelectedItems(0).SubItems(4).Text
        lblDEPT.Text = lviewStaffList.SelectedItems(0).SubItems(5).Text
        If lviewStaffList.SelectedItems(0).SubItems(6).Text = "Y" Then
            chkboxOnStop.CheckState = CheckState.Checked
        Else
            chkboxOnStop.CheckState = CheckState.Unchecked
        End If
        btnUpdate.Enabled = True
        btnSave.Enabled = False
        btnDelete.Enabled = True
        ' Runs last because it reads txtCreditLimit, txtAnnualAllow, lblUSERID and lblDEPT, which
        ' are filled just above.
        CalcCreditDetails()
    End Sub
    ''' <summary>
    ''' Filters typing into the credit limit box: digits, backspace (code 8) and a full stop (code
    ''' 46) are let through. Every other key is dropped by setting Handled.
    ''' </summary>
    Private Sub txtCreditLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCreditLimit.KeyPress
        If Not myStaffListFocus Then
            If Not Char.IsNumber(e.KeyChar) Then
                ' Asc returns an Integer whose string is compared with the numbers, so the test
                ' works on the character code.
                If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                    e.Handled = True
                ElseIf Asc(e.KeyChar).ToString = 46 Then
                    Dim myPos As Integer = InStr(1, txtCreditLimit.Text, ".")
                    ' A second full stop is blocked only when the existing one is past the first
                    ' character. For example, in "12.5" InStr gives 3, so the key is dropped; in
                    ' ".5" it gives 1, so it is not.
                    If myPos > 1 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Disables Update whenever the list gains focus. A following click on a row turns it back on
    ''' through lviewStaffList_Click.
    ''' </summary>
    Private Sub lviewStaffList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewStaffList.GotFocus
        myStaffListFocus = True
        btnUpdate.Enabled = False
    End Sub
    ''' <summary>
    ''' Switches the KeyPress filters back on once the user leaves the list.
    ''' </summary>
    Private Sub lviewStaffList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewStaffList.LostFocus
        myStaffListFocus = False
    End Sub
    ''' <summary>
    ''' Saves the edited limits and on-stop flag to the selected purchasing row, identified by
    ''' lblSYSID. It proceeds only when the confirmation dialog returns 1.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim myPos As Short
        Dim myErr As Boolean = False
        myPos = InStr(1, txtCreditLimit.Text, ".")
        ' Any full stop after the first character counts as an error. For example, "250.00" gives
        ' 4 and is rejected, while "250" gives 0 and passes.
        If myPos > 1 Then
            myErr = True
        End If
        myPos = InStr(1, txtAnnualAllow.Text, ".")
        If myPos > 1 Then
            myErr = True
        End If
        ' Blank boxes become "0" before the confirmation, so the values written and later parsed
        ' are never empty.
        If txtCreditLimit.Text = "" Then
            txtCreditLimit.Text = "0"
        End If
        If txtAnnualAllow.Text = "" Then
            txtAnnualAllow.Text = "0"
        End If
        If Not myErr Then
            Dim myAnswer As Long
            myAnswer = cMsgBox("Yes", "No", "Are you sure you want to Update these values?", "Confirm Update", False, False)
            If myAnswer = 1 Then
                Dim myCommand As New System.Data.OleDb.OleDbCommand
                Dim pPOWER As frmBellerophon = myDad
                Dim myOnStop As String
                Dim myquery As String
                If chkboxOnStop.CheckState = CheckState.Checked Then myOnStop = "Y" Else myOnStop = "N"
                ' OleDb binds ? markers by position, so the four AddWithValue calls below must
                ' stay in the same order as the markers; the names given are not used for
                ' matching.
                myquery = "UPDATE s3PURCHASINGPOWER SET CREDITLIMIT =?,"
                myquery &= "ANNUALSPEND=?,"
                myquery &= "ONSTOP=? "
                myquery &= "WHERE SYSID=?"
                myCommand.CommandText = myquery
                myCommand.Parameters.AddWithValue("CREDITLIMIT", txtCreditLimit.Text)
                myCommand.Parameters.AddWithValue("ANNUALSPEND", txtAnnualAllow.Text)
                myCommand.Parameters.AddWithValue("ONSTOP", myOnStop)
                myCommand.Parameters.AddWithValue("SYSID", lblSYSID.Text)
                myCommand.Connection = pPOWER.myOleConnection
                ' Used only to run the UPDATE; the result is ignored.
                myCommand.ExecuteScalar()
                ' Both list views are reloaded because they show the same query, then the totals
                ' are recalculated from the edited values.
                GetStaffPurchasingDetails(lviewStaffList)
                GetStaffPurchasingDetails(lviewPurchList)
                CalcCreditDetails()
                cMsgBoxOK("Ok", "Staff Member Values updated.", "Update Complete", False, False)
            End If
        Else
            cMsgBoxOK("Ok", "There is an error with one of the values. Please check and re-enter.", "Value Error", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Computes the spend figures for the staff member in lblUSERID, using the limits typed in the
    ''' edit boxes and the period fields from CalcPeriodNo. Non-numeric or empty box text fails the
    ''' Decimal conversion and shows the error message, leaving the later labels unchanged.
    ''' </summary>
    Private Sub CalcCreditDetails()
        Try
            Dim myRecordset As New ADODB.Recordset
            Dim myCreditLimit As Decimal
            Dim myAnnualSpend As Decimal
            Dim myCurrentSpend As Decimal
            Dim myPeriodSpend As Decimal
            Dim myQuery As String

            myCreditLimit = txtCreditLimit.Text
            myAnnualSpend = txtAnnualAllow.Text
            lblPeriod.Text = myCurrentPeriod
            lblPstart.Text = myPeriodStartDate
            lblpEnd.Text = myPeriodEndDate
            lblpYear.Text = myPeriodYear
            lblPeriod1.Text = myPeriodOneStartDate

            myQuery = "SELECT ISNULL(SUM(pTOTAL), 0) AS TOTAL "
            myQuery &= "FROM s3POMAIN "
            ' AND binds tighter than OR, so this matches authorised orders from period 1 onward
            ' that the user either placed or authorised. Both groups repeat pAUTH and the date
            ' test.
            myQuery &= "WHERE (pAUTH = 'Y') AND (pORDEREDBY = " & lblUSERID.Text & ") AND (pDATE >= '" & Format(myPeriodOneStartDate, "MM/dd/yyyy") & "') OR "
            myQuery &= "(pAUTH = 'Y') AND (pAUTHBY = " & lblUSERID.Text & ") AND (pDATE >= '" & Format(myPeriodOneStartDate, "MM/dd/yyyy") & "')"

            myRecordset.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            myCurrentSpend = 0
            ' ISNULL makes TOTAL 0 rather than null when nothing matches, so the single row always
            ' holds a number.
            If myRecordset.RecordCount > 0 Then myCurrentSpend = myRecordset.Fields("TOTAL").Value
            myRecordset.Close()

            lblCurrentBal.Text = Format(myCurrentSpend, "######,##0.00")

            ' Same two-way ordered-by or authorised-by test as above, but bounded to the current
            ' period's start and end dates inclusive.
            myQuery = "SELECT ISNULL(SUM(pTOTAL), 0) AS TOTAL FROM s3POMAIN WHERE pAUTH='Y' AND pORDEREDBY=" & lblUSERID.Text
            myQuery &= " AND pDATE>='" & Format(myPeriodStartDate, "MM/dd/yyyy") & "'"
            myQuery &= " AND pDATE<='" & Format(myPeriodEndDate, "MM/dd/yyyy") & "'"
            myQuery &= " OR pAUTH='Y' AND pAUTHBY =" & lblUSERID.Text
            myQuery &= " AND pDATE>='" & Format(myPeriodStartDate, "MM/dd/yyyy") & "'"
            myQuery &= " AND pDATE<='" & Format(myPeriodEndDate, "MM/dd/yyyy") & "'"
            myRecordset.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            myPeriodSpend = 0
            If myRecordset.RecordCount > 0 Then myPeriodSpend = myRecordset.Fields("TOTAL").Value
            myRecordset.Close()
            lblPeriodSpend.Text = Format(myPeriodSpend, "######,##0.00")

            ' Available spend is the annual allowance less year-to-date spend. For example, 12000
            ' allowance, 3000 spent, 12 periods, current period 4: 9000 available, and per period
            ' 9000 / (12 - 3) = 1000.00. When myCurrentPeriod is 0 the divisor becomes
            ' myNoOfPeriods + 1.
            lblAvailSpend.Text = Format(myAnnualSpend - myCurrentSpend, "######,##0.00")
            'take away current period no. from period no. to calc. a remainder
            'then add 1 so...same period, remainder = 1 (one period left to spend in)
            lblAvailPeriodSpend.Text = Format((myAnnualSpend - myCurrentSpend) / (s3GBCode.myNoOfPeriods - (myCurrentPeriod - 1)), "######,##0.00")
            '-----Dept. Calculations----
            myQuery = "SELECT SUM(pTOTAL) AS myTOTAL "
            ' Department totals follow each order to its orderer's department, so only pORDEREDBY
            ' counts here, unlike the personal totals above, which also count pAUTHBY.
            myQuery &= "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
            myQuery &= "s3STAFF AS STAFF ON s3STAFFDEPARTMENTS.SYSID = STAFF.DEPARTMENT RIGHT OUTER JOIN "
            myQuery &= "s3POMAIN ON STAFF.USERid = s3POMAIN.pORDEREDBY "
            myQuery &= "WHERE s3POMAIN.pAUTH ='Y' AND s3POMAIN.pDATE >='" & Format(myPeriodOneStartDate, "MM/dd/yyyy") & "' "
            myQuery &= "AND s3STAFFDEPARTMENTS.DEPARTMENT = ?"
            Dim myDeptCommand As New System.Data.OleDb.OleDbCommand
            myDeptCommand.CommandText = myQuery
            ' The department text is bound as the one positional parameter for the ? at the end of
            ' the query.
            myDeptCommand.Parameters.AddWithValue("DEPARTMENT", lblDEPT.Text)
            myDeptCommand.Connection = myDad.myOleConnection
            Dim myDeptTotal As Object = myDeptCommand.ExecuteScalar()
            ' SUM without ISNULL yields null when no orders match, so both Nothing and DBNull are
            ' shown as 0.00.
            If myDeptTotal Is Nothing OrElse myDeptTotal Is DBNull.Value Then
                lblDeptSpend.Text = "0.00"
            Else
                lblDeptSpend.Text = Format(myDeptTotal, "######,##0.00")
            End If

            myQuery = "SELECT SUM(pTOTAL) AS myPTOTAL "
            myQuery &= "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
            myQuery &= "s3STAFF AS STAFF ON s3STAFFDEPARTMENTS.SYSID = STAFF.DEPARTMENT RIGHT OUTER JOIN "
            myQuery &= "s3POMAIN ON STAFF.USERid = s3POMAIN.pORDEREDBY "
            ' Department spend limited to the current period, using the same start and end dates
            ' as the personal period total.
            myQuery &= "WHERE s3POMAIN.pAUTH ='Y' AND s3POMAIN.pDATE >='" & Format(myPeriodStartDate, "MM/dd/yyyy") & "'"
            myQuery &= "AND s3POMAIN.pDATE <='" & Format(myPeriodEndDate, "MM/dd/yyyy") & "' AND s3STAFFDEPARTMENTS.DEPARTMENT = ?"
            Dim myDeptPeriodCommand As New System.Data.OleDb.OleDbCommand
            myDeptPeriodCommand.CommandText = myQuery
            myDeptPeriodCommand.Parameters.AddWithValue("DEPARTMENT", lblDEPT.Text)
            myDeptPeriodCommand.Connection = myDad.myOleConnection
            Dim myDeptPeriodTotal As Object = myDeptPeriodCommand.ExecuteScalar()

            ' Same empty-result handling as the year-to-date department figure.
            If myDeptPeriodTotal Is Nothing OrElse myDeptPeriodTotal Is DBNull.Value Then
                lblDeptSpendPeriod.Text = "0.00"
            Else
                lblDeptSpendPeriod.Text = Format(myDeptPeriodTotal, "######,##0.00")
            End If

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Retrieving Credit Limit.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Scans every accounting period row to find the one whose start and end dates include today,
    ''' and stores its number, dates and year. A second pass then finds period 1 of that year. Rows
    ''' with a null start are skipped in both passes. If periods overlap, the last matching row read
    ''' wins. There is no Try here, so errors reach the caller.
    ''' </summary>
    Private Sub CalcPeriodNo()
        Dim I As Integer
        Dim myRecordset As New ADODB.Recordset
        ' Dropping the time of day keeps a date equal to pPERIODEND inside the period.
        Dim myDate As Date = Now.Date
        Dim myQuery As String = "SELECT * FROM s3ACCOUNTPERIODS"
        myRecordset.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRecordset.RecordCount > 0 Then
            For I = 1 To myRecordset.RecordCount
                If myRecordset.Fields("pPERIODSTART").Value Is DBNull.Value Then
                ElseIf myDate >= myRecordset.Fields("pPERIODSTART").Value And myDate <= myRecordset.Fields("pPERIODEND").Value Then
                    myCurrentPeriod = myRecordset.Fields("pPERIODNO").Value
                    myPeriodStartDate = myRecordset.Fields("pPERIODSTART").Value
                    myPeriodEndDate = myRecordset.Fields("pPERIODEND").Value
                    myPeriodYear = myRecordset.Fields("pYEAR").Value
                End If
                myRecordset.MoveNext()
            Next
            'Get start of financial year
            myRecordset.MoveFirst()
            For I = 1 To myRecordset.RecordCount
                If myRecordset.Fields("pPERIODSTART").Value Is DBNull.Value Then
                ElseIf myRecordset.Fields("pYEAR").Value = myPeriodYear And myRecordset.Fields("pPERIODNO").Value = 1 Then
                    myPeriodOneStartDate = myRecordset.Fields("pPERIODSTART").Value
                End If
                myRecordset.MoveNext()
            Next
        End If
        myRecordset.Close()
    End Sub
    ''' <summary>
    ''' Same key filter as txtCreditLimit_KeyPress: digits, backspace and one full stop, active only
    ''' while the staff list is not focused.
    ''' </summary>
    Private Sub txtAnnualAllow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnnualAllow.KeyPress
        If Not myStaffListFocus Then
            If Not Char.IsNumber(e.KeyChar) Then
                If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                    e.Handled = True
                ElseIf Asc(e.KeyChar).ToString = 46 Then
                    Dim myPos As Integer = InStr(1, txtAnnualAllow.Text, ".")
                    If myPos > 1 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub
    Private Function PopStaff(ByVal myCombo As ComboBox, ByRef myArr() As EMPNAME) As Array
        Dim myRecordset As New ADODB.Recordset
        Dim myQuery As String
        Dim myCount As Long
        Dim I As Integer
        myQuery = "SELECT s3STAFF.SYSID,FORENAME,SURNAME,USERID,STAFFID,s3STAFFDEPARTMENTS.DEPARTMENT FROM s3STAFF LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE USERID<>0 ORDER BY FORENAME ASC,SURNAME ASC"
        myRecordset.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' The cursor is positioned before the count is read; the count then decides whether any
        ' rows are copied.
        myRecordset.MoveFirst()
        myCount = myRecordset.RecordCount
        ' The combo is emptied even when no rows come back, in which case myArr keeps its earlier
        ' contents.
        myCombo.Items.Clear()
        If myCount > 0 Then
            ' ReDim with the count gives count + 1 elements; the last one is never filled.
            ReDim myArr(myCount)
            For I = 0 To myCount - 1
                myArr(I).SYSID = myRecordset.Fields("SYSID").Value
                myArr(I).FORENAME = myRecordset.Fields("FORENAME").Value
                myArr(I).SURNAME = myRecordset.Fields("SURNAME").Value
                myArr(I).DEPT = myRecordset.Fields("DEPARTMENT").Value
                myArr(I).USERID = myRecordset.Fields("USERID").Value
                myArr(I).STAFFID = myRecordset.Fields("STAFFID").Value
                myCombo.Items.Add(myArr(I).FORENAME & " " & myArr(I).SURNAME)
                myRecordset.MoveNext()
            Next
        End If
        myRecordset.Close()
        Return myArr
    End Function
    ''' <summary>
    ''' The combo and array are reloaded each time the list opens, so they stay in step with the
    ''' current staff table.
    ''' </summary>
    Private Sub cboxStaff_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxStaff.DropDown
        arrEMPNAME = PopStaff(cboxStaff, arrEMPNAME)
    End Sub
    ''' <summary>
    ''' Each key release is passed with the combo to AutoComplete.
    ''' </summary>
    Private Sub cboxStaff_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxStaff.KeyUp
        AutoComplete(cboxStaff, e)
    End Sub
    ''' <summary>
    ''' Picking a name from the combo switches to new-record mode: Save on, Update and Delete off.
    ''' The limit boxes are cleared and the department and USERID are copied from the array element
    ''' at the same index.
    ''' </summary>
    Private Sub cboxStaff_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxStaff.SelectedIndexChanged
        btnUpdate.Enabled = False
        btnSave.Enabled = True
        btnDelete.Enabled = False
        lblDEPT.Text = arrEMPNAME(cboxStaff.SelectedIndex).DEPT
        txtCreditLimit.Text = ""
        txtAnnualAllow.Text = ""
        lblUSERID.Text = arrEMPNAME(cboxStaff.SelectedIndex).USERID
    End Sub
    ''' <summary>
    ''' Creates a purchasing row for the staff member chosen in the combo. It refuses a USERID that
    ''' already has a purchasing row before it checks the entered values, then asks for confirmation
    ''' and proceeds on a result of 1.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim myPos As Short
        Dim myErr As Boolean = False
        ' Same full-stop rule as btnUpdate_Click: a full stop after the first character marks the
        ' input as an error.
        myPos = InStr(1, txtCreditLimit.Text, ".")
        If myPos > 1 Then
            myErr = True
        End If
        myPos = InStr(1, txtAnnualAllow.Text, ".")
        If myPos > 1 Then
            myErr = True
        End If
        If txtCreditLimit.Text = "" Then
            txtCreditLimit.Text = "0"
        End If
        If txtAnnualAllow.Text = "" Then
            txtAnnualAllow.Text = "0"
        End If
        Dim myRecordset As New ADODB.Recordset
        Dim myQuery As String
        myQuery = "SELECT STAFF.USERid AS USERID FROM s3PURCHASINGPOWER PURCH "
        myQuery &= "LEFT OUTER JOIN s3STAFF STAFF ON PURCH.STAFFID = STAFF.STAFFID "
        ' Joins purchasing rows to staff so the duplicate test is made on USERID, the value in
        ' lblUSERID.
        myQuery &= "WHERE USERID=" & lblUSERID.Text
        myRecordset.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRecordset.RecordCount > 0 Then
            cMsgBoxOK("Ok", "The staff name you are trying to Save already exists and cannot be added.", "Error", False, False)
            Exit Sub
        End If
        If Not myErr Then
            Dim myAnswer As Long
            myAnswer = cMsgBox("Yes", "No", "Are you sure you want to Save these New Details?", "Confirm Save", False, False)
            If myAnswer = 1 Then
                Dim myCommand As New System.Data.OleDb.OleDbCommand
                Dim pPOWER As frmBellerophon = myDad
                Dim myOnStop As String
                Dim myInsertQuery As String
                Dim lngNewSeed As Long
                Dim lngNewSYSID As Long
                If chkboxOnStop.CheckState = CheckState.Checked Then myOnStop = "Y" Else myOnStop = "N"
                ' SYSID comes from GetNewSeed and is written into the SQL text. The other four
                ' values are positional parameters in the same order as the ? markers.
                lngNewSeed = GetNewSeed(myDad)
                lngNewSYSID = lngNewSeed.ToString()
                myInsertQuery = "INSERT INTO s3PURCHASINGPOWER "
                myInsertQuery &= "(SYSID,STAFFID,CREDITLIMIT,ANNUALSPEND,ONSTOP) VALUES "
                myInsertQuery &= "(" & lngNewSYSID.ToString() & ","
                myInsertQuery &= "?,"
                myInsertQuery &= "?,"
                myInsertQuery &= "?,"
                myInsertQuery &= "?)"
                myCommand.CommandText = myInsertQuery
                ' STAFFID comes from the array element matching the combo's selected index, which
                ' is why the array must stay aligned with the combo items.
                myCommand.Parameters.AddWithValue("STAFFID", arrEMPNAME(cboxStaff.SelectedIndex).STAFFID)
                myCommand.Parameters.AddWithValue("CREDITLIMIT", txtCreditLimit.Text)
                myCommand.Parameters.AddWithValue("ANNUALSPEND", txtAnnualAllow.Text)
                myCommand.Parameters.AddWithValue("ONSTOP", myOnStop)
                myCommand.Connection = pPOWER.myOleConnection
                myCommand.ExecuteScalar()
                GetStaffPurchasingDetails(lviewStaffList)
                GetStaffPurchasingDetails(lviewPurchList)
                ' Totals are recalculated before the edit fields are cleared, so they reflect the
                ' values just saved.
                CalcCreditDetails()
                cboxStaff.Text = ""
                lblDEPT.Text = ""
                txtCreditLimit.Text = ""
                txtAnnualAllow.Text = ""
                btnUpdate.Enabled = False
                btnSave.Enabled = False
                cMsgBoxOK("Ok", "Staff Member Details Saved.", "Save Complete", False, False)
            End If
        Else
            cMsgBoxOK("Ok", "There is an error with one of the values. Please check and re-enter.", "Value Error", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Removes the selected purchasing row together with every authorisation link that involves it.
    ''' It only acts when a staff row is selected and the dialog returns 1.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lviewStaffList.SelectedItems.Count > 0 Then
            If cMsgBox("Yes", "No", "Deleting this User will also delete them from the Authorisation lists below. Are you sure you want to Delete these Details?", "Confirm Delete", False, False) = 1 Then
                Dim myCommand As New System.Data.OleDb.OleDbCommand
                Dim pPOWER As frmBellerophon = myDad
                Dim myQuery As String
                ' First delete: the purchasing row itself, by the SYSID shown in lblSYSID.
                myQuery = "DELETE FROM s3PURCHASINGPOWER WHERE SYSID=" & lblSYSID.Text
                myCommand.CommandText = myQuery
                myCommand.Connection = pPOWER.myOleConnection
                myCommand.ExecuteScalar()
                ' Second delete: links that let anyone authorise this purchasing row, which is the
                ' pPOWERID side.
                myQuery = "DELETE FROM s3PURCHASINGAUTH WHERE pPOWERID=" & lblSYSID.Text
                myCommand.CommandText = myQuery
                myCommand.Connection = pPOWER.myOleConnection
                myCommand.ExecuteScalar()
                ' Third delete: links where this staff member is the authoriser, using the USERID
                ' in column 4 of the selected staff row.
                myQuery = "DELETE FROM s3PURCHASINGAUTH WHERE pUSERID=" & lviewStaffList.SelectedItems(0).SubItems(4).Text
                myCommand.CommandText = myQuery
                myCommand.Connection = pPOWER.myOleConnection
                myCommand.ExecuteScalar()
                GetStaffPurchasingDetails(lviewStaffList)
                GetStaffPurchasingDetails(lviewPurchList)
                ' The who-can-authorise list is cleared rather than reloaded, since its authoriser
                ' may no longer exist.
                lviewAuthUserList.Items.Clear()
                GetAuthStaff()
                lblCurrentBal.Text = ""
                lblPeriodSpend.Text = ""
                lblAvailSpend.Text = ""
                lblAvailPeriodSpend.Text = ""
                lblDeptSpend.Text = ""
                lblDeptSpendPeriod.Text = ""
                cboxStaff.Text = ""
                lblDEPT.Text = ""
                txtCreditLimit.Text = ""
                txtAnnualAllow.Text = ""
                btnUpdate.Enabled = False
                btnSave.Enabled = False
                btnDelete.Enabled = False
                cMsgBoxOK("Ok", "Staff Details Deleted.", "Delete Complete", False, False)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reloads both purchaser lists from the same query; the edit controls are left as they are.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetStaffPurchasingDetails(lviewStaffList)
        GetStaffPurchasingDetails(lviewPurchList)

    End Sub
    ''' <summary>
    ''' Makes the selected staff member an authoriser by inserting a link with pUSERID set to their
    ''' USERID (column 4) and pPOWERID set to their own purchasing SYSID (column 0). That link is
    ''' what makes them appear in lviewAuthList.
    ''' </summary>
    Private Sub btnAddAuth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAuth.Click
        If lviewStaffList.SelectedItems.Count > 0 Then
            Dim myExists As Boolean = False
            Dim myAnswer As Long
            ' Any existing link with this pUSERID means the person is already an authoriser, so no
            ' second row is added.
            myExists = DoCheck("s3PURCHASINGAUTH", "pUSERID", lviewStaffList.SelectedItems(0).SubItems(4).Text)
            If myExists Then
                cMsgBoxOK("Ok", "This User is already added as an Authorisation User.", "Error", False, False)
            End If
            If Not myExists Then
                myAnswer = cMsgBox("Yes", "No", "Add this User as an Ausorisation User?", "Please Confirm", False, False)
                If myAnswer = 1 Then
                    ' Errors from the new seed, the insert or the reload are caught together, and
                    ' the message is shown in place of the success message.
                    Try
                        Dim myCommand As New System.Data.OleDb.OleDbCommand
                        Dim pPOWER As frmBellerophon = myDad
                        Dim myQuery As String
                        Dim lngNewSeed As Long
                        Dim lngNewSYSID As Long
                        lngNewSeed = GetNewSeed(myDad)
                        lngNewSYSID = lngNewSeed.ToString()
                        myQuery = "INSERT INTO s3PURCHASINGAUTH "
                        myQuery &= "(SYSID,pUSERID,pPOWERID) VALUES "
                        myQuery &= "(" & lngNewSYSID.ToString() & ","
                        myQuery &= lviewStaffList.SelectedItems(0).SubItems(4).Text & ","
                        myQuery &= lviewStaffList.SelectedItems(0).SubItems(0).Text & ")"
                        myCommand.CommandText = myQuery
                        myCommand.Connection = pPOWER.myOleConnection
                        myCommand.ExecuteScalar()
                        GetAuthStaff()
                        cMsgBoxOK("Ok", "The User was Added.", "Success", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was a problem trying to Add the User.", "Error", False, False)
                    End Try
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Returns True when at least one row in myTable has myField equal to myValue. The value is
    ''' placed into the SQL text as given, so callers can append further conditions to it, as
    ''' btnAddUsertoAuth_Click does.
    ''' </summary>
    Private Function DoCheck(ByVal myTable As String, ByVal myField As String, ByVal myValue As String) As Boolean
        Dim myQuery As String = ""
        Dim myRecordset As New ADODB.Recordset
        DoCheck = False
        myQuery = "SELECT * FROM " & myTable & " WHERE " & myField & "=" & myValue
        myRecordset.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRecordset.RecordCount > 0 Then DoCheck = True
        myRecordset.Close()
    End Function

    ''' <summary>
    ''' Reloads only the authoriser list; the who-can-authorise list keeps its current rows.
    ''' </summary>
    Private Sub btnRefreshAuth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAuth.Click
        GetAuthStaff()
    End Sub
    ''' <summary>
    ''' Lets the selected authoriser authorise the selected purchaser by inserting a
    ''' pUSERID/pPOWERID pair. It needs a selection in both lists.
    ''' </summary>
    Private Sub btnAddUsertoAuth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUsertoAuth.Click
        If lviewPurchList.SelectedItems.Count > 0 And lviewAuthList.SelectedItems.Count > 0 Then
            Dim myExists As Boolean = False
            Dim myAnswer As Long
            ' The pPOWERID value is followed by an extra pUSERID condition, so the check matches
            ' only this exact authoriser and purchaser pair.
            myExists = DoCheck("s3PURCHASINGAUTH", "pPOWERID", lviewPurchList.SelectedItems(0).SubItems(0).Text & " AND pUSERID=" & lviewAuthList.SelectedItems(0).SubItems(4).Text)
            If myExists Then
                cMsgBoxOK("Ok", lviewAuthList.SelectedItems(0).SubItems(0).Text & " can already Authorise " & lviewPurchList.SelectedItems(0).SubItems(1).Text & ".", "Error", False, False)
            End If
            If Not myExists Then
                myAnswer = cMsgBox("Yes", "No", lviewAuthList.SelectedItems(0).SubItems(0).Text & " to also Authorise " & lviewPurchList.SelectedItems(0).SubItems(1).Text & "?", "Please Confirm", False, False)
                If myAnswer = 1 Then
                    Try
                        Dim myCommand As New System.Data.OleDb.OleDbCommand
                        Dim pPOWER As frmBellerophon = myDad
                        Dim myQuery As String
                        Dim lngNewSeed As Long
                        Dim lngNewSYSID As Long
                        lngNewSeed = GetNewSeed(myDad)
                        lngNewSYSID = lngNewSeed.ToString()
                        myQuery = "INSERT INTO s3PURCHASINGAUTH "
                        myQuery &= "(SYSID,pUSERID,pPOWERID) VALUES "
                        myQuery &= "(" & lngNewSYSID.ToString() & ","
                        myQuery &= lviewAuthList.SelectedItems(0).SubItems(4).Text & ","
                        myQuery &= lviewPurchList.SelectedItems(0).SubItems(0).Text & ")"
                        myCommand.CommandText = myQuery
                        myCommand.Connection = pPOWER.myOleConnection
                        myCommand.ExecuteScalar()
                        ' Reloads the links of the authoriser still selected in lviewAuthList, so
                        ' the new purchaser appears at once.
                        GetWhoICanAuth()
                        cMsgBoxOK("Ok", "The User was Added.", "Success", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was a problem trying to Add the User.", "Error", False, False)
                    End Try
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Fires on both select and deselect, so the reload only happens when an item is actually
    ''' selected.
    ''' </summary>
    Private Sub lviewAuthList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewAuthList.SelectedIndexChanged
        If lviewAuthList.SelectedItems.Count > 0 Then
            GetWhoICanAuth()
        End If
    End Sub

    ''' <summary>
    ''' Deletes every link for each ticked authoriser, using the pUSERID in column 4. That removes
    ''' them from lviewAuthList after the reload. Ticks are read, not the selection.
    ''' </summary>
    Private Sub btnRemoveAuthUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAuthUser.Click
        If lviewAuthList.CheckedItems.Count > 0 Then
            Dim I As Short = 0
            If cMsgBox("Yes", "No", "Removing this User will also Remove all the people they can Authorise. Are you sure you want to do this?", "Confirm Remove", False, False) = 1 Then
                For I = 0 To lviewAuthList.Items.Count - 1
                    If lviewAuthList.Items(I).Checked Then
                        ' Each delete has its own Try, so one failure shows a message and the loop
                        ' carries on with the remaining ticked rows. The final success message is
                        ' shown either way.
                        Try
                            Dim myCommand As New System.Data.OleDb.OleDbCommand
                            Dim pPOWER As frmBellerophon = myDad
                            Dim myQuery As String
                            myQuery = "DELETE FROM s3PURCHASINGAUTH WHERE pUSERID=" & lviewAuthList.Items(I).SubItems(4).Text
                            myCommand.CommandText = myQuery
                            myCommand.Connection = pPOWER.myOleConnection
                            myCommand.ExecuteScalar()
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "There was a problem trying to Remove the User.", "Error", False, False)
                        End Try
                    End If
                Next I
                lviewAuthUserList.Items.Clear()
                GetAuthStaff()
                cMsgBoxOK("Ok", "Ticked Users were Removed.", "Success", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes only the exact authoriser and purchaser link for each ticked row, taken from columns
    ''' 1 and 2 of lviewAuthUserList, then reloads that list for the selected authoriser.
    ''' </summary>
    Private Sub btnRemoveCanAuth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCanAuth.Click
        If lviewAuthUserList.CheckedItems.Count > 0 Then
            Dim I As Short = 0
            If cMsgBox("Yes", "No", "Are you sure you want to Remove the User?", "Confirm Remove", False, False) = 1 Then
                For I = 0 To lviewAuthUserList.Items.Count - 1
                    If lviewAuthUserList.Items(I).Checked Then
                        Try
                            Dim myCommand As New System.Data.OleDb.OleDbCommand
                            Dim pPOWER As frmBellerophon = myDad
                            Dim myQuery As String
                            myQuery = "DELETE FROM s3PURCHASINGAUTH WHERE pUSERID=" & lviewAuthUserList.Items(I).SubItems(1).Text & " AND pPOWERID=" & lviewAuthUserList.Items(I).SubItems(2).Text
                            myCommand.CommandText = myQuery
                            myCommand.Connection = pPOWER.myOleConnection
                            myCommand.ExecuteScalar()
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "There was a problem trying to Remove the User.", "Error", False, False)
                        End Try
                    End If
                Next I
                GetWhoICanAuth()
                cMsgBoxOK("Ok", "Ticked Users were Removed.", "Success", False, False)
            End If
        End If
    End Sub

    Private Sub lviewStaffList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewStaffList.SelectedIndexChanged

    End Sub

#Region " Help "
    ''' <summary>
    ''' Shows help for the hovered control, with its Text as the topic. The text is read late-bound,
    ''' so a sender without a Text member, or with empty text, falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim myTag As String
        Try
            myTag = sender.text
        Catch
            myTag = "Help"
        End Try

        If myTag = "" Then myTag = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myTag, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to the MouseHover of every control at
    ''' every level. Each call adds handlers again, so running it twice would show help twice per
    ''' hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        For Each Ctrl As System.Windows.Forms.Control In ParentCont.Controls
            If Ctrl.Controls.Count > 0 Then
                ItterateControls(Ctrl)
            End If
            Try
                AddHandler Ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A second Load handler beside frmBlank_Activated, so both the skin and the help handlers are
    ''' set up when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

#End Region
End Class
