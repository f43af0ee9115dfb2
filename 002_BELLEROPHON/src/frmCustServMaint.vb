''' <summary>
''' Windows form for keeping two customer-service lookup tables: communication types, shown as plain
''' text in a list box, and request types, shown as SYSID, code and description in a list view.
''' FormStart fills both lists through ADODB recordsets on myDad.myConnection. Adds and deletes run
''' SQL through the shared OleDbCommand on myDad.myOleConnection, and each successful change reloads
''' or updates its list. When the form is disposed it clears the parent's bCustServMaint flag and
''' removes the screen registered under the form's Tag. On load it applies the skin and hooks
''' MouseHover on every control to show help.
''' </summary>
Public Class frmCustServMaint
    ''' <summary>
    ''' Holds the key from GetNewSeed for the row being inserted; the string result is converted
    ''' back to Long on assignment.
    ''' </summary>
    Private myNewSYSID As Long
    Private mySQLCommand As String
    Private myMain As frmBellerophon
    ''' <summary>
    ''' Shared by every add and delete handler; CommandText and Connection are set again before each
    ''' execution.
    ''' </summary>
    Private myExec As New System.Data.OleDb.OleDbCommand
    Private iAloop As Integer
    Public myMum As frmBellerophon
    Public MainForm As System.Windows.Forms.Form
    Public myDad As frmBellerophon

    ''' <summary>
    ''' The base background is painted first, then covered with a diagonal gradient from white to
    ''' the standard colour, unless bRemote is True; On Error Resume Next lets a drawing failure
    ''' pass silently.
    ''' </summary>
    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim formGraphics As System.Drawing.Graphics = e.Graphics
        Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(MyBase.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then
            formGraphics.FillRectangle(myBrush, MyBase.ClientRectangle)
        End If
        myBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Each cleanup step has its own Try so that a failure in the first, such as myMum being
    ''' Nothing, still lets DelUserScreen run; a non-numeric Tag makes CLng throw, and that error is
    ''' swallowed.
    ''' </summary>
    Private Sub frmCustServMaint_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bCustServMaint = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on Load despite its name and applies the shared skin to this form.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Public Sub FormStart()
        PopComType()
        PopReqType()
    End Sub


    ''' <summary>
    ''' Cursor type 1 opens a keyset cursor so RecordCount is known; the list is cleared only after
    ''' Open succeeds, so a failed query leaves the old items showing.
    ''' </summary>
    Private Sub PopComType()
        Dim myRst As ADODB.Recordset
        Dim mySQL As String
        Try
            myRst = New ADODB.Recordset
            mySQL = "SELECT * FROM s3CUSTSERVICECOMTYPE ORDER BY cCOMTYPE"
            myRst.Open(mySQL, myDad.myConnection, 1, ADODB.LockTypeEnum.adLockUnspecified)
            lboxCom.Items.Clear()
            If myRst.RecordCount > 0 Then
                myRst.MoveFirst()
                While Not myRst.EOF
                    lboxCom.Items.Add(myRst.Fields("cCOMTYPE").Value)
                    myRst.MoveNext()
                End While
            End If
            myRst.Close()

        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Retrieving the Communication Types.", "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Each row becomes a list view item with SYSID as its text and code and description as
    ''' sub-items, e.g. SYSID 12, code "CMP", description "Complaint" gives "12" | "CMP" |
    ''' "Complaint"; btnDelReqType reads SYSID back from that first column.
    ''' </summary>
    Private Sub PopReqType()
        'SYSID
        Dim myID As Long
        Dim mySQL As String
        Dim myRst As ADODB.Recordset
        Dim myItem As ListViewItem
        Try
            myRst = New ADODB.Recordset
            myID = 0
            mySQL = "SELECT * FROM s3CUSTSERVICEREQTYPE ORDER BY cREQDESC"
            myRst.Open(mySQL, myDad.myConnection, 1, ADODB.LockTypeEnum.adLockUnspecified)
            lviewReqType.Items.Clear()
            If myRst.RecordCount > 0 Then
                myRst.MoveFirst()
                While Not myRst.EOF
                    myID = myRst.Fields("SYSID").Value
                    myItem = New ListViewItem(CStr(myID))
                    myItem.SubItems.Add(myRst.Fields("cREQCODE").Value)
                    myItem.SubItems.Add(myRst.Fields("cREQDESC").Value)
                    lviewReqType.Items.AddRange(New ListViewItem() {myItem})
                    myRst.MoveNext()
                End While
            End If
            myRst.Close()
        Catch ex As Exception
            ' Closes a recordset left open by a failure partway through the read before the error
            ' is reported.
            If myRst IsNot Nothing AndAlso myRst.State = ADODB.ObjectStateEnum.adStateOpen Then myRst.Close()
            cMsgBoxOK("Ok", "There was an Error Retrieving the Request Types.", "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes rows whose column equals the selected list box text; apostrophes are doubled, so
    ''' O'Neil becomes 'O''Neil'. With no selection nothing happens, and the list item is removed
    ''' locally rather than reloaded.
    ''' </summary>
    Private Sub DeleteItem(ByVal myListBox As ListBox, ByVal myMessage As String, ByVal myTable As String, ByVal myCol As String)
        If myListBox.SelectedIndex >= 0 Then
            Try
                If cMsgBox("Yes", "No", "Are you sure you want to Permanently Delete this " & myMessage & "?", "Please Confirm") = 1 Then
                    myMain = myDad
                    mySQLCommand = "DELETE FROM " + myTable + " WHERE " + myCol + "='" + Replace(CStr(myListBox.SelectedItem), "'", "''") + "'"
                    myExec.CommandText = mySQLCommand
                    myExec.Connection = myMain.myOleConnection
                    myExec.ExecuteScalar()
                    ' Reached only after the DELETE succeeds; if it throws, the catch reports the
                    ' error and the list keeps the item.
                    myListBox.Items.RemoveAt(myListBox.SelectedIndex)
                    cMsgBox("Ok", "Cancel", "The " & myMessage & " was Deleted.", "Success")
                Else
                    cMsgBox("Ok", "Cancel", "Delete Aborted.", "Confirmation")
                End If
            Catch ex As Exception
                cMsgBox("Ok", "Cancel", "There was an Error Deleting the " & myMessage & ".", "Error")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' The duplicate test compares the untrimmed text with each listed item, so " Email" does not
    ''' match "Email"; blank or whitespace-only text is rejected before any check.
    ''' </summary>
    Private Sub btnAddComType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddComType.Click
        If Trim(txtAddComType.Text) <> "" Then
            Dim myDup As Boolean = False
            For iAloop = 0 To Me.lboxCom.Items.Count - 1
                If txtAddComType.Text = Me.lboxCom.Items.Item(iAloop) Then
                    myDup = True
                End If
            Next
            If myDup = True Then
                cMsgBoxOK("Ok", "The Communication Type Already Exists. Please Check and Re-Enter.", "Error")
                txtAddComType.Focus()
                Exit Sub
            End If
            If cMsgBox("Yes", "No", "Add the New Communication Type?", "Please Confirm") = 1 Then
                Try
                    myMain = myDad
                    ' The new key comes from GetNewSeed on the main form, not from the table
                    ' itself.
                    myNewSYSID = GetNewSeed(myMain).ToString

                    mySQLCommand = "INSERT INTO s3CUSTSERVICECOMTYPE (SYSID,cCOMTYPE) VALUES "
                    mySQLCommand = mySQLCommand & "(" & Me.myNewSYSID.ToString & ""
                    ' The text passes through CheckString before it is quoted into the INSERT.
                    mySQLCommand = mySQLCommand & ",'" & CheckString(txtAddComType.Text) & "')"
                    myExec.CommandText = mySQLCommand
                    myExec.Connection = myMain.myOleConnection
                    myExec.ExecuteScalar()
                    txtAddComType.Text = ""
                    ' Reloading the list shows the new entry in its sorted place.
                    Call PopComType()
                    cMsgBoxOK("Ok", "The New Communication Type was Added.", "Success")
                Catch
                    cMsgBoxOK("Ok", "Error Adding New Communication Type.", "Error")
                End Try
            End If
        Else
            cMsgBoxOK("Ok", "New Communication Type cannot be Blank.", "Error")
        End If
    End Sub
    Private Sub btnAddReqType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddReqType.Click
        ' Both the code and the description must be non-blank; And evaluates both trims.
        If Trim(txtReqCode.Text) <> "" And Trim(txtAddReqType.Text) <> "" Then
            Dim myDup As Boolean = False
            ' GetID returning nonzero means a matching row exists; code and description are
            ' checked separately, so a match on either blocks the add.
            If GetID("SYSID", "s3CUSTSERVICEREQTYPE", "cREQCODE='" & Replace(txtReqCode.Text, "'", "''") & "'", myDad) <> 0 Then
                myDup = True
            End If
            If GetID("SYSID", "s3CUSTSERVICEREQTYPE", "cREQDESC='" & Replace(txtAddReqType.Text, "'", "''") & "'", myDad) <> 0 Then
                myDup = True
            End If
            If myDup = True Then
                cMsgBoxOK("Ok", "The Request Type Code/Description Already Exists. Please Check and Re-Enter.", "Error")
                Exit Sub
            End If
            If cMsgBox("Yes", "No", "Add the New Request Type?", "Please Confirm") = 1 Then
                Try
                    myMain = myDad
                    ' Same key source as the communication-type insert.
                    myNewSYSID = GetNewSeed(myMain).ToString

                    mySQLCommand = "INSERT INTO s3CUSTSERVICEREQTYPE (SYSID,cREQCODE,cREQDESC) VALUES "
                    mySQLCommand = mySQLCommand & "(" & Me.myNewSYSID.ToString & ",'"
                    mySQLCommand = mySQLCommand & CheckString(txtReqCode.Text) & "','"
                    mySQLCommand = mySQLCommand & CheckString(txtAddReqType.Text) & "')"
                    myExec.CommandText = mySQLCommand
                    myExec.Connection = myMain.myOleConnection
                    myExec.ExecuteScalar()
                    txtReqCode.Text = ""
                    txtAddReqType.Text = ""
                    ' Reload so the list view shows the new SYSID and sorted order.
                    Call PopReqType()
                    cMsgBoxOK("Ok", "The New Request Type Was Added.", "Success")
                Catch
                    cMsgBoxOK("Ok", "Error Adding New Request Type.", "Error")
                End Try
            End If
        Else
            cMsgBoxOK("Ok", "New Communication Type Code/Description cannot be Blank.", "Error")
        End If
    End Sub

    Private Sub btnDelComType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelComType.Click
        Call DeleteItem(lboxCom, "Communication Type", "s3CUSTSERVICECOMTYPE", "cCOMTYPE")
    End Sub

    ''' <summary>
    ''' There is no selection check: with nothing selected, indexing SelectedItems throws after the
    ''' user confirms, and the catch shows the error message.
    ''' </summary>
    Private Sub btnDelReqType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReqType.Click
        Try
            If cMsgBox("Yes", "No", "Are you sure you want to Permanently Delete the Request Type?", "Please Confirm") = 1 Then
                myMain = myDad
                ' SYSID is taken from the first column, where PopReqType stored it; CLng makes it
                ' numeric, so it goes unquoted into the WHERE clause.
                mySQLCommand = "DELETE FROM s3CUSTSERVICEREQTYPE WHERE SYSID=" & CLng(lviewReqType.SelectedItems.Item(0).SubItems.Item(0).Text)
                myExec.CommandText = mySQLCommand
                myExec.Connection = myMain.myOleConnection
                myExec.ExecuteScalar()
                ' Reloaded from the table, unlike DeleteItem, which removes the list box entry
                ' locally.
                Call PopReqType()
                cMsgBoxOK("Ok", "The Selected Request Type was Deleted.", "Success")
            Else
                cMsgBoxOK("Ok", "Delete Aborted.", "Confirmation")
            End If
        Catch
            cMsgBoxOK("Ok", "There was an Error Deleting the Selected Request Type.", "Error")
        End Try

    End Sub

    Private Sub txtAddComType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddComType.TextChanged

    End Sub

    ''' <summary>
    ''' The sender's Text is read late-bound as the help title; it falls back to "Help" when the
    ''' read throws or returns an empty string.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim mySender As String
        Try
            mySender = sender.text
        Catch ex As Exception
            mySender = "Help"
        End Try
        If mySender = "" Then mySender = "Help"
        ' puts the help status of a control on message box
        ShowHelp(Me.Name, sender.Name, myDad, mySender, Nothing)
    End Sub
    ''' <summary>
    ''' Recurses depth-first, so child controls get their handler before their container; every
    ''' control at every depth ends up wired to DoHelp.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each CurrentCont As Control In ParentCont.Controls
            If CurrentCont.Controls.Count > 0 Then
                ItterateControls(CurrentCont)
            End If
            Try
                AddHandler CurrentCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A second Load handler; it wires help hover on all controls, alongside the skinning done by
    ''' frmBlank_Activated.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
