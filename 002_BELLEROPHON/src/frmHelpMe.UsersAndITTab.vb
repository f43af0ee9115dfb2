' Supports the users and IT side of the help form. It picks a recent live or held order for the
' chosen customer, loads request types and saves the show-help preference. It lists users whose
' latest movement is a login and forces ticked ones out, and builds the IT request inputs for a
' department from the help-desk tables. Reads go through ADODB recordsets on myDad.myConnection
' and writes through OleDb commands on myDad.myOleConnection. Several lists are paired by
' position, such as cboxReqType with cboxReqTypeID and lvUsers subitems with btnReset_Click, so
' fill order matters.
Imports ADODB
Imports DevExpress.XtraEditors

Partial Public Class frmHelpMe
    Inherits System.Windows.Forms.Form

#Region "ARRAYS AND DATABLOCKS AND LITERALS"

#End Region

#Region "STRING VARIABLES"

#End Region

    ''' <summary>
    ''' Shows the customer's orders from the last twelve months that are live or on hold, newest
    ''' first, in a picker. The order number of the chosen row is written back to txtOrderNo, and
    ''' its customer reference is copied too when txtCustRef is empty.
    ''' </summary>
    Private Sub btnLUOrdNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUOrdNo.Click
        Dim lvFields As ListView
        Dim sWhereCust As String
        Dim lvSelect As ListView
        Dim s1 As String
        Dim i As Integer

        ' Either id may be set. The query matches a customer whose SYSID equals iCustNo or
        ' iCustName, so one non-zero value is enough to run it.
        If Not iCustNo = 0 Or Not iCustName = 0 Then
            Cursor.Current = Cursors.WaitCursor
            Dim sCriteria As String = ""

            s1 = ""
            sWhereCust = ""

            ' Typed text becomes a prefix match, so entering 12 finds orders 12, 120 and 1234.
            ' Single quotes are doubled so the text stays inside the SQL literal.
            If Not Trim(txtOrderNo.Text) = "" Then
                sWhereCust = " AND s3ORDERS.SYSID LIKE '" & Replace(txtOrderNo.Text, "'", "''") & "%'"
            End If

            ' The date cutoff is written month first (MM/dd/yyyy), exactly twelve months before
            ' the current time.
            sCriteria = "SELECT s3ORDERS.SYSID AS ORDERNO, s3ORDERS.ORDDATE, s3SALESOUTLETS.NAME AS OUTLET, " _
                        & "s3CUSTOMER.NAME, s3ORDERINFO.sCUSTREF " _
                        & "FROM s3ORDERINFO RIGHT OUTER JOIN s3ORDERS ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID " _
                        & "LEFT OUTER JOIN s3SALESOUTLETS RIGHT OUTER JOIN s3CUSTOMER ON s3SALESOUTLETS.SYSID = s3CUSTOMER.RETAILOUTLET " _
                        & "ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID " _
                        & "WHERE (s3CUSTOMER.SYSID=" & iCustNo.ToString & " OR s3CUSTOMER.SYSID=" & iCustName.ToString & ") " _
                        & "AND s3ORDERS.ORDDATE>='" & Format(Now.AddMonths(-12), "MM/dd/yyyy") & "' " _
                        & "AND (s3ORDERS.ORDSTATUS=" & s3GBCode.cnstLIVEORDER & " OR s3ORDERS.ORDSTATUS=" & s3GBCode.cnstHOLDORDER & ") " _
                        & sWhereCust & " ORDER BY s3ORDERS.ORDDATE DESC"

            s1 = sCriteria

            ' The code below reads SubItems(0) as the order number and SubItems(4) as the customer
            ' reference, matching the SELECT column order. Adding or moving a column here or in
            ' the query must keep those indexes in step.
            lvFields = New ListView
            lvFields.Columns.Add("Order No", 15, HorizontalAlignment.Left)
            lvFields.Columns.Add("Order Date", 20, HorizontalAlignment.Left)
            lvFields.Columns.Add("Outlet", 15, HorizontalAlignment.Left)
            lvFields.Columns.Add("Customer", 25, HorizontalAlignment.Left)
            lvFields.Columns.Add("Cust Ref", 25, HorizontalAlignment.Left)

            lvSelect = s3GBCode.DbPickerNoTick("Select an Order or Click Ok to Exit", myDad.myConnection, lvFields, s1, False)
            Cursor.Current = Cursors.Default

            ' j always equals i, so lPostage ends as the index of the last selected row. It stays
            ' -1 when nothing is selected, in which case neither text box is changed.
            If lvSelect.Items.Count > 0 Then
                Dim j As Integer = 0
                Dim lPostage As Integer = -1

                For i = 0 To lvSelect.Items.Count - 1
                    If lvSelect.Items(i).Selected Then
                        lPostage = j
                    End If
                    j = j + 1
                Next

                If lPostage > -1 Then
                    txtOrderNo.Text = lvSelect.Items(lPostage).SubItems(0).Text
                    If Trim(txtCustRef.Text) = "" Then
                        txtCustRef.Text = lvSelect.Items(lPostage).SubItems(4).Text
                    End If
                End If
            End If

        Else
            s3GBCode.cMsgBoxOK("Ok", "You must Choose a Customer before you can choose an Order.", "No Customer Selected", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Re-queries every time the list opens, so flag changes show without reopening the form. Only
    ''' types whose cHELPMESECTION is 'True' appear, and a null flag counts as 'False'. Descriptions
    ''' go to cboxReqType and SYSIDs to cboxReqTypeID in the same order, so index n in one matches
    ''' index n in the other.
    ''' </summary>
    Private Sub cboxReqType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxReqType.DropDown
        Try
            Dim myRes As ADODB.Recordset
            myRes = New ADODB.Recordset
            Dim mySql As String = ""
            mySql = "SELECT * FROM  s3CUSTSERVICEREQTYPE WHERE ISNULL(cHELPMESECTION,'False')='True' ORDER BY cREQDESC"
            ' Cursor type 1 is a keyset cursor, which gives RecordCount an exact row count rather
            ' than -1. The check below relies on that.
            myRes.Open(mySql, myDad.myConnection, 1, LockTypeEnum.adLockUnspecified)
            cboxReqType.Items.Clear()
            cboxReqTypeID.Items.Clear()
            If myRes.RecordCount > 0 Then
                myRes.MoveFirst()
                While Not myRes.EOF
                    cboxReqType.Items.Add(myRes.Fields("cREQDESC").Value)
                    cboxReqTypeID.Items.Add(myRes.Fields("SYSID").Value)
                    myRes.MoveNext()
                End While
            End If
            myRes.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Populating the Request Types.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxReqType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxReqType.SelectedIndexChanged
        ' Keeps the parallel id list on the same index, so cboxReqTypeID's selected item is the
        ' SYSID of the chosen description.
        cboxReqTypeID.SelectedIndex = cboxReqType.SelectedIndex
    End Sub

    ''' <summary>
    ''' The in-memory flag is set before the database write. Any error from the update is discarded,
    ''' so the setting changes for this session even if saving fails.
    ''' </summary>
    Private Sub cbShowHelp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbShowHelp.CheckedChanged
        s3GBCode.cnstShowHelp = cbShowHelp.Checked
        Try
            Dim mySQLComm As New OleDb.OleDbCommand
            Dim sql As String
            ' The boolean is stored as its text form, 'True' or 'False'.
            sql = "update s3user set showhelp = '" & s3GBCode.cnstShowHelp.ToString _
                & "' where sysid =  '" & myDad.UserId.ToString & "'"
            mySQLComm.Connection = myDad.myOleConnection
            mySQLComm.CommandText = sql
            mySQLComm.ExecuteScalar()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbShowHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowHelp.Click
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetUsersLoggedIn()
    End Sub

    ''' <summary>
    ''' Lists enabled staff in myDivision whose most recent s3USERMOVEMENTS row, the one with the
    ''' highest SYSID, has STATUS 'LOGIN'. The same subquery feeds STAT and the filter, so STAT is
    ''' always LOGIN for listed rows. Staff with no movement rows get NULL from the subquery and are
    ''' left out.
    ''' </summary>
    Private Sub GetUsersLoggedIn()
        Dim mySql As String = ""
        Dim myRes As New ADODB.Recordset

        mySql = "SELECT s3STAFF.FORENAME, s3STAFF.SURNAME, s3STAFF.DIVISION, s3STAFF.DEPARTMENT, s3STAFF.USERid, "
        mySql += "(SELECT TOP (1) STATUS "
        mySql += "FROM s3USERMOVEMENTS AS s3usermovements_1 "
        mySql += "WHERE (s3STAFF.USERid = USERID) "
        mySql += "ORDER BY SYSID DESC) AS STAT, s3USER.USERNAME "
        mySql += "FROM s3STAFF LEFT OUTER JOIN "
        mySql += "s3USER ON s3STAFF.USERid = s3USER.SYSID LEFT OUTER JOIN "
        mySql += "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID "
        mySql += "WHERE (s3STAFF.DIVISION = '" & Replace(myDivision, "'", "''") & "') AND (ISNULL(s3STAFF.ENABLED, 'false') = 'true') AND "
        mySql += "((SELECT TOP (1) STATUS "
        mySql += "FROM s3USERMOVEMENTS AS s3usermovements_1 "
        mySql += "WHERE (s3STAFF.USERid = USERID) "
        mySql += "ORDER BY SYSID DESC) = 'LOGIN') "
        mySql += "ORDER BY s3USER.USERNAME"


        myRes.Open(mySql, myDad.myConnection, 1, LockTypeEnum.adLockUnspecified)
        lvUsers.Items.Clear()
        If myRes.RecordCount > 0 Then
            myRes.MoveFirst()
            While Not myRes.EOF
                ' Subitems are username, full name, status and user id, in that order.
                ' btnReset_Click reads index 3 as the user id. Because s3USER is left-joined, a
                ' missing user row gives an empty username.
                Dim li As New ListViewItem((myRes.Fields("USERNAME").Value).ToString)
                li.SubItems.Add(myRes.Fields("FORENAME").Value + " " + myRes.Fields("SURNAME").Value)
                li.SubItems.Add(myRes.Fields("STAT").Value)
                li.SubItems.Add((myRes.Fields("USERID").Value).ToString)
                lvUsers.Items.Add(li)
                myRes.MoveNext()
            End While
        End If
        myRes.Close()

    End Sub

    ''' <summary>
    ''' For each ticked user, sends an 'EVERYBODYOUT' alert unless one is already waiting, then
    ''' inserts a LOGOUT movement so the user drops off the logged-in list. The closing "Users
    ''' Reset." message and refresh run after the loop whatever happened to each user.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        If lvUsers.CheckedItems.Count > 0 Then
            ' Continues only when cMsgBox returns 1.
            If s3GBCode.cMsgBox("Yes", "No", "Reset the Ticked Users? (This will also physically log the user out if they are already logged in.)", "Please Confirm", False, False) = 1 Then
                For Each li As ListViewItem In lvUsers.Items
                    If li.Checked Then
                        Dim bError As Boolean = False
                        'ensure only 1 reset message goes to the user at any one time
                        If s3GBCode.CondRecordCount(myDad, "s3USERMESSAGES", "SENTTO=" & li.SubItems(3).Text & " AND MESSAGE='EVERYBODYOUT'") > 0 Then
                            s3GBCode.cMsgBoxOK("Ok", "The user already has a reset message waiting for them. They must attempt to login before it can be cleared.", "Information", False, False)
                        Else
                            ' If sending the alert throws, bError is set and the movement insert
                            ' is skipped. So no LOGOUT row is written for a user who was not
                            ' alerted.
                            Try
                                s3GBCode.SystemALERT(myDad, CInt(li.SubItems(3).Text), "EVERYBODYOUT")
                            Catch ex As Exception
                                bError = True
                            End Try

                            If Not bError Then
                                ' GetUsersLoggedIn treats the movement with the highest SYSID as
                                ' current. This LOGOUT row therefore supersedes the user's LOGIN
                                ' only if the seed from GetNewSeed is higher than that row's id.
                                Dim nSeed As Long = s3GBCode.GetNewSeed(myDad)
                                Dim sID As String = nSeed.ToString
                                Dim myCOMMAND As New OleDb.OleDbCommand
                                ' sTime carries the fixed date text 01/01/1901 plus the current
                                ' clock time in 24-hour form, so 2:05:09 pm becomes 01/01/1901
                                ' 14:05:09 and only its time part varies. sDate holds the date
                                ' month first.
                                Dim sTime As String = Format(Now, "01/01/1901 HH:mm:ss")
                                Dim sDate As String = Format(Now, "MM/dd/yyyy")
                                ' sIPADDRESS is filled with 'RESET' and sPCNAME with cnstPCNAME,
                                ' which marks the row as a forced logout rather than a normal one.
                                Dim tString As String = "INSERT INTO s3USERMOVEMENTS (SYSID,USERID,STATUS,sDATE,sTIME,sIPADDRESS,sPCNAME) VALUES (" _
                                    & sID & "," & li.SubItems(3).Text & ",'LOGOUT','" & sDate & "','" & sTime & "','RESET','" & s3GBCode.cnstPCNAME & "')"
                                Try
                                    myCOMMAND.CommandText = tString
                                    myCOMMAND.Connection = myDad.myOleConnection
                                    myCOMMAND.ExecuteScalar()
                                Catch ex As Exception
                                    s3GBCode.cMsgBoxOK("Ok", "Error reseting the user.", "Error", False, False)
                                End Try
                            Else
                                s3GBCode.cMsgBoxOK("Ok", "Error reseting the user.", "Error", False, False)
                            End If
                        End If
                    End If
                Next
                s3GBCode.cMsgBoxOK("Ok", "Users Reset.", "Done", False, False)
                ' Refreshes the list so users who were reset no longer appear.
                GetUsersLoggedIn()
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "There are no Users Ticked.", "Error", False, False)
        End If
    End Sub

    Private Sub UnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnToolStripMenuItem.Click
        Tick(False)
    End Sub

    Private Sub TickAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickAllToolStripMenuItem.Click
        Tick(True)
    End Sub

    ''' <summary>
    ''' Sets the tick on every row. The two context-menu items call this with True or False.
    ''' </summary>
    Private Sub Tick(ByVal bTick As Boolean)
        For Each li As ListViewItem In lvUsers.Items
            li.Checked = bTick
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds flowTypes for myDeptID. Each agHELPDESKMAIN row, ordered by iORDER then id, becomes
    ''' a panel with a bold label and an input chosen by sTYPE: 'Text' gives a TextEdit, 'List' a
    ''' ComboBoxEdit and 'Check' a CheckedListBoxControl. Rows with any other sTYPE add nothing. The
    ''' panel Tag records the kind, and the label Tag holds REQ upper-cased, with null read as
    ''' 'FALSE'.
    ''' </summary>
    Private Sub PopITTab()
        ' Disposing a control removes it from its parent, so Controls(0) is a different panel on
        ' each pass. Each label's Font was created per row below, so it is disposed here after its
        ' panel.
        While flowTypes.Controls.Count > 0
            Dim oldPanel As Control = flowTypes.Controls(0)
            Dim oldFont As Font = Nothing
            For Each child As Control In oldPanel.Controls
                If TypeOf child Is DevExpress.XtraEditors.LabelControl Then oldFont = child.Font
            Next
            oldPanel.Dispose()
            If oldFont IsNot Nothing Then oldFont.Dispose()
        End While
        flowTypes.Controls.Clear()
        txtNotes.Text = ""
        Dim myRes As New ADODB.Recordset
        Dim mySql As String = "SELECT SYSHELPDESKMAIN, sDESC, sTYPE, ISNULL(bREQ,'False') AS REQ FROM agHELPDESKMAIN WHERE iDEPTID= ' " & _
                               myDeptID.ToString & " ' ORDER BY iORDER, SYSHELPDESKMAIN"
        myRes.Open(mySql, myDad.myConnection, 1, LockTypeEnum.adLockUnspecified)
        ' An error on any row stops the loop with a message. Panels already added stay in
        ' flowTypes.
        If myRes.RecordCount > 0 Then
            Try
                myRes.MoveFirst()
                While Not myRes.EOF

                    Dim lbl As New DevExpress.XtraEditors.LabelControl
                    Dim _font As New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
                    lbl.Size = New Size(146, 14)
                    lbl.Font = _font
                    lbl.Text = myRes.Fields("sDESC").Value.ToString
                    lbl.Tag = UCase(myRes.Fields("REQ").Value.ToString)

                    ' The type match is exact text, so the three branches are mutually exclusive
                    ' and at most one panel is added per row.
                    If myRes.Fields("sTYPE").Value = "Text" Then
                        Dim panel As New DevExpress.XtraEditors.PanelControl
                        panel.Tag = "Text"

                        Dim txtbox As New DevExpress.XtraEditors.TextEdit
                        ' Control names come from the description, so two rows with the same sDESC
                        ' give controls with the same name.
                        txtbox.Name = "Text" & myRes.Fields("sDESC").Value.ToString
                        txtbox.Location = New Point(6, 25)
                        txtbox.Size = New Size(120, 80)

                        lbl.Location = New Point(4, 6)
                        panel.Controls.Add(lbl)
                        panel.Controls.Add(txtbox)
                        panel.Size = New Size(txtbox.Width + 20, txtbox.Height + lbl.Height + 20)

                        panel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                        panel.LookAndFeel.UseDefaultLookAndFeel = False
                        panel.LookAndFeel.UseWindowsXPTheme = True
                        panel.BackColor = Color.Transparent

                        flowTypes.Controls.Add(panel)
                    End If

                    If myRes.Fields("sTYPE").Value = "List" Then
                        Dim panel As New DevExpress.XtraEditors.PanelControl
                        panel.Tag = "List"

                        Dim combobox As New DevExpress.XtraEditors.ComboBoxEdit
                        combobox.Name = "combobox" & myRes.Fields("sDESC").Value.ToString

                        combobox.Size = New System.Drawing.Size(120, 20)
                        combobox.Location = New Point(6, 25)

                        lbl.Location = New Point(4, 6)
                        panel.Controls.Add(lbl)
                        panel.Controls.Add(combobox)
                        panel.Size = New Size(combobox.Size.Width + 20, combobox.Height + lbl.Height + 20)

                        panel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                        panel.LookAndFeel.UseDefaultLookAndFeel = False
                        panel.LookAndFeel.UseWindowsXPTheme = True
                        panel.BackColor = Color.Transparent

                        flowTypes.Controls.Add(panel)
                        ' The combo is filled after being added. Its items are the agHELPDESKSUB
                        ' descriptions whose iMAINID equals this row's SYSHELPDESKMAIN.
                        PopComboBox("iMAINID=" & myRes.Fields("SYSHELPDESKMAIN").Value.ToString, combobox)
                    End If

                    If myRes.Fields("sTYPE").Value = "Check" Then
                        Dim panel As New DevExpress.XtraEditors.PanelControl
                        panel.Tag = "Check"

                        Dim check As New DevExpress.XtraEditors.CheckedListBoxControl
                        check.Name = "lstbox" & myRes.Fields("sDESC").Value.ToString
                        check.Location = New Point(6, 25)
                        check.Size = New System.Drawing.Size(120, 80)

                        lbl.Location = New Point(4, 6)
                        panel.Controls.Add(lbl)
                        panel.Controls.Add(check)
                        panel.Size = New Size(check.Width + 20, check.Height + lbl.Height + 20)

                        panel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                        panel.LookAndFeel.UseDefaultLookAndFeel = False
                        panel.LookAndFeel.UseWindowsXPTheme = True
                        panel.BackColor = Color.Transparent

                        flowTypes.Controls.Add(panel)
                        ' Uses the same iMAINID link as the list branch, but PopCheckList has no
                        ' ORDER BY, so items come in whatever order the database returns.
                        PopCheckList("agHELPDESKSUB", "sDESC", "iMAINID=" & myRes.Fields("SYSHELPDESKMAIN").Value.ToString, check)
                    End If

                    myRes.MoveNext()
                End While
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Loading the Type Lists.", "Error", False, False)
            End Try
        End If
        myRes.Close()
    End Sub

    ''' <summary>
    ''' myWhere is spliced in as-is, so callers must pass a complete condition. Items are appended
    ''' rather than cleared, which works here because PopITTab always passes a newly created combo.
    ''' </summary>
    Private Sub PopComboBox(ByVal myWhere As String, ByVal myComboList As DevExpress.XtraEditors.ComboBoxEdit)
        Dim myRes As New ADODB.Recordset
        Dim mySql As String = "SELECT sDESC FROM agHELPDESKSUB WHERE " & myWhere & " ORDER BY sDESC"
        myRes.Open(mySql, myDad.myConnection, 1, LockTypeEnum.adLockUnspecified)
        If myRes.RecordCount > 0 Then
            myRes.MoveFirst()
            ' Iterates RecordCount times instead of testing EOF, which relies on the keyset cursor
            ' reporting an exact count.
            For i As Integer = 0 To myRes.RecordCount - 1
                myComboList.Properties.Items.Add(myRes.Fields("sDESC").Value)
                myRes.MoveNext()
            Next
        End If
        myRes.Close()
    End Sub

    ''' <summary>
    ''' Table, field and condition are all spliced into the SQL text. Each value of myField becomes
    ''' an unticked item appended to myCheck.
    ''' </summary>
    Private Sub PopCheckList(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String, ByVal myCheck As DevExpress.XtraEditors.CheckedListBoxControl)
        Dim myRes As New ADODB.Recordset
        Dim mySql As String = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere

        myRes.Open(mySql, myDad.myConnection, 1, LockTypeEnum.adLockUnspecified)
        If myRes.RecordCount > 0 Then
            myRes.MoveFirst()
            For i As Integer = 0 To myRes.RecordCount - 1
                Dim Item As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(myRes.Fields(myField).Value)
                myCheck.Items.Add(Item)
                myRes.MoveNext()
            Next
        End If
        myRes.Close()
    End Sub

    ''' <summary>
    ''' Replaces arrayUserDepts with the current user's iDEPTID rows and uses the shared mySQLString
    ''' field. Str adds a leading space for non-negative numbers, so user 42 is written as ' 42'
    ''' inside the quotes.
    ''' </summary>
    Private Sub GetUserDeptList()
        arrayUserDepts.Clear()

        Dim ADOR As New ADODB.Recordset
        mySQLString = "SELECT iDEPTID from agHELPDESKUSERS WHERE iUSERID='" + Str(myDad.UserId) + "'"

        ADOR.Open(mySQLString, myDad.myConnection, 1, LockTypeEnum.adLockUnspecified)
        If ADOR.RecordCount > 0 Then
            ADOR.MoveFirst()
            While Not ADOR.EOF
                arrayUserDepts.Add(ADOR.Fields("iDEPTID").Value)
                ADOR.MoveNext()
            End While
        End If
        ADOR.Close()

    End Sub

    ''' <summary>
    ''' Fills ComDept with enabled departments and appends each SYSID to arrayUserDepts in the same
    ''' order. arrayUserDepts is not cleared here, so its indexes line up with ComDept only if it
    ''' was empty before the call.
    ''' </summary>
    Public Sub GetDepartmentList()
        Me.ComDept.Properties.Items.Clear()
        Dim mySql As String = ""
        Dim myRes As New ADODB.Recordset
        mySql = "SELECT SYSID, DEPARTMENT FROM s3STAFFDEPARTMENTS where DeptEnabled = 'True'"
        myRes.Open(mySql, myDad.myConnection, 1, LockTypeEnum.adLockUnspecified)
        If myRes.RecordCount > 0 Then
            myRes.MoveFirst()
            While Not myRes.EOF
                arrayUserDepts.Add(myRes.Fields("SYSID").Value)
                Me.ComDept.Properties.Items.Add(myRes.Fields("DEPARTMENT").Value)
                myRes.MoveNext()
            End While
        End If
        myRes.Close()
    End Sub

    ''' <summary>
    ''' Returns the first non-null myField value matching myWhere, converted to Double. With no
    ''' matching row ExecuteScalar gives Nothing, which converts to 0. TOP 1 has no ORDER BY, so
    ''' when several rows match, which value is returned is up to the database. It overwrites the
    ''' shared mySQLString field.
    ''' </summary>
    Public Function GetDataDouble(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Double
        Dim mySQLComm As New OleDb.OleDbCommand
        GetDataDouble = 0
        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere & " AND " & myField & " IS NOT NULL"
        mySQLComm.CommandText = mySQLString
        mySQLComm.Connection = myDad.myOleConnection
        GetDataDouble = CType(mySQLComm.ExecuteScalar(), Double)
    End Function

End Class
