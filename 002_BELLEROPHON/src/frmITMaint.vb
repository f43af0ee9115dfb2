' Maintains three lookup lists (system types, affected systems and tasks), each held in its own
' table and shown in its own list box. ITmainStart fills all three boxes from ADODB recordsets on
' myDad.myConnection, so myDad must be set before it or any button is used. Add buttons reject
' blank or already-listed text, insert a row keyed by a fresh seed through the shared OleDb
' command on myDad.myOleConnection, then reload that list. Delete buttons share DeleteItem, which
' removes rows by their text value. On load, the form applies its skin and wires hover help onto
' every control; on disposal, it clears a flag on myMum and unregisters the screen.
Option Strict Off
Option Explicit On
Friend Class frmITMaint
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Holds the key from GetNewSeed for the most recent insert; each add overwrites it.
	''' </summary>
	Dim myNewSYSID As Long
	Dim mySQLCommand As String
	Private myMain As frmBellerophon
    ''' <summary>
    ''' One command object serves every add and delete; each use resets CommandText, Parameters and
    ''' Connection first, so nothing carries over between calls.
    ''' </summary>
    Dim myExec As New OleDb.OleDbCommand
	Dim iAloop As Integer
	Public myMum As frmBellerophon
	Public MainForm As System.Windows.Forms.Form
	Public myDad As frmBellerophon
    ''' <summary>
    ''' Paints a diagonal gradient from white to the stdC colour unless bRemote is set; On Error
    ''' Resume Next lets a failing brush or fill pass silently.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        On Error Resume Next
        'Create a BRUSH
        Dim BC As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        'Paint the Client Area
        If Not bRemote Then
            e.Graphics.FillRectangle(BC, ClientRectangle)
        End If

        'Release the brush
        BC.Dispose()
    End Sub

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	''' <summary>
	''' Despite its name, this handles Load, so the skin is applied once, alongside frmGen_Load.
	''' </summary>
	Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
	
	''' <summary>
	''' Reloads the list in name order from the table; SYSID is read but discarded, so list entries
	''' are plain text and DeleteItem must match rows by text. On error, the recordset is closed if
	''' still open and the exception text is shown.
	''' </summary>
	Private Sub PopSystemType()
		Dim mySQL As String
		Dim myRecCount As Long
		Dim i As Integer
		
		Dim myRec As New ADODB.Recordset
		Try
			
            mySQL = "SELECT SYSID,hSYSTEMTYPE FROM s3ITHELPDESKSYSTEMTYPE ORDER BY hSYSTEMTYPE"
			myRec.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
			myRecCount = myRec.RecordCount
			
			lboxSystemType.Items.Clear()
			If myRecCount > 0 Then
				myRec.MoveFirst()
				' Steps RecordCount times instead of testing EOF, relying on the keyset cursor to
				' report a real count; a count of -1 fails the > 0 test and leaves the list empty.
				For i = 0 To myRecCount - 1
					' Trim strips padding, so a stored value with spaces appears, and is later
					' deleted, by its trimmed text.
					lboxSystemType.Items.Add(Trim(myRec.Fields(("hSYSTEMTYPE")).Value))
					myRec.MoveNext()
				Next 
			End If
			myRec.Close()
			
		Catch excep As Exception
			If myRec.State <> ADODB.ObjectStateEnum.adStateClosed Then myRec.Close()
            cMsgBox("Ok", "Cancel", excep.ToString, "Error", False, False)
		End Try
	End Sub
	
	''' <summary>
	''' Same load pattern as PopSystemType, over the affected-system table.
	''' </summary>
	Private Sub PopAffectedSystem()
		Dim mySQL As String
		Dim myRecCount As Long
		Dim i As Integer
		
		Dim myRec As New ADODB.Recordset
		Try
			
            mySQL = "SELECT SYSID,hSYSTEM FROM s3ITHELPDESKSYSTEM ORDER BY hSYSTEM"
			myRec.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
			myRecCount = myRec.RecordCount
			
			lboxAffectedSystem.Items.Clear()
			If myRecCount > 0 Then
				myRec.MoveFirst()
				For i = 0 To myRecCount - 1
					lboxAffectedSystem.Items.Add(Trim(myRec.Fields(("hSYSTEM")).Value))
					myRec.MoveNext()
				Next 
			End If
			myRec.Close()
			
		Catch excep As Exception
			If myRec.State <> ADODB.ObjectStateEnum.adStateClosed Then myRec.Close()
            cMsgBox("Ok", "Cancel", excep.ToString, "Error", False, False)
		End Try
	End Sub
	
	Private Sub PopTasks()
		Dim mySQL As String
		Dim myRecCount As Long
		Dim i As Integer
		
		Dim myRec As New ADODB.Recordset
		Try
			
            ' No ORDER BY here, so tasks appear in whatever order the provider returns.
            mySQL = "SELECT SYSID,hTASKS FROM s3ITHELPDESKTASKS"
			myRec.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
			myRecCount = myRec.RecordCount
			
			lboxTasks.Items.Clear()
			If myRecCount > 0 Then
				myRec.MoveFirst()
				For i = 0 To myRecCount - 1
					lboxTasks.Items.Add(Trim(myRec.Fields(("hTASKS")).Value))
					myRec.MoveNext()
				Next 
			End If
			myRec.Close()
			
		Catch excep As Exception
			If myRec.State <> ADODB.ObjectStateEnum.adStateClosed Then myRec.Close()
            cMsgBox("Ok", "Cancel", excep.ToString, "Error", False, False)
		End Try
	End Sub
	
	''' <summary>
	''' Fills all three list boxes; each loader uses myDad.myConnection, so myDad must already be
	''' assigned.
	''' </summary>
	Public Sub ITmainStart()
		PopSystemType()
		PopAffectedSystem()
		PopTasks()
	End Sub
	
	Private Sub btnAddSystemType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddSystemType.Click
		Dim blnExists As Boolean
		
		'** Verify Value Added
		If txtAddSystemType.Text = "" Then Exit Sub
		
		'** Verify Value not Already Added
		blnExists = False
		For iAloop = 0 To lboxSystemType.Items.Count - 1
			' Plain equality with the default binary comparison, so "Server" and "server" count as
			' different and both can be added.
			If txtAddSystemType.Text = (lboxSystemType.Items.Item(iAloop)) Then
				blnExists = True
			End If
		Next 
		
		'** Add Value
		If blnExists = True Then
            cMsgBox("Ok", "Cancel", "The System Type Already Exists. Please Check and Re-Enter.", "Error", False, False)
			txtAddSystemType.Focus()
		Else
			Try
                myMain = myDad
                ' The seed is turned into text and back to Long; a non-numeric seed throws and
                ' lands in the Catch below.
                myNewSYSID = CLng(s3GBCode.GetNewSeed(myMain).ToString)
				mySQLCommand = "INSERT INTO s3ITHELPDESKSYSTEMTYPE (SYSID,hSYSTEMTYPE) VALUES "
				' The key is written into the SQL as a number, while the user text goes through
				' the positional ? parameter; OleDb binds by position, so the parameter name is
				' only a label.
				mySQLCommand = mySQLCommand & "(" & myNewSYSID.ToString & ",?)"
				myExec.CommandText = mySQLCommand
				myExec.Parameters.Clear()
				myExec.Parameters.AddWithValue("@hSYSTEMTYPE", txtAddSystemType.Text)
                myExec.Connection = myMain.myOleConnection
				myExec.ExecuteScalar()
				txtAddSystemType.Text = ""
				' Reloading after the insert places the new entry in sorted position, unlike
				' deletes, which edit the list in place.
				PopSystemType()
                cMsgBox("Ok", "Cancel", "The New System Type Was Added.", "Success", False, False)
			Catch 
                cMsgBox("Ok", "Cancel", "Error Adding New System Type.", "Error", False, False)
			End Try
		End If
	End Sub
	
	''' <summary>
	''' Keeps the panel 20 narrower and 100 shorter than the form; for example, an 800 by 600 form
	''' gives a 780 by 500 panel.
	''' </summary>
	Private Sub frmITMaint_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
		pMaint.Width = Me.Width - 20
		pMaint.Height = Me.Height - 100
	End Sub
	
	''' <summary>
	''' Same add flow as system types, against the affected-system table and list.
	''' </summary>
	Private Sub btnAddAffectedSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAffectedSystem.Click
		Dim blnExists As Boolean
		
		'** Verify Value Added
		If txtAddAffectedSystem.Text = "" Then Exit Sub
		
		'** Verify Value not Already Added
		blnExists = False
		For iAloop = 0 To lboxAffectedSystem.Items.Count - 1
			If txtAddAffectedSystem.Text = (lboxAffectedSystem.Items.Item(iAloop)) Then
				blnExists = True
			End If
		Next 
		
		'** Add Value
		If blnExists = True Then
            cMsgBox("Ok", "Cancel", "The Affected System Already Exists. Please Check and Re-Enter.", "Error", False, False)
			txtAddAffectedSystem.Focus()
		Else
			Try
                myMain = myDad
                myNewSYSID = CLng(s3GBCode.GetNewSeed(myMain).ToString)
				mySQLCommand = "INSERT INTO s3ITHELPDESKSYSTEM (SYSID,hSYSTEM) VALUES "
				mySQLCommand = mySQLCommand & "(" & myNewSYSID.ToString & ",?)"
				myExec.CommandText = mySQLCommand
				myExec.Parameters.Clear()
				myExec.Parameters.AddWithValue("@hSYSTEM", txtAddAffectedSystem.Text)
                myExec.Connection = myMain.myOleConnection
                myExec.ExecuteScalar()
				txtAddAffectedSystem.Text = ""
				PopAffectedSystem()
                cMsgBox("Ok", "Cancel", "The New Affected System Was Added.", "Success", False, False)
			Catch 
                cMsgBox("Ok", "Cancel", "Error Adding New Affected System.", "Error", False, False)
			End Try
		End If
	End Sub
	
	''' <summary>
	''' Same add flow, against the tasks table and list.
	''' </summary>
	Private Sub btnAddTask_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTask.Click
		Dim blnExists As Boolean
		
		'** Verify Value Added
		If txtAddTask.Text = "" Then Exit Sub
		
		'** Verify Value not Already Added
		blnExists = False
		For iAloop = 0 To lboxTasks.Items.Count - 1
			If txtAddTask.Text = (lboxTasks.Items.Item(iAloop)) Then
				blnExists = True
			End If
		Next 
		
		'** Add Value
		If blnExists = True Then
            cMsgBox("Ok", "Cancel", "The Task Already Exists. Please Check and Re-Enter.", "Error", False, False)
			txtAddTask.Focus()
		Else
			Try
                myMain = myDad
                myNewSYSID = CLng(s3GBCode.GetNewSeed(myMain).ToString)
				mySQLCommand = "INSERT INTO s3ITHELPDESKTASKS (SYSID,hTASKS) VALUES "
				mySQLCommand = mySQLCommand & "(" & myNewSYSID.ToString & ",?)"
				myExec.CommandText = mySQLCommand
				myExec.Parameters.Clear()
				myExec.Parameters.AddWithValue("@hTASKS", txtAddTask.Text)
                myExec.Connection = myMain.myOleConnection
				myExec.ExecuteScalar()
				txtAddTask.Text = ""
				PopTasks()
                cMsgBox("Ok", "Cancel", "The New Task Was Added.", "Success", False, False)
			Catch 
                cMsgBox("Ok", "Cancel", "Error Adding Task.", "Error", False, False)
			End Try
		End If
	End Sub
	
	Private Sub btnDelSystemType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelSystemType.Click
		DeleteItem(lboxSystemType, "System Type", "s3ITHELPDESKSYSTEMTYPE", "hSYSTEMTYPE")
	End Sub
	
	''' <summary>
	''' Does nothing without a selection. A cMsgBox result of 1 is taken as confirmation. The table
	''' and column names are concatenated from the callers' constants, and the selected text is
	''' passed as a parameter, so every row whose text equals it is deleted, not one SYSID.
	''' </summary>
	Private Sub DeleteItem(ByVal myListBox As System.Windows.Forms.ListBox, ByVal myMessage As String, ByVal myTable As String, ByVal myCol As String)
		If myListBox.SelectedIndex >= 0 Then
			Try
				If cMsgBox("Yes", "No", "Are you sure you want to Permanently Delete this " & myMessage & "?", "Please Confirm", False, False) = 1 Then
                    myMain = myDad
					mySQLCommand = "DELETE FROM " & myTable & " WHERE " & myCol & "=?"
					myExec.CommandText = mySQLCommand
					myExec.Parameters.Clear()
					myExec.Parameters.AddWithValue("@" & myCol, CStr(myListBox.SelectedItem))
                    myExec.Connection = myMain.myOleConnection
					myExec.ExecuteScalar()
					' Runs only after the delete succeeded, so a failed delete leaves the list
					' untouched; the list is not reloaded.
					myListBox.Items.RemoveAt(myListBox.SelectedIndex)
                    cMsgBox("Ok", "Cancel", "The " & myMessage & " was Deleted.", "Success", False, False)
				Else
                    cMsgBox("Ok", "Cancel", "Delete Aborted.", "Confirmation", False, False)
				End If
			Catch 
                cMsgBox("Ok", "Cancel", "There was an Error Deleting the " & myMessage & ".", "Error", False, False)
			End Try
		End If
	End Sub
	
	Private Sub btnDelAffectedSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelAffectedSystem.Click
		DeleteItem(lboxAffectedSystem, "Affected System", "s3ITHELPDESKSYSTEM", "hSYSTEM")
	End Sub
	
	Private Sub btnDelTask_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelTask.Click
		DeleteItem(lboxTasks, "Task", "s3ITHELPDESKTASKS", "hTASKS")
	End Sub
	
	''' <summary>
	''' Each step has its own Try, so a missing myMum does not stop DelUserScreen from running with
	''' the form's Tag.
	''' </summary>
	Private Sub frmITMaint_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
		Try
			myMum.bITMaint = False
		Catch excep As Exception
		End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch excep As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Hover handler: uses the sender's late-bound Text as the help title, falling back to "Help"
    ''' when it cannot be read or is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        'If we are to view help, Call Sub and pass parameters
        Dim mytext As String
        Try
            mytext = sender.text
        Catch excep As Exception
            mytext = "Help"
        End Try
        If mytext = "" Then mytext = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, mytext, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth first and hooks MouseHover on containers and leaves
    ''' alike; a second call would attach the handler twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each tempcontrol As Control In ParentCont.Controls
            If tempcontrol.Controls.Count > 0 Then ItterateControls(tempcontrol)
            Try
                AddHandler tempcontrol.MouseHover, AddressOf DoHelp
            Catch excep As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' A second Load handler, which wires hover help across the entire form.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
