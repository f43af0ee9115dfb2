' Prepares the task-viewing form. On load it sets which tabs are visible from the user's
' clearance, selects the Open status, clicks the grid reload button and fills the search combo
' boxes from ADODB recordsets on myDad's connection. taskCheck uses the OleDb connection to set
' bCampTasksExist. getID is a shared lookup that returns the first matching id or 0, and the
' task-failure handler also calls it. addCalendar places an alerts form inside a tab page.
Imports BELLEROPHON.clsMain
Imports System.Data.OleDb
Imports System.Threading
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmViewTasks
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub taskCheck()
        Dim myCommand As New OleDb.OleDbCommand
        'set the variable
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = "SELECT COUNT(SYSTASKADMIN) FROM AGTASKADMIN WHERE STASKTYPE = 'Campaign'"
        ' Any count above zero marks campaign tasks as existing, and a count of 0 clears the flag.
        If FixNullInt(myCommand.ExecuteScalar) = 0 Then
            bCampTasksExist = False
        Else
            bCampTasksExist = True
        End If
        myCommand.Dispose()
    End Sub

    Public Sub viewAssignedTask()
        findTaskSQL = "SELECT sysTaskAssign, iChildTask, iParentTask, s.ForeName + ' ' + s.Surname as [Assigned To], sTaskName, sDesc, sStatus, s2.ForeName + ' ' + s2.SurName as Escalation "
        findTaskSQL = findTaskSQL & "FROM AGTASKADMIN, AGTASKASSIGN, S3STAFF s,  S3STAFF s2 "
        findTaskSQL = findTaskSQL & "WHERE S.SYSID = agTASKASSIGN.sysStaffID AND AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND iESCALATIONID = s2.SYSID"
        Dim myRec As New ADODB.Recordset
        myRec.ActiveConnection = myDad.myConnection
        myRec.Open(findTaskSQL)
        If Not myRec.EOF Then myRec.MoveNext()
        Do Until myRec.EOF = True
            myRec.MoveNext()
        Loop

        myRec.Close()
    End Sub

    Public Function getID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String) As Integer
        Dim myRec As New ADODB.Recordset
        Dim mySQL As String
        ' An empty value becomes LIKE '%%', which matches any non-null column value, so the first
        ' row's id is returned. A non-empty value is matched exactly with its quotes doubled, so
        ' O'Neil becomes 'O''Neil'.
        If value.Length = 0 Then
            mySQL = "Select " & idField & " from " & table & " where " & column & " like '%" & value & "%'"
        Else
            mySQL = "Select " & idField & " from " & table & " where " & column & " = '" & value.Replace("'", "''") & "'"
        End If
        myRec.ActiveConnection = myDad.myConnection
        myRec.Open(mySQL)
        ' No match returns 0, and the failure handler compares the campaign id it gets from here
        ' against 0.
        If myRec.EOF Then
            myRec.Close()
            Return 0
        Else
            myRec.MoveFirst()
            getID = CInt(FixNullInt(myRec.Fields(idField).Value))
            myRec.Close()
        End If
    End Function

    Private Sub frmTasks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        XtraTabControl1.TabPages(1).PageVisible = False

        ' Tab 2 shows only for a clearance of 8 or more, so a clearance of 7 hides it. Tab 1 is
        ' always hidden and tab 3 is always shown.
        If myDad.SecClear < 8 Then
            XtraTabControl1.TabPages(2).PageVisible = False
            XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.True
        Else
            XtraTabControl1.TabPages(2).PageVisible = True
            XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.True
        End If
        XtraTabControl1.TabPages(3).PageVisible = True
        ComboBoxEdit3.Text = "Open"
        ' The grid reloads after the status combo is set to Open but before the search combos are
        ' filled.
        SimpleButton4.PerformClick()
        popSearchCombos()
    End Sub
    Public Sub addCalendar()

        Dim frmAlerts As New frmViewAlerts
        XtraTabPage6.Controls.Clear()
        frmAlerts.myDad = myDad
        frmAlerts.myAlertSQL = "select * from agalerts a, s3staff s, s3staffdepartments sd, agtaskassign ta where a.sysstaffid = s.sysid and s.department = sd.sysid and ta.sysTaskAssign = a.sysTaskAssign and s.userid = " & myDad.UserId
        frmAlerts.view = "own"
        ' TopLevel must be False before the form can be added as a child control. The page is
        ' cleared first so repeated calls do not stack forms.
        frmAlerts.TopLevel = False
        frmAlerts.Visible = True
        frmAlerts.Dock = DockStyle.Fill
        frmAlerts.BringToFront()
        XtraTabPage6.Controls.Add(frmAlerts)
        XtraTabPage6.Refresh()

    End Sub

    Public Sub popSearchCombos()
        Dim myRec As ADODB.Recordset
        ComboBoxEdit3.SelectedIndex = CInt(FixNullInt(ComboBoxEdit3.Properties.Items.IndexOf("Open")))
        cbTaskType.Text = ""
        cbTaskType.Properties.Items.Clear()
        myRec = New ADODB.Recordset
        myRec.ActiveConnection = myDad.myConnection
        ' GROUP BY gives each task type once, and only for types that have at least one assigned
        ' task.
        myRec.Open("SELECT agTASKADMIN.sTaskType FROM agTASKADMIN INNER JOIN agTASKASSIGN ON agTASKADMIN.sysTaskAdmin = agTASKASSIGN.sysTaskAdmin GROUP BY agTASKADMIN.sTaskType")
        If myRec.EOF = False Then
            myRec.MoveFirst()
            cbTaskType.Properties.Items.Clear()
            Do Until myRec.EOF = True
                cbTaskType.Properties.Items.Add(myRec.Fields("sTASKTYPE").Value)
                myRec.MoveNext()
            Loop
        End If
        ' Customer is preferred, then Campaign. If neither is present, IndexOf returns -1 and no
        ' type is selected.
        Dim index As Integer = CInt(FixNullInt(cbTaskType.Properties.Items.IndexOf("Customer")))
        If index < 0 Then index = CInt(FixNullInt(cbTaskType.Properties.Items.IndexOf("Campaign")))
        cbTaskType.SelectedIndex = index
        myRec.Close()
        ' The same recordset is reopened after Close and keeps its connection.
        myRec.Open("Select forename, surname from s3staff order by surname")
        ' The staff and department lists are cleared only when rows come back, so an empty result
        ' keeps the earlier items.
        If myRec.EOF = False Then
            myRec.MoveFirst()
            cmbAssSearch.Properties.Items.Clear()
            Do Until myRec.EOF = True
                cmbAssSearch.Properties.Items.Add(myRec.Fields!forename.Value & " " & myRec.Fields!surname.Value)
                myRec.MoveNext()
            Loop
        End If
        myRec.Close()
        Dim myDepts As New ADODB.Recordset
        myDepts.ActiveConnection = myDad.myConnection
        myDepts.Open("Select department from s3staffdepartments order by department")
        If myDepts.EOF = False Then
            myDepts.MoveFirst()
            cmdDeptSearch.Properties.Items.Clear()
            Do Until myDepts.EOF = True
                cmdDeptSearch.Properties.Items.Add(myDepts.Fields!department.Value)
                myDepts.MoveNext()
            Loop
        End If
        myDepts.Close()
    End Sub
End Class
