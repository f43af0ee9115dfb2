' Keeps the job editor's priority, estimated completion date and job grid in step, and wires up
' help, navigation and clipboard actions. A priority change in new or update mode stamps an audit
' line into the notes and then resolves a maintenance record for the chosen sub-category.
' SetEstDateByPriority reads that record's day count for the priority and turns it into a
' weekday-only target date. The blnNew and blnUpdate flags decide whether edits are stamped and
' dates recalculated. Every query runs through the shared myexec command on myDad's connection, so
' each query sets both the command text and the connection before it runs.
Imports System.Data.OleDb
Imports System.Array
Imports System.Data
Partial Public Class frmCustServJobs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' In update mode it logs the old and new priority to the notes. In new or update mode it then
    ''' checks each ComboBoxEdit in pnlSingleType against agHELPDESKMAIN, and for each one flagged
    ''' bDEFAULT it resolves main ID, then maintenance ID, then the estimated date. Any exception,
    ''' including those thrown inside SetEstDateByPriority, ends in the single error message below.
    ''' </summary>
    Private Sub comboboxPriority_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxPriority.SelectedIndexChanged
        Try
            Dim myAdd As String
            Dim myCombobox As DevExpress.XtraEditors.ComboBoxEdit
            Dim myDefSQL As String
            Dim myDef As Object
            Dim myJobID As Long

            If blnUpdate = True Then
                'Stamp change in description
                myAdd = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser()) & " Changed the PRIORITY from " & myOldPriority & " to " & comboboxPriority.Text
                ' The stamp holds the date in cnstDTBOUTFORMAT, the time as HH:mm and the
                ' upper-cased user, so each change adds one dated line to the end of the existing
                ' notes.
                memoNotes.Text = memoNotes.Text & myAdd & ControlChars.CrLf
                blnPriorityUpdated = True

                'Reset old
                myOldPriority = comboboxPriority.Text
            End If

            myCombobox = Nothing
            If blnNew = True Or blnUpdate = True Then
                'Work out which ID is associated to the associated Priority and reset est date 
                For iAloop = 0 To pnlSingleType.Controls.Count - 1
                    If TypeOf (pnlSingleType.Controls(iAloop)) Is DevExpress.XtraEditors.ComboBoxEdit Then
                        myCombobox = pnlSingleType.Controls(iAloop)
                        ' Mid(name, 9) drops the first eight characters of the control name, so a
                        ' combobox named "comboboxNetwork" is looked up with the description
                        ' "Network". Only the department in myDeptID is searched.
                        myDefSQL = "SELECT bDEFAULT FROM agHELPDESKMAIN WHERE agHELPDESKMAIN.sDESC='" & Mid(myCombobox.Name, 9) & "' AND iDEPTID=" & myDeptID.ToString
                        myexec.CommandText = myDefSQL
                        myexec.Connection = myDad.myOleConnection
                        myDef = myexec.ExecuteScalar
                        ' ExecuteScalar gives Nothing when no row matches, so a control with no
                        ' main record is skipped.
                        If Not myDef Is Nothing Then
                            If FixNullBool(myDef) = True Then
                                'See if the Sub ID & update est date if a priority has been slected - true at change of main & sub id
                                myDefSQL = "SELECT SYSHELPDESKMAIN FROM agHELPDESKMAIN WHERE sDESC='" & Mid(myCombobox.Name, 9) & "' AND iDEPTID=" & myDeptID.ToString
                                myexec.CommandText = myDefSQL
                                myexec.Connection = myDad.myOleConnection
                                ' A missing row converts to 0. A DBNull value throws an
                                ' InvalidCastException, which the outer Catch handles.
                                myJobID = CType(myexec.ExecuteScalar, Long)
                                ' If no sub-category has been picked in this combobox, the date is
                                ' left unchanged.
                                If myCombobox.Text <> "" Then
                                    'Days required is attahed to the Sub ID
                                    myDefSQL = "SELECT agHELPDESKMAINTENANCE.SYSHELPDESKMAINTENANCE FROM agHELPDESKMAINTENANCE INNER JOIN agHELPDESKSUB ON agHELPDESKMAINTENANCE.iASSOCIATEDITEM =agHELPDESKSUB.SYSHELPDESKSUB WHERE agHELPDESKSUB.iMAINID=" & myJobID.ToString & " AND agHELPDESKSUB.sDESC=? AND agHELPDESKMAINTENANCE.iDEPTID=" & myDeptID.ToString
                                    myexec.CommandText = myDefSQL
                                    myexec.Connection = myDad.myOleConnection
                                    ' Parameters are cleared before and after this query because
                                    ' myexec is shared. The OleDb provider binds "?" by position,
                                    ' so the "@sDESC" name has no effect on the binding.
                                    myexec.Parameters.Clear()
                                    myexec.Parameters.AddWithValue("@sDESC", myCombobox.Text)
                                    ' myJobID now holds the maintenance SYSID of the selected sub,
                                    ' not the main ID.
                                    myJobID = CType(myexec.ExecuteScalar, Long)
                                    ' Without this clear, the next query on myexec that has no
                                    ' placeholder would still carry the sub description parameter.
                                    myexec.Parameters.Clear()
                                    'Set est date
                                    SetEstDateByPriority(myJobID)
                                End If
                            End If
                        End If
                    End If
                Next

            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "Error Setting Estimated Completion Date", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Takes a maintenance SYSID, reads the number of days stored for the current priority, and
    ''' moves the estimated date forward from now by that many weekdays. Outside new or update mode
    ''' it does nothing.
    ''' </summary>
    Private Sub SetEstDateByPriority(ByVal iMaintID As Long)
        Dim myNowPlus As Date
        Dim iDayCount As Double
        Dim dblDays As Double
        Dim iInc As Integer
        Dim myObject As Object
        Dim myCol As String
        Dim mySQLString As String
        Dim sPriority As String

        If blnNew = True Or blnUpdate = True Then
            dblDays = 0
            myCol = ""
            ' An unmatched or empty priority leaves myCol empty. The SELECT then names no column,
            ' and ExecuteScalar throws to the caller.
            sPriority = UCase(comboboxPriority.Text)
            If sPriority = "URGENT" Then myCol = "iURGENT"
            If sPriority = "VERY HIGH" Then myCol = "iVERYHIGH"
            If sPriority = "HIGH" Then myCol = "iHIGH"
            If sPriority = "MEDIUM" Then myCol = "iMEDIUM"
            If sPriority = "LOW" Then myCol = "iLOW"
            If sPriority = "VERY LOW" Then myCol = "iVERYLOW"

            mySQLString = "SELECT agHELPDESKMAINTENANCE." & myCol & " FROM agHELPDESKMAINTENANCE WHERE SYSHELPDESKMAINTENANCE=" & iMaintID.ToString
            myexec.Connection = myDad.myOleConnection
            myexec.CommandText = mySQLString
            myObject = myexec.ExecuteScalar
            If Not myObject Is Nothing Then
                ' With no row, dblDays stays 0, the loop below never runs, and the estimate
                ' becomes the current time.
                dblDays = FixNullDbl(myObject)
            End If

            iDayCount = 0
            myNowPlus = Now
            iInc = 0
            ' Today counts as the first weekday. Example: 3 days on a Thursday counts Thu and Fri,
            ' skips Sat and Sun, and counts Mon, leaving iInc at 5, so the date lands on Tuesday.
            ' Math.Round uses banker's rounding, so 2.5 days becomes 2.
            While iDayCount < Math.Round(dblDays)
                If Now.AddDays(iInc).DayOfWeek <> DayOfWeek.Saturday And Now.AddDays(iInc).DayOfWeek <> DayOfWeek.Sunday Then iDayCount += 1
                If iDayCount <= dblDays Then iInc += 1
            End While

            myNowPlus = Now
            myNowPlus = myNowPlus.AddDays(iInc)

            comboboxEstDate.EditValue = myNowPlus
        End If
    End Sub
    ''' <summary>
    ''' Returns the first non-null value of myField from the rows matching myWhere. myWhere must be
    ''' a complete condition because " AND ... IS NOT NULL" is appended to it. No row gives 0. The
    ''' function writes to the shared mySQLString rather than a local variable.
    ''' </summary>
    Public Function GetDataDouble(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Double
        GetDataDouble = 0

        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere & " AND " & myField & " IS NOT NULL"
        myexec.CommandText = mySQLString
        myexec.Connection = myDad.myOleConnection

        GetDataDouble = CType(myexec.ExecuteScalar, Double)
    End Function
    Private Structure JobDetail
        Friend sMain As String
        Friend sSub As String
    End Structure

    ''' <summary>
    ''' StaffSYSID is held separately from SYSID, so a row keeps both its own key and the key of the
    ''' staff member.
    ''' </summary>
    Public Structure AssignedTo
        Friend SYSID As Long
        Friend StaffID As String
        Friend Forename As String
        Friend Surname As String
        Friend StaffSYSID As Long
    End Structure

    Public Structure Priority
        Friend SYSID As Long
        Friend PriorityDesc As String
    End Structure

    Public Structure Status
        Friend SYSID As Long
        Friend StatusDesc As String
    End Structure

    Public Structure RequestFrom
        Friend SYSID As Long
        Friend Forename As String
        Friend Surname As String
    End Structure

    ''' <summary>
    ''' Alignment is matched on the column caption, so renaming either caption stops the override.
    ''' </summary>
    Private Sub gridviewJobs_RowCellDefaultAlignment(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellAlignmentEventArgs) Handles gridviewJobs.RowCellDefaultAlignment
        If e.Column.Caption = "Job No" Or e.Column.Caption = "Days Left" Then
            e.HorzAlignment = DevExpress.Utils.HorzAlignment.Near
        End If
    End Sub

    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gridviewJobs.RowStyle
        ' Negative row handles are group rows and other rows that are not data rows, and these
        ' have no DataRow to read.
        If e.RowHandle >= 0 Then
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
            Dim myJobNo As Long = gridviewJobs.GetDataRow(e.RowHandle)("Job No")
            Dim myRow As DataRow
            Dim iDiff As Integer
            myRow = gridviewJobs.GetDataRow(e.RowHandle)

            iDiff = 0
            If myRow("Est Comp") IsNot DBNull.Value Then
                If myRow("Status") <> "COMPLETED" Then
                    ' DateDiff counts calendar-day boundaries from the estimated date to now. An
                    ' estimate two days ahead gives -2, which is Khaki.
                    iDiff = DateDiff(DateInterval.Day, myRow("Est Comp"), Now)
                    If iDiff > 0 Then
                        'Red if overdue
                        e.Appearance.BackColor = System.Drawing.Color.Coral
                        e.Appearance.BackColor2 = System.Drawing.Color.White
                    End If
                    ' The three ranges cover every value: above 0 is Coral, 0 to -3 is Khaki, and
                    ' -4 or below is LightGreen.
                    If iDiff <= 0 And iDiff >= -3 Then
                        'Yellow if within 3 days of deadline
                        e.Appearance.BackColor = System.Drawing.Color.Khaki
                        e.Appearance.BackColor2 = System.Drawing.Color.White
                    End If
                    If iDiff <= -4 Then
                        'Green if healthy
                        e.Appearance.BackColor = System.Drawing.Color.LightGreen
                        e.Appearance.BackColor2 = System.Drawing.Color.White
                    End If
                Else
                    ' A completed job with no close date keeps the grid's default appearance.
                    ' Otherwise it is coloured by comparing its close date with its estimate, so a
                    ' job closed one day late gives 1, which is Coral.
                    If myRow("Est Comp") IsNot DBNull.Value And myRow("Close Date") IsNot DBNull.Value Then
                        iDiff = DateDiff(DateInterval.Day, myRow("Est Comp"), myRow("Close Date"))
                        If iDiff > 0 Then
                            'Red if overdue
                            e.Appearance.BackColor = System.Drawing.Color.Coral
                            e.Appearance.BackColor2 = System.Drawing.Color.White
                        End If
                        If iDiff = 0 Then
                            'Yellow if closed on the deadline
                            e.Appearance.BackColor = System.Drawing.Color.Khaki
                            e.Appearance.BackColor2 = System.Drawing.Color.White
                        End If
                        If iDiff < 0 Then
                            'Green if healthy
                            e.Appearance.BackColor = System.Drawing.Color.LightGreen
                            e.Appearance.BackColor2 = System.Drawing.Color.White
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 shows the staff panel and index 1 shows the customer panel. The request-type flag is
    ''' set in every mode, but chkConfirm is only shown and enabled while creating or updating.
    ''' </summary>
    Private Sub radiogroupRequest_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radiogroupRequest.SelectedIndexChanged
        Select Case radiogroupRequest.SelectedIndex
            Case 0
                pnlStaff.Visible = True
                pnlCustomer.Visible = False
                blnRequestTypeUpdated = True
                If blnNew = True Or blnUpdate = True Then
                    chkConfirm.Visible = True
                    chkConfirm.Enabled = True
                End If
            Case 1
                pnlStaff.Visible = False
                pnlCustomer.Visible = True
                blnRequestTypeUpdated = True
                If blnNew = True Or blnUpdate = True Then
                    chkConfirm.Enabled = True
                    chkConfirm.Visible = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' blnLookupChanging stops the lookupNo handler from running its own loop when this handler
    ''' sets lookupNo. When several rows share a name, each match reassigns the number, so the last
    ''' match stays. blnCustUpdated is set even when the change comes from the other lookup.
    ''' </summary>
    Private Sub lookupName_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lookupName.EditValueChanged
        blnCustUpdated = True
        If blnLookupChanging = False Then
            blnLookupChanging = True
            For iCloop = 0 To myCustTable.Rows.Count - 1
                If lookupName.EditValue = myCustTable.Rows(iCloop)("Customer Name") Then
                    lookupNo.EditValue = myCustTable.Rows(iCloop)("Customer No")
                End If
            Next
        End If
        blnLookupChanging = False
    End Sub

    ''' <summary>
    ''' This mirrors lookupName_EditValueChanged. It matches on customer number and writes back the
    ''' matching name.
    ''' </summary>
    Private Sub lookupNo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lookupNo.EditValueChanged
        blnCustUpdated = True
        If blnLookupChanging = False Then
            blnLookupChanging = True
            For iCloop = 0 To myCustTable.Rows.Count - 1
                If lookupNo.EditValue = myCustTable.Rows(iCloop)("Customer No") Then
                    lookupName.EditValue = myCustTable.Rows(iCloop)("Customer Name")
                End If
            Next
        End If
        blnLookupChanging = False
    End Sub

  
    Private Sub bttnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnExport.Click
        Try
            ' CopyToClipboard copies the grid's selected rows, so bttnSelectAll is needed first to
            ' export every row.
            gridviewJobs.CopyToClipboard()
            cMsgBoxOK("OK", "Selection Has Been Copied To Clipboard", "Success", False, False)
        Catch ex As Exception
            cMsgBoxOK("OK", "Error Copying Selection To Clipboard", "Error", False, False)
        End Try
    End Sub

    Private Sub bttnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnSelectAll.Click
        gridviewJobs.SelectAll()
    End Sub

    Private Sub gridJobs_ViewRegistered(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.ViewOperationEventArgs) Handles gridJobs.ViewRegistered

    End Sub

    Private Sub BtnRefreshGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshGrid.Click
        ' An empty string is passed, so no extra filter text is added, unlike btnViewOpen_Click.
        PopJobsList("")
    End Sub

    Private Sub PrevJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevJob.Click
        'Go back one job
        If gridviewJobs.FocusedRowHandle >= 1 Then
            gridviewJobs.FocusedRowHandle -= 1 '1-prevjob
            gridviewJobs.UnselectRow(gridviewJobs.FocusedRowHandle + 1)
            gridviewJobs.SelectRow(gridviewJobs.FocusedRowHandle)
        End If
    End Sub

    Private Sub nextJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextJob.Click
        'Go next one job
        If gridviewJobs.FocusedRowHandle >= 0 Then
            If gridviewJobs.FocusedRowHandle < gridviewJobs.RowCount - 1 Then
                gridviewJobs.FocusedRowHandle += 1 '1-nextjob
                gridviewJobs.UnselectRow(gridviewJobs.FocusedRowHandle - 1)
                gridviewJobs.SelectRow(gridviewJobs.FocusedRowHandle)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The sender's text is used as the help key, and "Help" is the fallback when reading text
    ''' fails or returns empty. The form name and the control name go to ShowHelp together with the
    ''' key.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)

        Dim myHelpID As String

        Try
            myHelpID = sender.text
        Catch ex As Exception
            myHelpID = "Help"
        End Try

        If myHelpID = "" Then myHelpID = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myHelpID, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, so every control at every level gets a MouseHover
    ''' handler for DoHelp. Running it again would attach a second handler to each control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim currentControl As Control
        For Each currentControl In ParentCont.Controls
            If currentControl.Controls.Count > 0 Then
                ItterateControls(currentControl)
            End If
            Try
                AddHandler currentControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ItterateControls(Me)

    End Sub

    Private Sub XtraScrollableControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XtraScrollableControl1.Click

    End Sub

    Private Sub comboboxEstDate_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles comboboxEstDate.ButtonClick
        Dim myNewest As String
        myNewest = comboboxEstDate.DateTime.ToString
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

    End Sub
 
    Private Sub memoexAdd_CloseUp(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles memoexAdd.CloseUp


    End Sub

    Private Sub PanelControl2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl2.Paint
    End Sub

    Private Sub comboboxEstDate_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboboxEstDate.EditValueChanged

    End Sub

    ''' <summary>
    ''' This restores the notes snapshot held in sOldNotes. Disabling the button allows only one
    ''' undo until it is enabled again.
    ''' </summary>
    Private Sub btnUndoLastProb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUndoLastProb.Click
        memoNotes.Text = sOldNotes
        btnUndoLastProb.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the notes in a 500 by 500 modal window that is read-only. Nothing typed there returns
    ''' to memoNotes. The window is disposed after ShowDialog returns, and any error is silently
    ''' ignored.
    ''' </summary>
    Private Sub memoNotes_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles memoNotes.DoubleClick
        Try
            Dim myNewForm As New DevExpress.XtraEditors.XtraForm
            Dim myNewTextBox As DevExpress.XtraEditors.MemoEdit

            myNewForm.Height = 500
            myNewForm.Width = 500
            myNewForm.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            myNewForm.ShowIcon = False
            myNewForm.ControlBox = True
            myNewForm.MinimizeBox = False
            myNewForm.ShowInTaskbar = False
            myNewForm.StartPosition = FormStartPosition.CenterParent

            myNewTextBox = New DevExpress.XtraEditors.MemoEdit
            myNewTextBox.Properties.ReadOnly = True
            myNewTextBox.Dock = DockStyle.Fill

            myNewTextBox.Text = memoNotes.Text
            myNewTextBox.SelectAll()
            myNewForm.Controls.Add(myNewTextBox)

            myNewForm.ShowDialog()
            myNewForm.Dispose()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub memoNotes_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles memoNotes.EditValueChanged

    End Sub

    ''' <summary>
    ''' Clears myMum's filters, then reloads the list with only jobs whose status is neither
    ''' COMPLETED nor CANCELLED. A wait cursor is shown during the reload.
    ''' </summary>
    Private Sub btnViewOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnViewOpen.Click
        Cursor.Current = Cursors.WaitCursor
        myMum.clearFilters()
        PopJobsList(" AND agHELPDESKSTATUS.sSTATUS <> 'COMPLETED' AND agHELPDESKSTATUS.sSTATUS <> 'CANCELLED' ")
        Cursor.Current = Cursors.Arrow
    End Sub
End Class
