''' <summary>
''' Fills a combo box with every event name from agEvents when the form loads, and on a button click
''' lists the tasks and child tasks linked to the chosen event. getEvent turns the name into an ID
''' through getID, then joins the event to its tasks. A second Load handler walks every control and
''' attaches a hover handler that opens help. The myDad field must be set before the form loads,
''' since every query runs on its myConnection.
''' </summary>
Public Class frmViewEvents
    Public myDad As frmBellerophon

    Public Sub getEvent(ByVal name As String)
        Dim myRecordset As New ADODB.Recordset
        lbTasks.Items.Clear()
        myRecordset.ActiveConnection = myDad.myConnection
        ' The right outer join keeps task links that have no child task, so those rows come back
        ' with an empty Child column.
        Dim strSQL As String = "SELECT     agEVENTS.sEventName, agTASKADMIN_1.sTaskName AS Task, agTASKADMIN.sTaskName AS Child"
        strSQL &= " FROM         agTASKADMIN RIGHT OUTER JOIN "
        strSQL &= "agTASKEVENTS INNER JOIN "
        strSQL &= "agEVENTS ON agTASKEVENTS.sysEventID = agEVENTS.sysEventID INNER JOIN"
        strSQL &= " agTASKADMIN AS agTASKADMIN_1 ON agTASKEVENTS.sysTaskID = agTASKADMIN_1.sysTaskAdmin ON agTASKADMIN.sysTaskAdmin = agTASKEVENTS.sysChildID"
        ' If no event has this name, getID returns -1, which matches no row, so the "no events"
        ' message appears.
        strSQL &= " WHERE agEVENTS.sysEventID = " & getID("agEvents", "sEventName", name, "sysEventID")
        myRecordset.Open(strSQL)
        If Not myRecordset.EOF Then
            myRecordset.MoveFirst()
            Do While Not myRecordset.EOF
                lbTasks.Items.Add(myRecordset.Fields("task").Value)
                ' When a link has no child, only the parent task name is added; otherwise the
                ' child is listed right under its parent.
                If myRecordset.Fields("child").Value.ToString.Length > 0 Then
                    lbTasks.Items.Add(myRecordset.Fields("child").Value)
                End If
                myRecordset.MoveNext()
            Loop
        Else
            MsgBox("There were no events matching that name found.", MsgBoxStyle.Critical, "No events found.")
        End If
        myRecordset.Close()
    End Sub
    ''' <summary>
    ''' Returns the idField value of the first matching row, or -1 when nothing matches; table,
    ''' column and idField go into the SQL as written.
    ''' </summary>
    Public Function getID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String) As Integer
        Dim myRecordset As New ADODB.Recordset
        Dim myString As String
        If value.Length = 0 Then
            ' An empty value gives the pattern '%%', which matches any non-null column value, so
            ' the first row's ID comes back.
            myString = "Select " & idField & " from " & table & " where " & column & " like '%" & value & "%'"
        Else
            ' Single quotes are doubled so a name like O'Brien stays inside the SQL string
            ' literal.
            myString = "Select " & idField & " from " & table & " where " & column & " = '" & value.Replace("'", "''") & "'"
        End If
        myRecordset.ActiveConnection = myDad.myConnection
        myRecordset.Open(myString)
        If myRecordset.EOF Then
            myRecordset.Close()
            Return -1
        End If
        myRecordset.MoveFirst()
        Dim myID As Integer = CInt(myRecordset.Fields(idField).Value)
        myRecordset.Close()
        Return myID
    End Function
    Private Sub frmViewEvents_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cbEvents.Properties.Items.Clear()
        Dim myRecordset As New ADODB.Recordset
        myRecordset.ActiveConnection = myDad.myConnection
        myRecordset.Open("Select * from agEvents order by sEventName")
        If myRecordset.EOF = False Then
            myRecordset.MoveFirst()
            Do While myRecordset.EOF = False
                Me.cbEvents.Properties.Items.Add(myRecordset.Fields("sEventName").Value)
                myRecordset.MoveNext()
            Loop
        End If
        myRecordset.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        getEvent(cbEvents.Text)
    End Sub
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim myName As String
        Try
            ' The text is read late-bound, so a control without a text property falls back to the
            ' title "Help".
            myName = sender.text
        Catch ex As Exception
            myName = "Help"
        End Try
        If myName = "" Then myName = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myName, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)
        Dim X As Windows.Forms.Control
        ' Recurses into a control's children before attaching the control's own handler, so nested
        ' controls at every depth get hover help.
        For Each X In ParentCont.Controls
            If X.Controls.Count > 0 Then ItterateControls(X)
            Try
                AddHandler X.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
