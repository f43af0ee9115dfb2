' Loads and checks task definitions held in the AGTASKADMIN table for the task editing form, and
' sets the form's controls to match. displayTask is the main path: it reads one task row by key,
' fills the text, check and list controls, and resolves the linked task and job role keys to
' display names through lookupID. It then lists the tasks that point back to this one on success
' and on failure. The other helpers each run one SQL query against the shared connections on
' myDad: the ADODB one for recordsets and the OleDb one for commands. The matching connection must
' therefore be open before any of these members run.
Imports ADODB
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.CallType
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid

Partial Public Class frmNewTask
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Stops the name, description and time fields from being edited and hides the child tasks
    ''' button; showTextBoxes shows that button again but does not re-enable the fields.
    ''' </summary>
    Sub lockBoxes()
        txtTaskDesc.Enabled = False
        txtTaskName.Enabled = False
        txtTimeConstraint.Enabled = False
        btnChildTasks.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the task type list: Customer and Campaign are always added, Order and Purchase Order
    ''' only when cnstbCRMVer is False. Items are appended without clearing, so a second call
    ''' repeats them.
    ''' </summary>
    Sub popLB()
        lsbTaskType.Items.Add("Customer")
        lsbTaskType.Items.Add("Campaign")
        If cnstbCRMVer = False Then
            lsbTaskType.Items.Add("Order")
            lsbTaskType.Items.Add("Purchase Order")
        End If
    End Sub

    ''' <summary>
    ''' Makes the task detail fields, their labels and the child tasks button visible; it changes
    ''' visibility only, not whether the fields can be edited.
    ''' </summary>
    Sub showTextBoxes()
        txtTaskName.Visible = True
        txtTimeConstraint.Visible = True
        txtTaskDesc.Visible = True
        LabelControl1.Visible = True
        LabelControl2.Visible = True
        LabelControl3.Visible = True
        LabelControl5.Visible = True
        LabelControl6.Visible = True
        btnChildTasks.Visible = True
    End Sub

    ''' <summary>
    ''' Counts the non-null values of field in tbl, optionally filtered by a raw WHERE clause. With
    ''' an empty clause, numFound("agTaskAdmin", "sysTaskAdmin", "") runs SELECT COUNT(sysTaskAdmin)
    ''' as numFound FROM agTaskAdmin with no WHERE.
    ''' </summary>
    Function numFound(ByVal tbl As String, ByVal field As String, ByVal clause As String) As Integer
        Dim myRecs As Integer
        Dim myCmd As New OleDbCommand
        Dim mySQL As String

        If clause.Length = 0 Then
            mySQL = "SELECT COUNT(" & field & ") as numFound FROM " & tbl
        Else
            mySQL = "SELECT COUNT(" & field & ") as numFound FROM " & tbl & " WHERE " & clause
        End If

        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = mySQL

        ' ExecuteScalar returns the single count as an Object, which is converted to Integer on
        ' assignment.
        myRecs = myCmd.ExecuteScalar

        Return myRecs
    End Function

    ''' <summary>
    ''' Loads the task whose sysTaskAdmin key equals refNum into the form, records refNum in sysID,
    ''' and shows a wait cursor until the back-references have been listed.
    ''' </summary>
    Sub displayTask(ByVal refNum As String)
        Dim numWaiting As Integer
        Dim myRS, myRS1, myRS7 As Recordset
        Dim mySQL As String
        Dim myBool As Boolean
        Dim iChildSuccess, iParentsuccess, iChildFailure, iParentFailure, jobRole As String

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        lblMessage.Text = ""
        sysID = refNum

        myRS = New Recordset
        numWaiting = 0

        myRS.ActiveConnection = myDad.myConnection

        mySQL = "Select sysTaskAdmin, sTaskName, sTaskType, iTimeConstraint, sDesc, iProductLink, iRoleID, iChildFailure, iParentFailure, iParentSuccess, iChildSuccess, sCategory, remindHours, succinhassignee, failinhassignee, URL, taskDisabled, bEmail, taskAction, documentName FROM AGTASKADMIN WHERE sysTaskAdmin = '" & Replace(refNum, "'", "''") & "'"

        myRS.Open(mySQL)
        myRS.MoveFirst()

        lsbTaskSearch.Items.Clear()

        ' A true taskDisabled ticks CheckEdit3 and locks the role list, so a disabled task's role
        ' cannot be changed from here.
        myBool = FixNull(myRS.Fields("taskDisabled").Value)
        If myBool = True Then
            CheckEdit3.CheckState = 1 ' disabled
            lsbRoles.Enabled = False
        Else
            CheckEdit3.CheckState = 0 'enabled
            lsbRoles.Enabled = True
        End If

        txtTaskName.Text = myRS.Fields("sTaskName").Value.ToString
        txtTimeConstraint.Text = myRS.Fields("iTimeConstraint").Value.ToString
        txtTaskDesc.Text = myRS.Fields("sDesc").Value.ToString
        TextEdit5.Text = myRS.Fields("URL").Value.ToString
        HyperLinkEdit1.Text = FixNull(myRS.Fields("URL").Value)

        taskType = myRS.Fields("sTaskType").Value


        chEmail.Checked = FixNullBool(myRS.Fields("bEmail").Value)

        ' This comparison runs before lsbTaskType.SelectedValue is set further down, so the flow
        ' chart is rebuilt only when the loaded task's type differs from the type already
        ' selected; after that assignment the two would always be equal.
        If lsbTaskType.SelectedValue <> taskType Then
            getFlowChart(taskType, False)

        End If

        ' Each link column holds another task's key; lookupID turns it into that task's name, or
        ' an empty string when no task has that key.
        iChildSuccess = lookupID("agTaskAdmin", "sysTaskAdmin", myRS.Fields("iChildSuccess").Value, "sTaskName", "")
        iParentsuccess = lookupID("agTaskAdmin", "sysTaskAdmin", myRS.Fields("iParentSuccess").Value, "sTaskName", "")
        iChildFailure = lookupID("agTaskAdmin", "sysTaskAdmin", myRS.Fields("iChildFailure").Value, "sTaskName", "")
        iParentFailure = lookupID("agTaskAdmin", "sysTaskAdmin", myRS.Fields("iParentFailure").Value, "sTaskName", "")
        jobRole = lookupID("agJobRoles", "sysJobRoles", myRS.Fields("iRoleID").Value, "sJobRole", "")

        ComboBoxEdit1.Text = FixNull(myRS.Fields("remindHours").Value)


        CheckEdit1.Checked = myRS.Fields("succinhassignee").Value
        CheckEdit2.Checked = myRS.Fields("failinhassignee").Value


        lsbTaskType.SelectedValue = myRS.Fields("sTaskType").Value

        ' Campaign tasks also show the action and attached document controls; nothing here hides
        ' them again for other types.
        If lsbTaskType.SelectedValue = "Campaign" Then
            LabelControl18.Visible = True
            LabelControl19.Visible = True
            cbTaskAction.Visible = True
            cbTaskAction.Text = FixNull(myRS.Fields("taskAction").Value)
            btnAttachDoc.Visible = True
            txtTaskReport.Text = FixNull(myRS.Fields("documentName").Value)
        End If

        If iChildSuccess.Length > 0 Then
            TextEdit8.Text = iChildSuccess
        Else
            TextEdit8.Text = ""
        End If

        If iChildFailure.Length > 0 Then
            TextEdit7.Text = iChildFailure
        Else
            TextEdit7.Text = ""
        End If

        showTextBoxes()

        myRS7 = New Recordset
        myRS7.ActiveConnection = myDad.myConnection

        myRS7.Open("SELECT SYSTASKADMIN, STASKNAME, sTaskType FROM AGTASKADMIN WHERE SYSTASKADMIN <> '" & _
        myRS.Fields("systaskadmin").Value.ToString & "' ORDER BY STASKNAME")

        myRS1 = New Recordset
        myRS1.ActiveConnection = myDad.myConnection

        ' Only roles belonging to the same task type are offered, sorted by name, and the task's
        ' own role, resolved above into jobRole, is then selected among them.
        myRS1.Open("Select * from agJobRoles where sTaskType = '" & Replace(CStr(myRS.Fields("sTaskType").Value), "'", "''") & "' Order by sJobRole")

        lsbRoles.Items.Clear()
        If Not myRS1.EOF Then
            myRS1.MoveFirst()
            While Not myRS1.EOF
                lsbRoles.Items.Add(myRS1.Fields("sJobRole").Value)
                myRS1.MoveNext()
            End While
            lsbRoles.SetSelected(lsbRoles.Items.IndexOf(jobRole), True)

        End If

        myRS1.Close()
        myRS7.Close()
        myRS.Close()

        memParSucc.Text = ""
        TextEdit1.Text = ""

        ' Lists each task whose iChildSuccess points at this one, that is, the tasks that lead
        ' here on success. Each name is followed by a line break, so parents A and B give A,
        ' newline, B, newline in both memParSucc and TextEdit1.
        myRS.Open("Select sTaskName from agTaskAdmin where iChildSuccess = '" & Replace(refNum, "'", "''") & "'")
        If Not myRS.EOF Then
            myRS.MoveFirst()
            While Not myRS.EOF
                memParSucc.Text = memParSucc.Text & myRS.Fields("sTaskName").Value & Environment.NewLine
                TextEdit1.Text = TextEdit1.Text & myRS.Fields("sTaskName").Value & Environment.NewLine
                myRS.MoveNext()
            End While

        End If
        myRS.Close()

        memParFail.Text = ""
        TextEdit4.Text = ""
        ' Same reverse lookup for failure links through iChildFailure, filling memParFail and
        ' TextEdit4.
        myRS.Open("Select sTaskName from agTaskAdmin where iChildFailure = '" & Replace(refNum, "'", "''") & "'")
        If Not myRS.EOF Then
            myRS.MoveFirst()
            While Not myRS.EOF
                memParFail.Text = memParFail.Text & myRS.Fields("sTaskName").Value & Environment.NewLine
                TextEdit4.Text = TextEdit4.Text & myRS.Fields("sTaskName").Value & Environment.NewLine

                myRS.MoveNext()
            End While

        End If
        myRS.Close()
        Cursor.Current = System.Windows.Forms.Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Returns idField from the first row of table whose column equals value, as a string, or an
    ''' empty string when no row matches. displayTask uses it to turn keys into names, for example
    ''' sysTaskAdmin into sTaskName.
    ''' </summary>
    Function lookupID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String, ByVal myRole As String) As String
        Dim myCmd As New OleDbCommand
        Dim mySQL As String

        myCmd.Connection = myDad.myOleConnection
        Dim myRS As Recordset
        Dim myComp As String
        myComp = value

        myRS = New Recordset
        myComp = value
        ' An empty value is matched exactly, so a row is returned only when its column is empty.
        mySQL = "Select " & idField & " from " & table & " where " & column & " = '" & Replace(myComp, "'", "''") & "'"
        myRS.ActiveConnection = myDad.myConnection
        myRS.Open(mySQL)
        If Not myRS.EOF Then
            myRS.MoveFirst()
            lookupID = myRS.Fields(idField).Value
        Else
            lookupID = ""
        End If
        myRS.Close()
        Return lookupID


    End Function


    ''' <summary>
    ''' Returns True when some task already uses name. When assignTaskID is set, that task's own row
    ''' is excluded, so saving a task under its unchanged name is not reported as a clash.
    ''' </summary>
    Function checkTaskName(ByVal name As String) As Boolean
        Dim myCmd As New OleDbCommand
        Dim mySQL As String
        Dim dReader As OleDbDataReader
        mySQL = "SELECT STASKNAME FROM AGTASKADMIN WHERE STASKNAME = ?"
        If assignTaskID <> "" Then
            mySQL = mySQL & " and systaskadmin <> ?"
        End If
        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = mySQL
        ' OleDb parameters are bound by position, not by name, so the name must be added before
        ' the id to match the order of the ? markers. A Nothing name is sent as an empty string.
        myCmd.Parameters.AddWithValue("@name", If(name, ""))
        If assignTaskID <> "" Then
            myCmd.Parameters.AddWithValue("@id", assignTaskID)
        End If
        dReader = myCmd.ExecuteReader

        If dReader.HasRows Then
            checkTaskName = True
        Else
            checkTaskName = False
        End If
        dReader.Close()
        Return checkTaskName
    End Function

    ''' <summary>
    ''' Returns idField from the first row where column equals value, converted to Integer, or 0
    ''' when nothing matches.
    ''' </summary>
    Function getID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String) As Integer
        Dim myRS As New Recordset
        Dim mySQL As String

        ' An empty value matches any row with a non-null column instead of none.
        If value.Length = 0 Then
            mySQL = "Select " & idField & " from " & table & " where " & column & " like '%" & Replace(value, "'", "''") & "%'"
        Else
            mySQL = "Select " & idField & " from " & table & " where " & column & " = '" & Replace(value, "'", "''") & "'"
        End If

        myRS.ActiveConnection = myDad.myConnection
        myRS.Open(mySQL)
        If myRS.EOF Then
            getID = 0
        Else
            myRS.MoveFirst()
            getID = myRS.Fields(idField).Value
        End If
        myRS.Close()
        Return getID

    End Function

End Class
