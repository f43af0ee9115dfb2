' Lets a user define events that watch one of the customer, order or purchase-order tables through
' a SQL Server trigger generated from the form's inputs, and links each event to tasks from
' agTaskAdmin. Picking a table fills the task and type lists, and createTriggerEvent then builds
' the CREATE TRIGGER text, runs it, and records the event in agEvents, agTriggerInfo and
' agTaskEvents. Clicking a grid row runs displayEvent, which reloads those records into the
' controls. The update and delete buttons depend on fields that displayEvent sets first, mainly
' iEventID and triggerName. Queries use two connections from myDad: myOleConnection for OleDb
' commands and myConnection for ADODB recordsets.
Imports BELLEROPHON
Public Class frmEvents
    ''' <summary>
    ''' Every query in the form goes through this reference, using myOleConnection, myConnection and
    ''' UserId, so it must be assigned before any method or handler runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only touched when the form is disposed, where its bCRMEvents flag is set back to False.
    ''' </summary>
    Public myMum As mySysMenu
    Public f As New frmTaskAdmin
    Public operation As String
    ''' <summary>
    ''' Id of the event the form is working on. displayEvent sets it from the focused grid row and
    ''' createEvent sets it after a successful insert; the delete button, the update path of
    ''' createTriggerEvent and the task-linking loop all read it.
    ''' </summary>
    Dim iEventID As Integer = 0
    ''' <summary>
    ''' Table name used to pick the sTaskType filter that matches tasks to the chosen table.
    ''' </summary>
    Dim eventType As String
    ''' <summary>
    ''' Name of the trigger shown on screen. The update path drops the trigger by this name, and
    ''' createTriggerEvent then clears it and rebuilds it for the new trigger.
    ''' </summary>
    Dim triggerName As String
    ''' <summary>
    ''' Column of the watched table that the generated trigger tests, such as "[type]", "sLevel3",
    ''' "OrdStatus", "Invoiced" or "pSuppName". It is spliced straight into the trigger text.
    ''' </summary>
    Dim tableField As String = ""
    ''' <summary>
    ''' Id that the watched column must equal for the trigger to write an agEventAction row. It
    ''' usually comes from getID, so 0 means no matching description was found.
    ''' </summary>
    Dim tableFieldValue As Integer = 0
    ''' <summary>
    ''' Customer type id used by the order update templates as an extra guard. 0 means no
    ''' customer-type condition is generated.
    ''' </summary>
    Dim secondType As Integer = 0

    ''' <summary>
    ''' Returns COUNT(field) for the table, so rows where that field is null are not counted. With
    ''' an empty clause no WHERE is added. For example, ("agTaskAdmin", "sTaskName", "") runs
    ''' "SELECT COUNT(sTaskName) as numFound FROM agTaskAdmin". Otherwise the clause text is placed
    ''' after WHERE exactly as given.
    ''' </summary>
    Public Function numFound(ByVal tbl As String, ByVal field As String, ByVal clause As String) As Integer
        'get count of records in table with ticked records
        Dim command As New OleDb.OleDbCommand
        Dim commandString As String
        If clause.Length = 0 Then
            commandString = "SELECT COUNT(" & field & ") as numFound FROM " & tbl
        Else
            commandString = "SELECT COUNT(" & field & ") as numFound FROM " & tbl & " WHERE " & clause
        End If
        ' Nothing here opens the connection, so it must already be open when ExecuteScalar runs.
        command.Connection = myDad.myOleConnection

        command.CommandType = CommandType.Text
        command.CommandText = commandString
        Return CInt(command.ExecuteScalar)
    End Function
    ''' <summary>
    ''' Inserts one agEvents row through positional "?" placeholders. OleDb binds these by the order
    ''' the parameters were added, not by their names, so the two AddWithValue calls must stay in
    ''' column order. Any exception is swallowed, and the audit entry and the iEventID update are
    ''' then skipped.
    ''' </summary>
    Public Sub createEvent(ByVal name As String, ByVal eventID As Integer)
        'create event in agEVENT table
        Dim insertString As String = "Insert into agEvents (sysEventID, sEventName) Values (?, ?)"
        Dim command As New OleDb.OleDbCommand
        command.Connection = myDad.myOleConnection
        command.CommandText = insertString
        command.Parameters.AddWithValue("@sysEventID", eventID)
        command.Parameters.AddWithValue("@sEventName", name)

        Try
            command.ExecuteScalar()
            audit(myDad.UserId, "agEvents", "insert", eventID, myDad)
            ' iEventID changes only after the insert succeeds. On failure it keeps its earlier
            ' value, which createTriggerEvent then uses when it links the selected tasks.
            iEventID = eventID
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when some stored name, after trailing spaces are trimmed on both sides, equals
    ''' the given name. So "Late Order  " matches a stored "Late Order", but leading spaces still
    ''' count. createTriggerEvent treats True as a duplicate name.
    ''' </summary>
    Public Function checkEventName(ByVal name As String) As Boolean
        'see if this event name already exists
        Dim command As New OleDb.OleDbCommand
        command.Connection = myDad.myOleConnection

        command.CommandText = "SELECT sEventName FROM agEvents WHERE rtrim(sEventName) = ?"
        command.Parameters.AddWithValue("@sEventName", RTrim(name))
        Dim reader As OleDb.OleDbDataReader = command.ExecuteReader
        Dim bFound As Boolean = reader.HasRows
        ' The reader is closed before returning so the connection is free for the next command the
        ' form issues.
        reader.Close()
        If bFound Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Appends every task name, in name order, to the given list. numFound first decides whether
    ''' there is anything to show. The list is not cleared here, so a second call lists each task
    ''' twice.
    ''' </summary>
    Public Sub displayTasks(ByVal name As String, ByVal listBox As DevExpress.XtraEditors.ListBoxControl)
        'display tasks in array list for form navigation
        Dim cRS As New ADODB.Recordset
        Dim f As New frmTaskAdmin
        Dim iRecCount As Integer

        ' The count runs over the OleDb connection, while the names are then read through the
        ' ADODB connection.
        iRecCount = numFound("agTaskAdmin", "sTaskName", "")


        cRS.ActiveConnection = myDad.myConnection
        cRS.Open("Select sysTaskAdmin, sTaskName FROM agTaskAdmin order by sTaskName")

        ' The count check keeps MoveFirst away from an empty recordset, where ADODB raises an
        ' error, and shows a message instead.
        If iRecCount > 0 Then
            listBox.Visible = True
            cRS.MoveFirst()
            While Not cRS.EOF
                listBox.Items.Add(cRS.Fields("sTaskName").Value)
                cRS.MoveNext()
            End While
        Else
            cMsgBoxOK("OK", "There were no tasks found.", "No tasks found.", True, True)
        End If

        cRS.Close()

    End Sub
    ''' <summary>
    ''' Returns the idField value of the first row whose column matches value, or 0 when no row
    ''' matches. Single quotes are doubled, so O'Neil becomes 'O''Neil'. An empty value takes the
    ''' LIKE branch, and '%%' matches any non-null column value, so the first row's id is returned.
    ''' </summary>
    Public Function getID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String) As Integer
        Dim rs As New ADODB.Recordset
        Dim sqlString As String

        If value.Length = 0 Then
            sqlString = "Select " & idField & " from " & table & " where " & column & " like '%" & Replace(value, "'", "''") & "%'"
        Else
            sqlString = "Select " & idField & " from " & table & " where " & column & " = '" & Replace(value, "'", "''") & "'"
        End If

        rs.ActiveConnection = myDad.myConnection
        rs.Open(sqlString)


        ' The result comes from the first row only. With duplicate descriptions, which row that is
        ' depends on the order the database returns.
        If Not rs.EOF Then
            rs.MoveFirst()
            getID = CInt(rs.Fields(idField).Value)
        Else
            getID = 0
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Links a single task to an event after deleting every existing agTaskEvents row for that
    ''' event. When both steps succeed, the event ends up with exactly one task, with sysParentID 0
    ''' and the given role. input "names" resolves both ids by name; any other value treats the two
    ''' string parameters as ids.
    ''' </summary>
    Public Sub assignTasktoNewEvent(ByVal eventName As String, ByVal taskName As String, ByVal iChildID As Integer, ByVal iRoleID As Integer, ByVal input As String)
        'assign task to a new event - just created
        Dim iTaskID As Integer
        ' This local shadows the class field, so the form's current iEventID is not changed here.
        Dim iEventID As Integer


        If input = "names" Then 'come from the task admin screen so use the name
            iTaskID = getID("AGTASKADMIN", "STASKNAME", taskName, "SYSTASKADMIN")
            iEventID = getID("agEvents", "sEventName", eventName, "sysEventID")
        Else
            ' The strings are converted to Integer implicitly. Non-numeric text throws outside any
            ' Try, so the exception reaches the caller.
            iTaskID = taskName 'come from the events screen so use the id
            iEventID = eventName
        End If

        ' If the delete fails, a message is shown but the insert below still runs, so old links
        ' may remain next to the new one.
        Dim deleteString As String = "Delete from agTaskEvents where sysEventID = " & iEventID
        Dim deleteCommand As New OleDb.OleDbCommand
        deleteCommand.Connection = myDad.myOleConnection
        deleteCommand.CommandText = deleteString

        Try
            deleteCommand.ExecuteNonQuery()
        Catch ex As Exception
            cMsgBoxOK("OK", "Error deleting from TaskEvents table.", "Error", True, True)
        End Try

        ' The integer from GetNewSeed becomes both the new row's key and the key written to the
        ' audit.
        Dim iNewTaskEventId As Integer = GetNewSeed(myDad)

        ' Ids are concatenated as numbers into the VALUES list. sysParentID is fixed at 0.
        Dim insertString As String = "Insert into agTaskEvents (sysTaskEventID, sysEventID, sysTaskID, sysChildID, sysParentID, iRoleID) Values (" & iNewTaskEventId & "," & iEventID & "," & iTaskID & ", " & iChildID & ", 0, " & iRoleID & ")"
        Dim command As New OleDb.OleDbCommand
        command.Connection = myDad.myOleConnection
        command.CommandText = insertString

        Try
            command.ExecuteScalar()
            audit(myDad.UserId, "agTaskEvents", "insert", iNewTaskEventId, myDad)
            Dim oSelected As DevExpress.XtraEditors.ListBoxControl.SelectedItemCollection
            oSelected = Me.ListBoxControl2.SelectedItems
        Catch ex As Exception
            cMsgBoxOK("OK", "Error writing to TaskEvent table.", "Error", True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one more agTaskEvents link without removing existing ones. createTriggerEvent calls it
    ''' once per selected task, passing numeric ids with input "id". Unlike assignTasktoNewEvent, it
    ''' leaves sysParentID and iRoleID to the table's defaults.
    ''' </summary>
    Public Sub assignTasktoEvent(ByVal eventName As String, ByVal taskName As String, ByVal iChildID As Integer, ByVal input As String)
        Dim iTaskID As Integer
        Dim iEventID As Integer
        If input = "names" Then
            iTaskID = getID("AGTASKADMIN", "STASKNAME", taskName, "SYSTASKADMIN")
            iEventID = getID("agEvents", "sEventName", eventName, "sysEventID")
        Else
            ' The ids arrive in String parameters and are converted back to Integer here. A
            ' non-numeric value throws before the Try below.
            iTaskID = taskName
            iEventID = eventName
        End If

        ' Each link gets its own seed value, so calling twice with the same task and event creates
        ' two rows.
        Dim iNewTaskEventId As Integer = GetNewSeed(myDad)

        Dim insertString As String = "Insert into agTaskEvents (sysTaskEventID, sysEventID, sysTaskID, sysChildID) Values (" & iNewTaskEventId & "," & iEventID & "," & iTaskID & ", " & iChildID & ")"
        Dim command As New OleDb.OleDbCommand
        command.Connection = myDad.myOleConnection
        command.CommandText = insertString

        Try
            command.ExecuteScalar()
            audit(myDad.UserId, "agTaskEvents", "insert", iNewTaskEventId, myDad)
            Dim oSelected As DevExpress.XtraEditors.ListBoxControl.SelectedItemCollection
            oSelected = Me.ListBoxControl2.SelectedItems
            ' After each successful insert, the names of all selected list items are appended to
            ' the status label in upper case. A single item gets no line break, and several items
            ' each get one. createTriggerEvent later overwrites this label with its own summary.
            If oSelected.Count = 1 Then
                LabelControl13.Text = LabelControl13.Text + oSelected.Item(0).ToString.ToUpper
            ElseIf oSelected.Count > 1 Then
                For i As Integer = 0 To oSelected.Count - 1
                    LabelControl13.Text = LabelControl13.Text + oSelected.Item(i).ToString.ToUpper + Environment.NewLine
                Next
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "Error writing to TaskEvent table.", "Error", True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the table combo with those of the three listed tables that exist in the database, in
    ''' name order, read from INFORMATION_SCHEMA.TABLES. The items and text are cleared first, so
    ''' repeated calls do not duplicate entries.
    ''' </summary>
    Public Sub frmInit()
        'populate table combo box
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        cbTable.Properties.Items.Clear()
        cbTable.Text = ""

        rs.Open("SELECT table_name FROM [Information_Schema].[Tables] Where table_name in ('s3Customer','s3Orders','s3PoMain') order by table_name")

        If Not rs.EOF Then
            rs.MoveFirst()
            While Not rs.EOF
                cbTable.Properties.Items.Add(rs.Fields("table_name").Value)
                rs.MoveNext()
            End While
        End If

        rs.Close()

    End Sub
    ''' <summary>
    ''' Returns the first matching id as text, or "" when nothing matches. The matching rules are
    ''' those of getID: an empty value matches any non-null column value, and quotes are doubled
    ''' before being spliced into the query.
    ''' </summary>
    Public Function lookupID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String, ByVal myRole As String) As String
        Dim command As New OleDb.OleDbCommand
        command.Connection = myDad.myOleConnection
        Dim rs As ADODB.Recordset
        Dim sqlString As String
        Dim sValue As String = value
        rs = New ADODB.Recordset
        ' sValue gets the quote-doubled copy, while the length test below still checks the
        ' original value.
        sValue = Replace(value, "'", "''")

        If value.Length = 0 Then
            sqlString = "Select " & idField & " from " & table & " where " & column & " like '%" & sValue & "%'"
        Else
            sqlString = "Select " & idField & " from " & table & " where " & column & " = '" & sValue & "'"
        End If

        rs.ActiveConnection = myDad.myConnection
        rs.Open(sqlString)

        If Not rs.EOF Then
            rs.MoveFirst()
            Return CStr(rs.Fields(idField).Value)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Adds the type descriptions for the table named in cmbTableBox to cbType, and sets tableField
    ''' and tableFieldValue for that table. The table text must be one of the four names listed,
    ''' because the recordset is opened only inside a matching Case and is read after the Select.
    ''' </summary>
    Public Sub popType(ByVal cmbTypeBox As DevExpress.XtraEditors.ComboBoxEdit, ByVal cmbTableBox As DevExpress.XtraEditors.ComboBoxEdit)
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        Dim sWork As String = cmbTableBox.Text
        Select Case sWork
            Case "s3CUSTOMER"
                rs.Open("Select Description from s3CustomerTypes")
                tableField = "[type]"
                ' The id is looked up from whatever the type box holds when popType runs.
                ' displayEvent sets cbType.Text only after this call, so this lookup sees the
                ' previous text.
                tableFieldValue = getID("s3CustomerTypes", "Description", cmbTypeBox.Text, "SysID")
            Case "s3ORDERTYPE"
                rs.Open("Select lDesc from s3OrderTypeLevel3 order by lDesc")
                tableField = "sLevel3"
                ' The order branches read cbType directly rather than the cmbTypeBox parameter.
                tableFieldValue = getID("s3OrderTypeLevel3", "lDesc", cbType.Text, "SysID")
            Case "s3ORDERS"
                rs.Open("Select sDescription from s3OrderStatus order by sDescription")
                tableField = "ordStatus"
                tableFieldValue = getID("s3OrderStatus", "sDescription", cbType.Text, "SysID")
            Case "s3POMAIN"
                rs.Open("Select sCompanyName from s3Suppliers order by sCompanyName")
                tableField = "pSuppName"
                tableFieldValue = getID("s3Suppliers", "sCompanyName", cbType.Text, "SysID")
        End Select

        If Not rs.EOF Then
            rs.MoveFirst()
            While Not rs.EOF
                ' Items are appended without clearing; displayEvent clears cbType's items before
                ' calling popType.
                cbType.Properties.Items.Add(rs.Fields(0).Value)
                rs.MoveNext()
            End While
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' The clause is placed between the FROM and ORDER BY, so it must be empty or start with WHERE.
    ''' For example, " where sEventName like '%late%' " lists only matching events. A new DataSet is
    ''' built on every call and bound to the grid.
    ''' </summary>
    Public Sub loadGrid(ByVal clause As String)
        'populate events grid
        Dim gridSql As String


        gridSql = "Select sysEventID, sEventName as [Event Name] from agEvents " & clause & " order by sEventName"
        Dim evDS As DataSet = New DataSet
        Dim evDA As OleDb.OleDbDataAdapter
        evDA = New OleDb.OleDbDataAdapter(gridSql, myDad.myOleConnection)
        ' Fill returns the connection to the open or closed state it found it in.
        evDA.Fill(evDS, "Events")
        Me.grdEvents.DataSource = evDS.Tables("Events")
        ' The id column is only hidden, not removed, so displayEvent can still read sysEventID
        ' from the focused DataRow.
        Me.GridView1.Columns.Item("sysEventID").Visible = False
    End Sub
    ''' <summary>
    ''' After loading the clicked event, create (SimpleButton3) is disabled and update, delete and
    ''' clear (SimpleButton5, 6 and 4) are enabled. The form is then in edit mode for that event.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        'display details of selected event
        displayEvent()
        SimpleButton3.Enabled = False
        SimpleButton5.Enabled = True
        SimpleButton6.Enabled = True
        SimpleButton4.Enabled = True
    End Sub
    ''' <summary>
    ''' Does nothing unless the grid has a focused data row, since negative handles mean no row. The
    ''' event and trigger details are reloaded into the controls, a description of the trigger is
    ''' written to the status label, and the event's linked tasks are selected in the task list.
    ''' </summary>
    Public Sub displayEvent()
        'display details for selected event and highlight tasks attached to the eveny
        If Me.GridView1.FocusedRowHandle >= 0 Then
            Dim rw As DataRow = Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)
            ' This sets the shared event id that the delete and update buttons act on later.
            iEventID = rw("sysEventID")

            Dim rs As New ADODB.Recordset
            rs.ActiveConnection = myDad.myConnection
            Dim sqlString As String

            ' agTRIGGERINFO is inner-joined, so an event with no trigger info returns no rows and
            ' the fields below stay unchanged. agTASKEVENTS is left-joined, so an event with three
            ' tasks returns three rows with the same trigger columns; only the first row is read.
            sqlString = "SELECT agEVENTS.sEventName as [Event Name], agTRIGGERINFO.sTriggerName as [Trigger Name],  "
            sqlString = sqlString & "agTRIGGERINFO.Created, agTRIGGERINFO.Action, "
            sqlString = sqlString & "agTRIGGERINFO.tblName as [Table Name], agTRIGGERINFO.tblType as [Trigger Type], agTASKEVENTS.sysTaskID, custType as [Cust Type], ordMon as [Ord Monitor] "
            sqlString = sqlString & "FROM         agEVENTS INNER JOIN "
            sqlString = sqlString & "agTRIGGERINFO ON agEVENTS.sysEventID = agTRIGGERINFO.sysEventID LEFT OUTER JOIN "
            sqlString = sqlString & "agTASKEVENTS ON agEVENTS.sysEventID = agTASKEVENTS.sysEventID "
            sqlString = sqlString & "Where "
            sqlString = sqlString & "agEVENTS.sysEventID = " & iEventID

            rs.Open(sqlString)
            ' The table list is cleared and refilled from the schema before its text is set from
            ' the stored table name.
            Me.cbTable.Properties.Items.Clear()

            'populate table names again
            Dim rs2 As New ADODB.Recordset
            rs2.ActiveConnection = myDad.myConnection

            rs2.Open("SELECT table_name FROM [Information_Schema].[Tables] Where table_name in ('s3Customer','s3Orders','s3PoMain') order by table_name")

            If Not rs2.EOF Then
                rs2.MoveFirst()
                While Not rs2.EOF
                    cbTable.Properties.Items.Add(rs2.Fields("table_name").Value)
                    rs2.MoveNext()
                End While
            End If
            rs2.Close()

            If Not rs.EOF Then
                rs.MoveFirst()

                txtEventName.Text = rw("Event Name")
                txtTrigName.Text = rs.Fields("Trigger Name").Value
                ' The loaded trigger name is stored so the update path can drop the existing
                ' trigger.
                triggerName = txtTrigName.Text

                ' Ord Monitor holds text only for order events, because createTriggerEvent stores
                ' the monitor choice only when that box is visible. "New Order" labels the type
                ' box "Order Type"; any other value labels it "Order Status".
                If rs.Fields("Ord Monitor").Value.ToString.Length > 0 Then
                    If rs.Fields("Ord Monitor").Value = "New Order" Then
                        LabelControl12.Text = "Order Type"
                    Else
                        LabelControl12.Text = "Order Status"
                    End If
                    cbOrderMonitor.Visible = True
                    LabelControl12.Visible = True
                    cbOrderMonitor.Text = rs.Fields("Ord Monitor").Value
                End If

                ' The type list is cleared before popType appends the descriptions for the stored
                ' table.
                cbType.Properties.Items.Clear()

                cbTable.Text = rs.Fields("Table Name").Value
                cbAction.Text = rs.Fields("Action").Value
                ComboBoxEdit1.Text = FixNull(rs.Fields("Cust Type").Value)
                popType(cbType, cbTable)
                Dim sAction As String = rs.Fields("Action").Value
                ' Builds the description from the stored action and table. For example, action
                ' "Update" on table "s3ORDERS" produces a sentence ending "is updated in the
                ' S3ORDERS table." Actions other than Insert, Update and Delete leave only the
                ' opening words.
                Dim sMessage As String = "The trigger " & rs.Fields("Trigger Name").Value.ToString.ToUpper & " is setup to fire when a "
                Select Case sAction
                    Case "Insert"
                        sMessage = sMessage & " new record of type " & cbType.Text.ToUpper & " is adding into the " & cbTable.Text.ToUpper & " table."
                    Case "Update"
                        sMessage = sMessage & " record of type " & cbType.Text.ToUpper & " is updated in the " & cbTable.Text.ToUpper & " table."
                    Case "Delete"
                        sMessage = sMessage & " record of type " & cbType.Text.ToUpper & " is removed from the " & cbTable.Text.ToUpper & " table."
                End Select
                eventType = rs.Fields("Table Name").Value
                Dim secondClause As String = ""
                ' Limits the task highlighting to tasks whose sTaskType matches the event's table.
                ' Any other table name adds no filter.
                Select Case eventType
                    Case "s3POMAIN"
                        secondClause = " and sTaskType = 'Purchase Order'"
                    Case "s3ORDERS"
                        secondClause = " and sTaskType = 'Order'"
                    Case "s3CUSTOMER"
                        secondClause = " and sTaskType = 'Customer'"
                End Select

                LabelControl13.Visible = True
                LabelControl13.Text = sMessage

                'highlight tasks linked with this trigger

                Dim rs3 As New ADODB.Recordset
                rs3.ActiveConnection = myDad.myConnection
                ' Joins the links to the task definitions on sysTaskID = sysTaskAdmin, so each row
                ' carries the task name used to find it in the list.
                rs3.Open("Select * From agTaskEvents, agTaskAdmin Where sysTaskID = sysTaskAdmin and sysEventID = " & iEventID & secondClause)

                If Not rs3.EOF Then
                    Dim index As Integer
                    rs3.MoveFirst()
                    While Not rs3.EOF
                        ' A task is highlighted only if its name is already in the list, which
                        ' holds whatever the last table selection or task search put there.
                        ' Earlier selections are not cleared first.
                        index = ListBoxControl2.Items.IndexOf(rs3.Fields("sTaskName").Value)
                        If index >= 0 Then
                            Me.ListBoxControl2.SetSelected(index, True)
                        End If
                        rs3.MoveNext()
                    End While
                Else
                    ' When the event has no matching task links, the list selection is reset.
                    Me.ListBoxControl2.SelectedIndex = -1
                End If
                rs3.Close()
            End If
            ' The stored trigger type is put back into the type box last, after popType has
            ' refilled its items.
            cbType.Text = rs.Fields("Trigger Type").Value
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Searches events whose name contains the search text, with quotes doubled, then reloads the
    ''' details for whichever row the refreshed grid has focused.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        loadGrid(" where sEventName like '%" & Replace(Me.txtEventFind.Text, "'", "''") & "%' ")
        displayEvent()
    End Sub

    ''' <summary>
    ''' Refills the task list with tasks whose name contains TextEdit5's text, restricted by
    ''' sTaskType to the chosen table and sorted by taskOrder. A table with no mapping gets no type
    ''' filter. cbTable_SelectedIndexChanged also runs this through PerformClick.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim secondClause As String
        Dim iCtr As Integer

        Dim rs2 As New ADODB.Recordset
        rs2.ActiveConnection = myDad.myConnection

        eventType = Me.cbTable.Text
        secondClause = ""
        Select Case eventType
            Case "s3POMAIN"
                secondClause = " and sTaskType = 'Purchase Order'"
            Case "s3ORDERS"
                secondClause = " and sTaskType = 'Order'"
            Case "s3CUSTOMER"
                secondClause = " and sTaskType = 'Customer'"
        End Select
        rs2.Open("Select * from agTaskAdmin where sTaskName like '%" & Replace(TextEdit5.Text, "'", "''") & "%' " & secondClause & " order by taskOrder")

        Me.ListBoxControl2.Items.Clear()
        iCtr = 0
        If Not rs2.EOF Then
            rs2.MoveFirst()
            While Not rs2.EOF
                Me.ListBoxControl2.Items.Add(rs2.Fields("sTaskName").Value)
                ' The list was cleared above, so the counter equals each new item's index and
                ' every added task starts unselected.
                Me.ListBoxControl2.SetSelected(iCtr, False)
                iCtr = iCtr + 1
                rs2.MoveNext()
            End While
        Else
            cMsgBoxOK("OK", "There are no tasks setup for that task type", "No tasks available", True, True)
        End If
        rs2.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the event shown on screen: createTriggerEvent drops and deletes the old records,
    ''' then creates new ones.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        createTriggerEvent("update")
    End Sub

    ''' <summary>
    ''' Clears the inputs and the task list and returns the buttons to create mode. iEventID and
    ''' triggerName keep their last values.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        txtEventName.Text = ""
        LabelControl13.Text = ""
        txtTrigName.Text = ""
        cbTable.Text = ""
        cbAction.Text = ""
        cbType.Text = ""
        ComboBoxEdit1.Text = ""
        Me.ListBoxControl2.Items.Clear()
        SimpleButton3.Enabled = True
        SimpleButton5.Enabled = False
        SimpleButton6.Enabled = False
    End Sub

    ''' <summary>
    ''' The delete runs only when cMsgBox returns 1. The drop and the three deletes are sent
    ''' together as one batch of statements separated by semicolons, and the three audit entries are
    ''' written only if that call raises no exception.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        If cMsgBox("Yes", "No", "Confirm that you wish to delete the event " & Me.txtEventName.Text.ToUpper & "?", "Delete Event", False, False) = 1 Then
            'Delete event and unfire trigger
            Dim sSqlString As String
            ' The trigger name is bracket-quoted so names containing spaces or "]" still form a
            ' valid identifier.
            sSqlString = "Drop trigger " & QuoteSqlName(txtTrigName.Text) & ";"
            sSqlString = sSqlString & "Delete from agEvents where sysEventID = " & iEventID & ";"
            sSqlString = sSqlString & "Delete from agTriggerInfo where sysEventID = " & iEventID & ";"
            sSqlString = sSqlString & "Delete from agTaskEvents where sysEventID = " & iEventID & ";"
            Dim command As New OleDb.OleDbCommand
            command.Connection = myDad.myOleConnection
            command.CommandText = sSqlString
            Try
                command.ExecuteScalar()
                audit(myDad.UserId, "agTriggerInfo", "delete", iEventID, myDad)
                audit(myDad.UserId, "agTaskEvents", "delete", iEventID, myDad)
                audit(myDad.UserId, "agEvents", "delete", iEventID, myDad)
                Me.LabelControl13.Text = "The event " & Me.txtEventName.Text.ToUpper & " and the associated trigger " & Me.txtTrigName.Text.ToUpper & " has been removed."
            Catch ex As Exception
                cMsgBoxOK("OK", "Error removing event, please check that you have permissions to remove a trigger from the database.", "Error", True, True)

            End Try
            ' Whether the delete succeeded or failed, the three action buttons are disabled and
            ' the grid is reloaded unfiltered.
            SimpleButton3.Enabled = False
            SimpleButton5.Enabled = False
            SimpleButton6.Enabled = False
            loadGrid("")
        End If
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        createTriggerEvent("new")
    End Sub
    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket, so "a]b" becomes "[a]]b]".
    ''' </summary>
    Private Function QuoteSqlName(ByVal name As String) As String
        Return "[" & Replace(name, "]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Wraps text in single quotes and doubles any embedded quote, so "O'K" becomes "'O''K'".
    ''' </summary>
    Private Function QuoteSqlText(ByVal value As String) As String
        Return "'" & Replace(value, "'", "''") & "'"
    End Function
    ''' <summary>
    ''' Validates the inputs, builds a CREATE TRIGGER statement from the chosen table, action, type
    ''' and optional second filter, and runs it. It then records the trigger info and the event row
    ''' and links the selected tasks. With operation "update", the old trigger and records named by
    ''' triggerName and iEventID are removed first. With "new", the event name must not already
    ''' exist.
    ''' </summary>
    Public Sub createTriggerEvent(ByVal operation As String)
        'create event and trigger required
        Dim sTable As String = Me.cbTable.Text

        ' s3ORDERTYPE is the form's name for order-type events and is mapped to s3ORDERS only for
        ' choosing the column and id below; cbTable itself is unchanged here.
        If sTable = "s3ORDERTYPE" Then
            sTable = "s3ORDERS"
        End If

        ' A purchase-order Insert with a status chosen is switched to Update. The Update template
        ' then fires only when the status changes to the chosen one.
        If sTable = "s3POMAIN" And Me.cbAction.Text = "Insert" And Me.ComboBoxEdit1.Text <> "" Then
            cbAction.Text = "Update"
        End If
        ' Sets the column and target id that the trigger template will test. For orders, the
        ' monitor choice picks the column: "New Order" uses sLevel3 looked up in
        ' s3OrderTypeLevel3, "Invoiced" uses the fixed value 1, and anything else uses OrdStatus
        ' from s3OrderStatus. secondType holds the optional customer type id, or 0.
        Select Case sTable
            Case "s3CUSTOMER"
                tableField = "[type]"
                tableFieldValue = getID("s3CustomerTypes", "Description", cbType.Text, "SysID")
            Case "s3ORDERS"
                If ComboBoxEdit1.Text <> "" Then
                    secondType = getID("s3CustomerTypes", "Description", ComboBoxEdit1.Text, "SysID")
                Else
                    secondType = 0
                End If

                If cbOrderMonitor.Text = "New Order" Then
                    tableField = "sLevel3"
                    tableFieldValue = getID("s3OrderTypeLevel3", "lDesc", cbType.Text, "SysID")
                Else
                    If cbOrderMonitor.Text = "Invoiced" Then
                        tableField = "Invoiced"
                        tableFieldValue = 1
                    Else
                        tableField = "OrdStatus"
                        tableFieldValue = getID("s3OrderStatus", "sDescription", cbType.Text, "SysID")
                    End If
                End If
            Case "s3POMAIN"
                tableField = "pSuppName"
                tableFieldValue = getID("s3Suppliers", "sCompanyName", cbType.Text, "SysID")
        End Select

        ' The checks run in this order and each exits before anything is written to the database,
        ' so an incomplete form leaves existing triggers and records untouched.
        If Me.txtEventName.Text = "" Then
            cMsgBoxOK("OK", "You haven't entered a name for the event.", "No Event Name", True, True)
            Exit Sub
        ElseIf Me.cbTable.Text = "" Then
            cMsgBoxOK("OK", "You haven't entered a table for the event.", "No Table Name", True, True)
            Exit Sub
        ElseIf Me.cbAction.Text = "" Then
            cMsgBoxOK("OK", "You haven't entered an action for the event.", "No Action", True, True)
            Exit Sub
        ElseIf Me.cbType.Text = "" Then
            cMsgBoxOK("OK", "You haven't entered a type for the event.", "No Type", True, True)
            Exit Sub
        End If
        ' At least one task must be selected before any trigger or record is created or removed.
        If Me.ListBoxControl2.SelectedItems.Count = 0 Then
            cMsgBoxOK("OK", "You haven't chosen any tasks for the event.", "No Tasks Selected", True, True)
        Else
            ' Update first drops the existing trigger, then deletes the event, its task links and
            ' its trigger info row. If any of this throws, the message is shown and the method
            ' exits without recreating anything.
            If operation = "update" Then
                'delete old trigger
                Dim deleteCommand As New OleDb.OleDbCommand
                deleteCommand.Connection = myDad.myOleConnection
                Dim delString As String = "Drop Trigger " & QuoteSqlName(triggerName) & ";"
                ' The old trigger info id is read before the rows are deleted, because the delete
                ' statement below needs it.
                Dim iDelID As Integer = getID("agtriggerinfo", "striggername", triggerName, "systriggerID")

                deleteCommand.CommandText = delString
                Try
                    deleteCommand.ExecuteScalar()
                    ' The audit entry for the old trigger info is written as "update" before the
                    ' delete statements run.
                    audit(myDad.UserId, "agtriggerInfo", "update", iDelID, myDad)
                    delString = "Delete from agEvents where syseventid = " & iEventID & ";"
                    delString = delString & " Delete from agTaskEvents where sysEventID = " & iEventID & ";"
                    delString = delString & " delete from agtriggerinfo where systriggerid = " & iDelID & ";"
                    deleteCommand.CommandText = delString
                    deleteCommand.ExecuteScalar()

                Catch ex As Exception
                    cMsgBoxOK("OK", "Error updating event, please check you have permissions to update triggers in the database.", "Error", True, True)
                    Exit Sub
                End Try


            End If

            Dim sType As String = cbType.Text
            Dim bOK As Boolean = True

            ' bOK keeps checkEventName's meaning: True when the name is already taken. Update
            ' forces False because the old event row has just been deleted, so the name check is
            ' skipped. Creation continues only when bOK is False.
            If operation = "new" Then
                bOK = checkEventName(Me.txtEventName.Text)
            Else
                If operation = "update" Then
                    bOK = False
                End If
            End If

            If bOK = False Then

                ' Builds a name-friendly form of the type. "Parts & Labour" becomes "Parts And
                ' Labour" and then, after the spaces are removed, "PartsAndLabour". The space
                ' removal works on sType, so it keeps the "&" replacement.
                If InStr(cbType.Text, "&") Then
                    sType = Replace(cbType.Text, "&", "And")
                End If

                If InStr(cbType.Text, " ") Then
                    sType = Replace(sType, " ", "")
                End If

                ' An order event watching new orders is renamed to s3ORDERTYPE in the table box
                ' itself. That text then picks the template, becomes part of the trigger name and
                ' is stored as tblName.
                If cbTable.Text = "s3ORDERS" And cbOrderMonitor.Text = "New Order" Then
                    cbTable.Text = "s3ORDERTYPE"
                ElseIf cbTable.Text = "s3ORDERS" And cbOrderMonitor.Text = "Progress Change" Then
                End If


                Dim deleteCommand As New OleDb.OleDbCommand
                deleteCommand.Connection = myDad.myOleConnection
                ' The trigger name is rebuilt from empty as prefix + sType + table + second filter
                ' text. For example, Insert, type "Parts & Labour" and table s3CUSTOMER with no
                ' second filter give "NewPartsAndLabours3CUSTOMER".
                triggerName = ""
                Dim trigString As String = ""
                ' This seed value becomes the event id. It is embedded in the trigger as the
                ' ieventID written to agEventAction, passed to createEvent as sysEventID and
                ' stored in agTriggerInfo, which ties the three records together.
                Dim iTrigId As Integer = GetNewSeed(myDad)

                If cbAction.Text = "Insert" Then
                    triggerName = Me.triggerName & "New" & sType & cbTable.Text & ComboBoxEdit1.Text

                    ' This template declares the trigger AFTER UPDATE even though the chosen
                    ' action is Insert. It reads the order id and watched column from the inserted
                    ' pseudo-table; when one statement touches several rows, only one row's values
                    ' end up in the variables.
                    If cbTable.Text = "s3ORDERTYPE" Then
                        trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " AFTER UPDATE as " & Environment.NewLine
                        trigString = trigString & " Declare @sysID as int " & Environment.NewLine
                        trigString = trigString & " Declare @colName as varChar(100) " & Environment.NewLine
                        trigString = trigString & "Declare @ordID as int" & Environment.NewLine
                        trigString = trigString & "Declare @custType as int" & Environment.NewLine
                        trigString = trigString & "Declare @custID as int" & Environment.NewLine
                        trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                        trigString = trigString & "SELECT @ordID = INSERTED .sysid, @typeID = inserted ." & tableField & " from inserted" & Environment.NewLine
                        trigString = trigString & " set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                        trigString = trigString & " where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                        ' Each firing inserts an s3Seed row and reads the identity it generated
                        ' through @@IDENTITY. That value becomes the key of the agEventAction row
                        ' written below.
                        trigString = trigString & " INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                        trigString = trigString & " set @custID = (SELECT CUSTID from s3ORDERS WHERE sysID = @ordID) " & Environment.NewLine
                        trigString = trigString & " set @custType = (SELECT Type from s3Customer WHERE sysID = @custID) " & Environment.NewLine
                        trigString = trigString & " set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                        ' With a customer type chosen, an extra "if ... begin" is opened here, and
                        ' the matching conditional "end" below closes it. The opening and closing
                        ' conditions must stay identical so the generated begin/end pairs balance.
                        If ComboBoxEdit1.Text <> "" Then
                            trigString = trigString & "if @custType = '" & getID("s3CustomerTypes", "Description", ComboBoxEdit1.Text, "SysID") & "'" & Environment.NewLine
                            trigString = trigString & "begin " & Environment.NewLine
                        End If
                        ' The target id is written as a quoted literal. SQL Server converts it to
                        ' int when comparing with @typeID, so 7 and '7' compare equal.
                        trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                        trigString = trigString & "begin " & Environment.NewLine
                        trigString = trigString & " insert into dbo.agEventAction(syseventaction, ieventID, iCustID, dDateTime, iOrderID, iPOID) values " & Environment.NewLine
                        ' CONVERT(DATETIME, FLOOR(CONVERT(FLOAT, GETDATE()))) drops the time of
                        ' day: a day stored as 45000.6 floors to 45000, which is midnight of that
                        ' day.
                        trigString = trigString & "(@sysid, '" & iTrigId & "' , @custID, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), @ordID, 0)" & Environment.NewLine
                        trigString = trigString & "end " & Environment.NewLine
                        If ComboBoxEdit1.Text <> "" Then
                            trigString = trigString & "end " & Environment.NewLine
                        End If
                    Else
                        ' The orders insert template is also AFTER UPDATE, but it takes the
                        ' customer id straight from the inserted row instead of looking it up
                        ' through s3ORDERS.
                        If cbTable.Text = "s3ORDERS" Then
                            trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " AFTER UPDATE as " & Environment.NewLine
                            trigString = trigString & " Declare @sysID as int " & Environment.NewLine
                            trigString = trigString & " Declare @colName as varChar(100) " & Environment.NewLine
                            trigString = trigString & "Declare @ordID as int" & Environment.NewLine
                            trigString = trigString & "Declare @custType as int" & Environment.NewLine
                            trigString = trigString & "Declare @custID as int" & Environment.NewLine
                            trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                            trigString = trigString & "SELECT @ordID = INSERTED .sysid, @typeID = inserted ." & tableField & ", @custID = INSERTED .CUSTID from inserted" & Environment.NewLine
                            trigString = trigString & " set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                            trigString = trigString & " where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                            trigString = trigString & " INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                            trigString = trigString & " set @custType = (SELECT Type from s3Customer WHERE sysID = @custID) " & Environment.NewLine
                            trigString = trigString & " set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                            If ComboBoxEdit1.Text <> "" Then
                                ' Here the customer type id is written unquoted, unlike the
                                ' s3ORDERTYPE template; both forms compare against the int
                                ' @custType.
                                trigString = trigString & "if @custType = " & getID("s3CustomerTypes", "Description", ComboBoxEdit1.Text, "SysID") & Environment.NewLine
                                trigString = trigString & "begin " & Environment.NewLine
                            End If

                            trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                            trigString = trigString & "begin " & Environment.NewLine
                            trigString = trigString & " insert into dbo.agEventAction(syseventaction, ieventID, iCustID, dDateTime, iOrderID, iPOID) values " & Environment.NewLine
                            trigString = trigString & "(@sysid, '" & iTrigId & "' , @custID, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), @ordID, 0)" & Environment.NewLine
                            trigString = trigString & "end " & Environment.NewLine
                            If ComboBoxEdit1.Text <> "" Then
                                trigString = trigString & "end " & Environment.NewLine
                            End If

                        Else
                            ' The customer template uses FOR with the chosen action, which in
                            ' T-SQL behaves as AFTER. The row's own sysid is recorded as the
                            ' customer id, and the order and PO ids are written as 0.
                            If cbTable.Text = "s3CUSTOMER" Then
                                trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " for " & cbAction.Text & " as " & Environment.NewLine
                                trigString = trigString & " Declare @sysID as int " & Environment.NewLine
                                trigString = trigString & " Declare @colName as varChar(100) " & Environment.NewLine
                                trigString = trigString & "Declare @custID as int" & Environment.NewLine
                                trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                                trigString = trigString & "Declare @typeName as varChar(100)" & Environment.NewLine
                                trigString = trigString & "SELECT @custID = INSERTED .sysid, @typeID = INSERTED ." & tableField & " from inserted" & Environment.NewLine
                                trigString = trigString & " set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                                trigString = trigString & " where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                                trigString = trigString & " INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                                trigString = trigString & " set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                                trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                                trigString = trigString & "begin " & Environment.NewLine
                                trigString = trigString & " insert into dbo.agEventAction(syseventaction, ieventID, iCustID, dDateTime, iOrderID, iPOID) values " & Environment.NewLine
                                trigString = trigString & "(@sysid, '" & iTrigId & "' , @custID, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), 0, 0)" & Environment.NewLine
                                trigString = trigString & "end " & Environment.NewLine
                            Else
                                ' The purchase-order template records the PO number from ppono and
                                ' writes 0 for the customer and order ids. The optional status
                                ' guard compares the inserted pStatus with the chosen status,
                                ' quoted by QuoteSqlText.
                                If cbTable.Text = "s3POMAIN" Then
                                    trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " for " & cbAction.Text & " as " & Environment.NewLine
                                    trigString = trigString & " Declare @sysID as int " & Environment.NewLine
                                    trigString = trigString & " Declare @colName as varChar(100) " & Environment.NewLine
                                    trigString = trigString & "Declare @POID as int" & Environment.NewLine
                                    trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                                    trigString = trigString & "Declare @typeName as varChar(100)" & Environment.NewLine
                                    trigString = trigString & "Declare @POStatus as varChar(6)" & Environment.NewLine
                                    trigString = trigString & "SELECT @POID = INSERTED .ppono, @typeID = INSERTED ." & tableField & ", @POSTATUS = INSERTED. pStatus from inserted" & Environment.NewLine
                                    trigString = trigString & " set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                                    trigString = trigString & " where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                                    trigString = trigString & " INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                                    trigString = trigString & " set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                                    If ComboBoxEdit1.Text <> "" Then
                                        trigString = trigString & "if @POStatus = " & QuoteSqlText(ComboBoxEdit1.Text) & " " & Environment.NewLine
                                        trigString = trigString & "begin " & Environment.NewLine
                                    End If
                                    trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                                    trigString = trigString & "begin " & Environment.NewLine
                                    trigString = trigString & " insert into dbo.agEventAction(syseventaction, ieventID, iCustID, dDateTime, iOrderID, iPOID) values " & Environment.NewLine
                                    trigString = trigString & "(@sysid, '" & iTrigId & "' , 0, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), 0, @POID)" & Environment.NewLine
                                    trigString = trigString & "end " & Environment.NewLine
                                    If ComboBoxEdit1.Text <> "" Then
                                        trigString = trigString & "end " & Environment.NewLine
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' The Delete templates read the DELETED pseudo-table, since a delete has no
                    ' inserted rows, and their names start with "Del".
                    If cbAction.Text = "Delete" Then
                        triggerName = Me.triggerName & "Del" & sType & cbTable.Text & ComboBoxEdit1.Text
                        If cbTable.Text = "s3CUSTOMER" Then
                            trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " for " & cbAction.Text & " as " & Environment.NewLine
                            trigString = trigString & " Declare @sysID as int " & Environment.NewLine
                            trigString = trigString & " Declare @colName as varChar(100) " & Environment.NewLine
                            trigString = trigString & "Declare @custID as int" & Environment.NewLine
                            trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                            trigString = trigString & "SELECT @custID = DELETED .sysid, @typeID = DELETED ." & tableField & " from DELETED" & Environment.NewLine
                            trigString = trigString & " set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                            trigString = trigString & " where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                            trigString = trigString & " INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                            trigString = trigString & " set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                            trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                            trigString = trigString & "begin " & Environment.NewLine
                            trigString = trigString & " insert into dbo.agEventAction(syseventaction, ieventID, iCUSTID, dDateTime, iORDERID, iPOID) values " & Environment.NewLine
                            trigString = trigString & "(@sysid, '" & iTrigId & "' , @custID, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), 0, 0)" & Environment.NewLine
                            trigString = trigString & "end " & Environment.NewLine
                        Else
                            ' Same shape as the s3ORDERTYPE insert template, but with the order id
                            ' and watched column taken from DELETED and the customer resolved
                            ' through s3ORDERS.
                            If cbTable.Text = "s3ORDERTYPE" Then
                                trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " for " & cbAction.Text & " as " & Environment.NewLine
                                trigString = trigString & " Declare @sysID as int " & Environment.NewLine
                                trigString = trigString & " Declare @colName as varChar(100) " & Environment.NewLine
                                trigString = trigString & "Declare @ordID as int" & Environment.NewLine
                                trigString = trigString & "Declare @custType as int" & Environment.NewLine
                                trigString = trigString & "Declare @custID as int" & Environment.NewLine
                                trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                                trigString = trigString & "SELECT @ordID = DELETED .sysid, @typeID = DELETED ." & tableField & " from DELETED" & Environment.NewLine
                                trigString = trigString & " set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                                trigString = trigString & " where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                                trigString = trigString & " INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                                trigString = trigString & " set @custID = (SELECT CUSTID from s3ORDERS WHERE sysID = @ordID) " & Environment.NewLine
                                trigString = trigString & " set @custType = (SELECT Type from s3Customer WHERE sysID = @custID) " & Environment.NewLine
                                trigString = trigString & " set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                                If ComboBoxEdit1.Text <> "" Then
                                    trigString = trigString & "if @custType = '" & getID("s3CustomerTypes", "Description", ComboBoxEdit1.Text, "SysID") & "'" & Environment.NewLine
                                    trigString = trigString & "begin " & Environment.NewLine
                                End If
                                trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                                trigString = trigString & "begin " & Environment.NewLine
                                trigString = trigString & " insert into dbo.agEventAction(syseventaction, ieventID, iCustID, dDateTime, iOrderID, iPOID) values " & Environment.NewLine
                                trigString = trigString & "(@sysid, '" & iTrigId & "' , @custID, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), @ordID, 0)" & Environment.NewLine
                                trigString = trigString & "end " & Environment.NewLine
                                If ComboBoxEdit1.Text <> "" Then
                                    trigString = trigString & "end " & Environment.NewLine
                                End If
                            Else
                                ' The orders delete template reads both order and customer ids
                                ' from the deleted row, then looks up the customer type for the
                                ' optional guard.
                                If cbTable.Text = "s3ORDERS" Then
                                    trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " for " & cbAction.Text & " as " & Environment.NewLine
                                    trigString = trigString & " Declare @sysID as int " & Environment.NewLine
                                    trigString = trigString & " Declare @colName as varChar(100) " & Environment.NewLine
                                    trigString = trigString & "Declare @custID as int" & Environment.NewLine
                                    trigString = trigString & "Declare @ordID as int" & Environment.NewLine
                                    trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                                    trigString = trigString & "Declare @custType as int" & Environment.NewLine
                                    trigString = trigString & "SELECT @ordID = DELETED .sysid, @custID = DELETED .CUSTID, @typeID = DELETED ." & tableField & " from DELETED" & Environment.NewLine
                                    trigString = trigString & " set @custType = (SELECT Type from s3Customer WHERE sysID = @custID) " & Environment.NewLine
                                    trigString = trigString & " set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                                    trigString = trigString & " where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                                    trigString = trigString & " INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                                    trigString = trigString & " set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                                    If ComboBoxEdit1.Text <> "" Then
                                        trigString = trigString & "if @custType = " & getID("s3CustomerTypes", "Description", ComboBoxEdit1.Text, "SysID") & Environment.NewLine
                                        trigString = trigString & "begin " & Environment.NewLine
                                    End If
                                    trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                                    trigString = trigString & "begin " & Environment.NewLine
                                    trigString = trigString & " insert into dbo.agEventAction(syseventaction, ieventID, iCUSTID, dDateTime, iORDERID, iPOID) values " & Environment.NewLine
                                    trigString = trigString & "(@sysid, '" & iTrigId & "' , @custID, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), @ordID, 0)" & Environment.NewLine
                                    trigString = trigString & "end " & Environment.NewLine
                                    If ComboBoxEdit1.Text <> "" Then
                                        trigString = trigString & "end " & Environment.NewLine
                                    End If
                                Else
                                    ' The purchase-order delete template uses the deleted row's
                                    ' pStatus for the optional status guard. A match records the
                                    ' PO number with 0 for the customer and order ids.
                                    If cbTable.Text = "s3POMAIN" Then
                                        trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " AFTER " & cbAction.Text & " as " & Environment.NewLine
                                        trigString = trigString & "Declare @sysID as int " & Environment.NewLine
                                        trigString = trigString & "Declare @colName as varChar(100) " & Environment.NewLine
                                        trigString = trigString & "Declare @status as varChar(6) " & Environment.NewLine
                                        trigString = trigString & "Declare @oldStatus as varChar(6) " & Environment.NewLine
                                        trigString = trigString & "Declare @POID as int" & Environment.NewLine
                                        trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                                        trigString = trigString & "SELECT @POID = DELETED .pPONO, @status = DELETED .pStatus, @typeID = DELETED ." & tableField & " from DELETED" & Environment.NewLine
                                        trigString = trigString & "set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                                        trigString = trigString & "where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                                        trigString = trigString & "INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                                        trigString = trigString & "set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                                        If ComboBoxEdit1.Text <> "" Then
                                            trigString = trigString & "if @status = " & QuoteSqlText(ComboBoxEdit1.Text) & " " & Environment.NewLine
                                            trigString = trigString & "begin " & Environment.NewLine
                                        End If
                                        trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                                        trigString = trigString & "begin " & Environment.NewLine
                                        trigString = trigString & "insert into dbo.agEventAction(syseventaction, ieventID, iCustID, dDateTime, iOrderID, iPOID) values " & Environment.NewLine
                                        trigString = trigString & "(@sysid, '" & iTrigId & "' , 0, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), 0, @POID)" & Environment.NewLine
                                        trigString = trigString & "end " & Environment.NewLine
                                        If ComboBoxEdit1.Text <> "" Then
                                            trigString = trigString & "end " & Environment.NewLine
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' The update templates compare the old value from DELETED with the new
                        ' value from INSERTED, so the action fires only on a change to the target.
                        ' With target 7: 3 to 7 fires, 7 to 7 does not, and 7 to 3 does not.
                        If cbAction.Text = "Update" Then
                            triggerName = Me.triggerName & "upd" & sType & cbTable.Text & ComboBoxEdit1.Text
                            If cbTable.Text = "s3ORDERTYPE" Then
                                trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " AFTER " & cbAction.Text & " as " & Environment.NewLine
                                trigString = trigString & " Declare @sysID as int " & Environment.NewLine
                                trigString = trigString & " Declare @colName as varChar(100) " & Environment.NewLine
                                trigString = trigString & "Declare @oldTypeID as int" & Environment.NewLine
                                trigString = trigString & "Declare @custType as int" & Environment.NewLine
                                trigString = trigString & "Declare @custID as int" & Environment.NewLine
                                trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                                trigString = trigString & "Declare @ordID as int" & Environment.NewLine
                                trigString = trigString & "SELECT @oldTypeID = DELETED ." & tableField & " from DELETED" & Environment.NewLine
                                ' This template takes the order id from INSERTED.sOrdID, while the
                                ' s3ORDERS template below uses sysid. The customer id and type are
                                ' then looked up through s3orders by that id.
                                trigString = trigString & "SELECT @ordID = INSERTED .sOrdID, @typeID = inserted ." & tableField & " from inserted" & Environment.NewLine
                                trigString = trigString & " set @custType = (select type from s3customer where sysid = (select custid from s3orders where sysid = @ordID)) " & Environment.NewLine
                                trigString = trigString & " set @custID = (select custid from s3orders where sysid = @ordID) " & Environment.NewLine
                                trigString = trigString & " set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                                trigString = trigString & " where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                                trigString = trigString & " INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                                trigString = trigString & " set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                                ' The update templates use secondType rather than the combo text
                                ' for the customer guard. A value of 0, meaning no type chosen or
                                ' no match found, leaves the guard out.
                                If secondType > 0 Then
                                    trigString = trigString & "if @custType = '" & secondType & "' " & Environment.NewLine
                                    trigString = trigString & "begin " & Environment.NewLine
                                End If

                                trigString = trigString & "if @oldTypeID <> '" & tableFieldValue & "' " & Environment.NewLine
                                trigString = trigString & "begin " & Environment.NewLine
                                trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                                trigString = trigString & "begin " & Environment.NewLine
                                trigString = trigString & " insert into dbo.agEventAction(syseventaction, ieventID, iCUSTID, dDateTime, iORDERID, iPOID) values " & Environment.NewLine
                                trigString = trigString & "(@sysid, '" & iTrigId & "' , @custID, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), @ordID, 0)" & Environment.NewLine
                                trigString = trigString & "end " & Environment.NewLine
                                trigString = trigString & "end " & Environment.NewLine
                                If secondType > 0 Then
                                    trigString = trigString & "end " & Environment.NewLine
                                End If
                            Else
                                If cbTable.Text = "s3ORDERS" Then
                                    trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " AFTER " & cbAction.Text & " as " & Environment.NewLine
                                    trigString = trigString & " Declare @sysID as int " & Environment.NewLine
                                    trigString = trigString & " Declare @colName as varChar(100) " & Environment.NewLine
                                    trigString = trigString & "Declare @oldTypeID as int" & Environment.NewLine
                                    trigString = trigString & "Declare @custType as int" & Environment.NewLine
                                    trigString = trigString & "Declare @custID as int" & Environment.NewLine
                                    trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                                    trigString = trigString & "Declare @ordID as int" & Environment.NewLine
                                    trigString = trigString & "SELECT @oldTypeID = DELETED ." & tableField & " from DELETED" & Environment.NewLine
                                    trigString = trigString & "SELECT @ordID = INSERTED .sysid, @custID = inserted.custid, @typeID = inserted ." & tableField & " from inserted" & Environment.NewLine
                                    trigString = trigString & " set @custType = (select type from s3customer where sysid = (select custid from s3orders where sysid = @ordID)) " & Environment.NewLine
                                    trigString = trigString & " set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                                    trigString = trigString & " where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                                    trigString = trigString & " INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                                    trigString = trigString & " set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                                    If secondType > 0 Then
                                        trigString = trigString & "if @custType = '" & secondType & "' " & Environment.NewLine
                                        trigString = trigString & "begin " & Environment.NewLine
                                    End If

                                    trigString = trigString & "if @oldTypeID <> '" & tableFieldValue & "' " & Environment.NewLine
                                    trigString = trigString & "begin " & Environment.NewLine
                                    trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                                    trigString = trigString & "begin " & Environment.NewLine
                                    trigString = trigString & " insert into dbo.agEventAction(syseventaction, ieventID, iCUSTID, dDateTime, iORDERID, iPOID) values " & Environment.NewLine
                                    trigString = trigString & "(@sysid, '" & iTrigId & "' , @custID, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), @ordID, 0)" & Environment.NewLine
                                    trigString = trigString & "end " & Environment.NewLine
                                    trigString = trigString & "end " & Environment.NewLine
                                    If secondType > 0 Then
                                        trigString = trigString & "end " & Environment.NewLine
                                    End If
                                Else
                                    ' The customer update template has no old-value check, so it
                                    ' fires on every update that leaves the row with the target
                                    ' type.
                                    If cbTable.Text = "s3CUSTOMER" Then
                                        trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " AFTER " & cbAction.Text & " as " & Environment.NewLine
                                        trigString = trigString & " Declare @sysID as int " & Environment.NewLine
                                        trigString = trigString & " Declare @colName as varChar(100) " & Environment.NewLine
                                        trigString = trigString & "Declare @custID as int" & Environment.NewLine
                                        trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                                        trigString = trigString & "SELECT @custID = INSERTED .sysid, @typeID = inserted ." & tableField & " from inserted" & Environment.NewLine
                                        trigString = trigString & " set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                                        trigString = trigString & " where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                                        trigString = trigString & " INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                                        trigString = trigString & " set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                                        trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                                        trigString = trigString & "begin " & Environment.NewLine
                                        trigString = trigString & " insert into dbo.agEventAction(syseventaction, ieventID, iCustID, dDateTime, iOrderID, iPOID) values " & Environment.NewLine
                                        trigString = trigString & "(@sysid, '" & iTrigId & "' , @custID, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), 0, 0)" & Environment.NewLine
                                        trigString = trigString & "end " & Environment.NewLine
                                    Else
                                        ' For purchase-order updates, choosing a status adds two
                                        ' nested guards: the old status must differ and the new
                                        ' status must equal it. Both are closed by the two
                                        ' conditional ends below. The supplier check sits inside
                                        ' them.
                                        If cbTable.Text = "s3POMAIN" Then
                                            trigString = "Create Trigger " & QuoteSqlName(triggerName) & " on " & cbTable.Text & " AFTER " & cbAction.Text & " as " & Environment.NewLine
                                            trigString = trigString & "Declare @sysID as int " & Environment.NewLine
                                            trigString = trigString & "Declare @colName as varChar(100) " & Environment.NewLine
                                            trigString = trigString & "Declare @status as varChar(6) " & Environment.NewLine
                                            trigString = trigString & "Declare @oldStatus as varChar(6) " & Environment.NewLine
                                            trigString = trigString & "Declare @POID as int" & Environment.NewLine
                                            trigString = trigString & "Declare @typeID as int" & Environment.NewLine
                                            trigString = trigString & "SELECT @oldStatus = DELETED.pStatus From DELETED" & Environment.NewLine
                                            trigString = trigString & "SELECT @POID = INSERTED .pPONO, @status = INSERTED .pStatus, @typeID = inserted ." & tableField & " from inserted" & Environment.NewLine
                                            trigString = trigString & "set @colName = (select column_name from information_schema.columns " & Environment.NewLine
                                            trigString = trigString & "where table_name = '" & cbTable.Text & "' and ordinal_position = 1) " & Environment.NewLine
                                            trigString = trigString & "INSERT INTO s3Seed (sIDDate,sIDTime) VALUES (getdate(), getDate()) " & Environment.NewLine
                                            trigString = trigString & "set @sysid = (SELECT top(1) @@IDENTITY from s3Seed) " & Environment.NewLine
                                            If ComboBoxEdit1.Text <> "" Then
                                                trigString = trigString & "if @oldstatus <> " & QuoteSqlText(ComboBoxEdit1.Text) & Environment.NewLine
                                                trigString = trigString & "begin " & Environment.NewLine
                                                trigString = trigString & "if @status = " & QuoteSqlText(ComboBoxEdit1.Text) & " " & Environment.NewLine
                                                trigString = trigString & "begin " & Environment.NewLine
                                            End If
                                            trigString = trigString & "if @typeID = '" & tableFieldValue & "' " & Environment.NewLine
                                            trigString = trigString & "begin " & Environment.NewLine
                                            trigString = trigString & "insert into dbo.agEventAction(syseventaction, ieventID, iCustID, dDateTime, iOrderID, iPOID) values " & Environment.NewLine
                                            trigString = trigString & "(@sysid, '" & iTrigId & "' , 0, CONVERT(DATETIME,FLOOR(CONVERT(FLOAT, GETDATE()))), 0, @POID)" & Environment.NewLine
                                            trigString = trigString & "end " & Environment.NewLine
                                            If ComboBoxEdit1.Text <> "" Then
                                                trigString = trigString & "end " & Environment.NewLine
                                                trigString = trigString & "end " & Environment.NewLine
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ' One command object runs both the CREATE TRIGGER text and, after its text is
                ' replaced, the parameterized trigger-info insert. The parameters are added only
                ' after the trigger statement has run.
                deleteCommand.CommandText = trigString
                Try
                    ' agTriggerInfo gets its own key from a separate seed value; the event id it
                    ' stores is iTrigId.
                    Dim iNewTriggerId As Integer = GetNewSeed(myDad)
                    Dim insertString As String = ""
                    Dim sCustomer As String = ""

                    ' The monitor text is stored as ordmon only when the monitor box is visible,
                    ' which cbTable_SelectedIndexChanged does only for orders. Otherwise "" is
                    ' stored.
                    If cbOrderMonitor.Visible = True Then
                        sCustomer = cbOrderMonitor.Text
                    End If

                    ' Created is filled by getDate() in the SQL, so the eight "?" placeholders
                    ' match the eight parameters added below, in this order.
                    insertString = "Insert into agTriggerInfo(sysTriggerID, sysEventID, sTriggerName, Created, Action, tblName, tblType, custType, ordmon) Values (?, ?, ?, getDate(), ?, ?, ?, ?, ?)"
                    ' The trigger is created before anything is recorded, so a failed CREATE
                    ' reaches the catch with no rows written. createEvent swallows its own errors,
                    ' so its failure does not stop the trigger info insert.
                    deleteCommand.ExecuteScalar()
                    createEvent(Me.txtEventName.Text, iTrigId)

                    deleteCommand.CommandText = insertString
                    deleteCommand.Parameters.AddWithValue("@sysTriggerID", iNewTriggerId)
                    deleteCommand.Parameters.AddWithValue("@sysEventID", iTrigId)
                    deleteCommand.Parameters.AddWithValue("@sTriggerName", triggerName)
                    deleteCommand.Parameters.AddWithValue("@Action", cbAction.Text)
                    ' This stores the table box text, which is "s3ORDERTYPE" for new-order events
                    ' after the rename above; displayEvent reads it back into the table box.
                    deleteCommand.Parameters.AddWithValue("@tblName", cbTable.Text)
                    deleteCommand.Parameters.AddWithValue("@tblType", cbType.Text)
                    deleteCommand.Parameters.AddWithValue("@custType", ComboBoxEdit1.Text)
                    deleteCommand.Parameters.AddWithValue("@ordmon", sCustomer)
                    deleteCommand.ExecuteScalar()
                    audit(myDad.UserId, "agTriggerInfo", "insert", iNewTriggerId, myDad)
                    'check single or multiple task selections

                    Dim iTaskId As Integer
                    Dim oTask As DevExpress.XtraEditors.ListBoxControl.SelectedItemCollection
                    ' Each selected task name is resolved to its id and linked to iEventID, which
                    ' createEvent set to iTrigId when its insert succeeded.
                    oTask = Me.ListBoxControl2.SelectedItems

                    ' Both branches do the same per-item work. A count of zero cannot reach here
                    ' because of the selection check above.
                    If oTask.Count = 1 Then

                        iTaskId = getID("AGTASKADMIN", "STASKNAME", oTask.Item(0).ToString, "SYSTASKADMIN")

                        assignTasktoEvent(iEventID, iTaskId, 0, "id")
                    ElseIf oTask.Count > 1 Then

                        For i As Integer = 0 To oTask.Count - 1
                            iTaskId = getID("AGTASKADMIN", "STASKNAME", oTask.Item(i).ToString, "SYSTASKADMIN")

                            assignTasktoEvent(iEventID, iTaskId, 0, "id")

                        Next
                    End If

                    ' This summary replaces the task names that assignTasktoEvent appended to the
                    ' label during the loop.
                    LabelControl13.Text = "The trigger " & triggerName.ToUpper & " has now been created. On the " & cbAction.Text.ToUpper & " command for the table " & cbTable.Text.ToUpper & " for type " & cbType.Text.ToUpper
                    LabelControl13.Visible = True
                Catch ex As Exception
                    MsgBox("There was an error creating the trigger, please check that you have permissions to create triggers on the database.", vbCritical, "Error")
                End Try

                ' The grid is reloaded unfiltered after the attempt, whether the trigger was
                ' created or the error message was shown.
                loadGrid("")
            Else
                ' Reached for "new" when checkEventName finds the name, so neither the trigger nor
                ' any record is created.
                cMsgBoxOK("OK", "There is already an event with that name in the database", "Duplicate Event", True, True)
            End If 'check event name
        End If 'check items selected
    End Sub

    ''' <summary>
    ''' Runs only when a table is chosen, since clearing the box also raises this event. The task
    ''' search runs first through PerformClick, then the matching Case clears and refills the task
    ''' list by sTaskType and fills the type and second-filter combos. The Case also shows or hides
    ''' the order-monitor controls and sets the labels.
    ''' </summary>
    Private Sub cbTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTable.SelectedIndexChanged
        Dim rs As ADODB.Recordset

        If cbTable.Text <> "" Then

            SimpleButton2.PerformClick()

            'pop table combo box
            rs = New ADODB.Recordset
            rs.ActiveConnection = myDad.myConnection

            Dim sWork As String = Me.cbTable.Text
            cbType.Properties.Items.Clear()


            Select Case sWork
                Case "s3CUSTOMER"
                    Me.ListBoxControl2.Items.Clear()
                    Dim rs2 As New ADODB.Recordset
                    rs2.ActiveConnection = myDad.myConnection
                    ' Customer tasks are listed by taskOrder, while the order and purchase-order
                    ' cases below sort by name.
                    rs2.Open("Select * from agTaskAdmin where sTaskType = 'Customer' order by taskOrder")
                    Me.ListBoxControl2.Items.Clear()
                    If Not rs2.EOF Then
                        rs2.MoveFirst()
                        While Not rs2.EOF
                            Me.ListBoxControl2.Items.Add(rs2.Fields("sTaskName").Value)
                            rs2.MoveNext()
                        End While
                    End If
                    rs2.Close()
                    Me.ListBoxControl2.SelectedIndex = -1
                    rs.Open("Select Description from s3CustomerTypes order by Description")
                    ' createTriggerEvent sets tableField again from the table text, so this value
                    ' matters only until then.
                    tableField = "[type]"

                    If Not rs.EOF Then
                        rs.MoveFirst()
                        While Not rs.EOF
                            cbType.Properties.Items.Add(rs.Fields(0).Value)
                            rs.MoveNext()
                        End While
                    End If
                    rs.Close()
                    ' Customer events have no order monitor or second filter, so those controls
                    ' are hidden.
                    cbOrderMonitor.Visible = False
                    LabelControl1.Visible = False
                    LabelControl2.Visible = False
                    ComboBoxEdit1.Visible = False
                    LabelControl12.Text = "Customer Type"
                    cbType.Text = ""
                ' For orders, cbType stays empty until a monitor option is chosen;
                ' cbOrderMonitor_SelectedIndexChanged fills it. ComboBoxEdit1 offers customer
                ' types as the optional second filter.
                Case "s3ORDERS"
                    Me.ListBoxControl2.Items.Clear()
                    Dim uRs As New ADODB.Recordset
                    uRs.ActiveConnection = myDad.myConnection
                    uRs.Open("Select * from agTaskAdmin where sTaskType = 'Order' order by sTaskName")
                    Me.ListBoxControl2.Items.Clear()
                    If Not uRs.EOF Then
                        uRs.MoveFirst()
                        While Not uRs.EOF
                            Me.ListBoxControl2.Items.Add(uRs.Fields("sTaskName").Value)
                            uRs.MoveNext()
                        End While
                    End If
                    uRs.Close()
                    Me.ListBoxControl2.SelectedIndex = -1
                    cbOrderMonitor.Visible = True
                    LabelControl1.Visible = True
                    LabelControl2.Visible = True
                    ComboBoxEdit1.Visible = True
                    rs.Open("Select Description from s3CustomerTypes order by Description")
                    ComboBoxEdit1.Properties.Items.Clear()
                    cbType.Properties.Items.Clear()
                    If Not rs.EOF Then
                        rs.MoveFirst()
                        While Not rs.EOF
                            ComboBoxEdit1.Properties.Items.Add(rs.Fields(0).Value)
                            rs.MoveNext()
                        End While
                    End If
                    rs.Close()
                    ComboBoxEdit1.Text = ""
                    LabelControl2.Text = "Customer Type"
                    cbType.Text = ""
                ' For purchase orders, cbType lists suppliers and ComboBoxEdit1 lists statuses for
                ' the optional status guard.
                Case "s3POMAIN"
                    Dim uRs As New ADODB.Recordset
                    uRs.ActiveConnection = myDad.myConnection
                    Me.ListBoxControl2.Items.Clear()
                    uRs.Open("Select * from agTaskAdmin where sTaskType = 'Purchase Order' order by sTaskName")
                    Me.ListBoxControl2.Items.Clear()
                    If Not uRs.EOF Then
                        uRs.MoveFirst()
                        While Not uRs.EOF
                            Me.ListBoxControl2.Items.Add(uRs.Fields("sTaskName").Value)
                            uRs.MoveNext()
                        End While
                    End If
                    uRs.Close()
                    Me.ListBoxControl2.SelectedIndex = -1
                    rs.Open("Select sCompanyName from s3Suppliers order by sCompanyName")
                    tableField = "pSuppName"
                    ComboBoxEdit1.Properties.Items.Clear()
                    cbType.Properties.Items.Clear()
                    If Not rs.EOF Then
                        rs.MoveFirst()
                        While Not rs.EOF
                            cbType.Properties.Items.Add(rs.Fields(0).Value)
                            rs.MoveNext()
                        End While
                    End If
                    rs.Close()
                    ' Only statuses that already appear in s3POMain are offered, each listed once.
                    rs.Open("Select distinct(pStatus) from s3POMain order by pStatus")
                    If Not rs.EOF Then
                        rs.MoveFirst()
                        While Not rs.EOF
                            ComboBoxEdit1.Properties.Items.Add(rs.Fields(0).Value)
                            rs.MoveNext()
                        End While
                    End If
                    rs.Close()

                    cbOrderMonitor.Visible = False
                    LabelControl1.Visible = False
                    LabelControl2.Visible = True
                    ComboBoxEdit1.Visible = True
                    LabelControl2.Text = "PO Status"
                    LabelControl12.Text = "Supplier"
                    cbType.Text = ""
                    ComboBoxEdit1.Text = ""
                Case "s3StockMaster"
                    rs.Open("")

                    If Not rs.EOF Then
                        rs.MoveFirst()
                        While Not rs.EOF
                            cbType.Properties.Items.Add(rs.Fields(0).Value)
                            rs.MoveNext()
                        End While
                    End If
                    rs.Close()
                    cbOrderMonitor.Visible = False
                    LabelControl1.Visible = False
                    LabelControl2.Visible = False
                    ComboBoxEdit1.Visible = False
                Case "s3Suppliers"
                    rs.Open("")

                    If Not rs.EOF Then
                        rs.MoveFirst()
                        While Not rs.EOF
                            cbType.Properties.Items.Add(rs.Fields(0).Value)
                            rs.MoveNext()
                        End While
                    End If
                    rs.Close()
                    cbOrderMonitor.Visible = False
                    LabelControl1.Visible = False
                    LabelControl2.Visible = False
                    ComboBoxEdit1.Visible = False
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Refills the type list for the chosen order monitor and forces the action to Update, so order
    ''' triggers built from these choices use the update templates. Any choice other than "New
    ''' Order" or "Invoiced" lists order statuses.
    ''' </summary>
    Private Sub cbOrderMonitor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOrderMonitor.SelectedIndexChanged
        'clear lists
        cbType.Properties.Items.Clear()

        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        If cbOrderMonitor.Text = "New Order" Then
            rs.Open("Select lDesc from s3OrderTypeLevel3 order by lDesc")
            ' tableField set here is recomputed by createTriggerEvent from the monitor text, so
            ' this value matters only until then.
            tableField = "sLevel3"
            If Not rs.EOF Then
                rs.MoveFirst()
                While Not rs.EOF
                    cbType.Properties.Items.Add(rs.Fields(0).Value)
                    rs.MoveNext()
                End While
            End If
            LabelControl12.Text = "Order Type"
            cbType.Text = ""
            cbAction.Text = "Update"
            rs.Close()
        ElseIf cbOrderMonitor.Text = "Invoiced" Then

            tableField = "INVOICED"
            ' "True" is the only choice offered. createTriggerEvent ignores the type text for this
            ' monitor and tests the column against 1.
            cbType.Properties.Items.Add("True")

            LabelControl12.Text = "Order Invoiced"
            cbType.Text = ""
            cbAction.Text = "Update"
        Else
            rs.Open("Select sDescription from s3OrderStatus order by sDescription")
            tableField = "OrdStatus"
            If Not rs.EOF Then
                rs.MoveFirst()
                While Not rs.EOF
                    cbType.Properties.Items.Add(rs.Fields(0).Value)
                    rs.MoveNext()
                End While
            End If
            LabelControl12.Text = "Order Status"
            cbType.Text = ""
            cbAction.Text = "Update"
            rs.Close()
        End If
    End Sub
    ''' <summary>
    ''' Mouse-hover handler for every control on the form. It uses the control's text as the help
    ''' topic, falling back to "Help" when the text is empty or cannot be read, and passes the form
    ''' and control names to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sHelp As String
        Try
            ' The text is read through late binding on Object, so a sender without a usable text
            ' property throws and is caught here.
            sHelp = sender.text
        Catch ex As Exception
            sHelp = "Help"
        End Try
        If sHelp = "" Then
            sHelp = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, handling child controls before the container itself, and
    ''' attaches DoHelp to each control's MouseHover. Calling it twice would attach the handler
    ''' twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        For Each ctr As Control In ParentCont.Controls
            If ctr.Controls.Count > 0 Then
                ItterateControls(ctr)
            End If
            Try
                AddHandler ctr.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Help handlers are attached once, when the form loads.
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure resetting myMum's flag does not stop
    ''' DelUserScreen from running with the form's Tag as a Long.
    ''' </summary>
    Private Sub frmEvents_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bCRMEvents = False
        Catch ex As Exception

        End Try

        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As Exception

        End Try
    End Sub
End Class
