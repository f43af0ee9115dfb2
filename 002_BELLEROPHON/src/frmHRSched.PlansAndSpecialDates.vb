' Runs two parts of the HR scheduling form: training plans, whose courses can be turned into
' scheduled events, and special dates, which are stored as staff attendance rows with staff id
' '-1'. Several buttons work as small state machines by changing their Text. Each Click handler
' branches on that text, so the captions in each Select Case must match exactly what the handlers
' assign. Statements that change data go through the shared myExec command on myDad's OLE DB
' connection. Focus changes in a grid reload the grid or editors that depend on it.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Storage
Imports DevExpress.XtraScheduler.Services
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class frmHRSched
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the plan-course grid for the focused plan row, in one of two modes chosen by
    ''' bttnPlanView's caption: courses in the plan template from agHRTRAININGPLANDETAIL, or
    ''' scheduled events for the plan and its occurrence. Any other caption leaves the grid with no
    ''' columns. Errors show a message box and are not rethrown.
    ''' </summary>
    Private Sub RefreshPlanCourses()
        Dim myRow As DataRow
        Dim myDT As DataTable
        Dim myDA As OleDb.OleDbDataAdapter
        Dim iPlan As Long
        Dim ex As Exception
        Dim mydt2 As DataTable
        Dim myrow2 As DataRow
        Dim myDA2 As OleDb.OleDbDataAdapter
        Dim mycolumn As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Dim mycolumn2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Dim ex2 As Exception

        ' Columns are cleared first so the grid builds new columns from whichever table is bound
        ' below, because the two modes return different column sets.
        gridviewSchedPlanCourses.Columns.Clear()

        Select Case bttnPlanView.Text
            Case "View Current Plans"
                Try
                    myRow = gridviewSchedPlans.GetDataRow(gridviewSchedPlans.FocusedRowHandle)
                    ' With no focused row, for example an empty plan grid, the course grid stays
                    ' empty.
                    If myRow Is Nothing = False Then
                        myDT = New DataTable("Plan Courses")
                        iPlan = myRow("SYSHRTRAININGPLANS")
                        ' The course key is kept in the result so scheduling can read
                        ' SYSHRTRAININGCOURSES from each row; it is only hidden.
                        mySQLString = "SELECT agHRTRAININGCOURSES.SYSHRTRAININGCOURSES, agHRTRAININGCOURSES.sCOURSENAME AS [Course Name], agHRTRAININGCOURSES.sDESC AS [Description] FROM agHRTRAININGPLANDETAIL LEFT OUTER JOIN agHRTRAININGCOURSES ON agHRTRAININGPLANDETAIL.iCOURSEID = agHRTRAININGCOURSES.SYSHRTRAININGCOURSES WHERE agHRTRAININGPLANDETAIL.iPLANID=" + iPlan.ToString
                        myDA = New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
                        myDA.Fill(myDT)
                        gridSchedPlanCourses.DataSource = myDT
                        gridSchedPlanCourses.RefreshDataSource()
                        gridviewSchedPlanCourses.RefreshData()
                        ' Columns exist only after binding, so this guard avoids indexing a column
                        ' that was never created.
                        If gridviewSchedPlanCourses.Columns.Count > 0 Then
                            gridviewSchedPlanCourses.Columns("SYSHRTRAININGCOURSES").Visible = False
                        End If
                    End If
                Catch ex
                    cMsgBoxOK("OK", "There Was An Error Displaying The Current Plans", "Error", False, False)
                End Try
            Case "View Available Plans"
                Try

                    myrow2 = gridviewSchedPlans.GetDataRow(gridviewSchedPlans.FocusedRowHandle)
                    mydt2 = New DataTable("Plan Courses")
                    If myrow2 Is Nothing = False Then
                        ' One plan can be scheduled many times, and iOCCURENCE picks the single
                        ' run on the focused plan row, so the plans grid must carry that column in
                        ' this mode.
                        mySQLString = "SELECT agHRTRAININGEVENTS.SYSHRTRAININGEVENTS, agHRTRAININGCOURSES.sCOURSENAME AS [Course Name], agHRTRAININGEVENTS.iCOURSEID, agHRTRAININGEVENTS.dSTART AS Start, agHRTRAININGEVENTS.dEND AS [End] FROM agHRTRAININGEVENTS LEFT OUTER JOIN agHRTRAININGCOURSES ON agHRTRAININGEVENTS.iCOURSEID = agHRTRAININGCOURSES.SYSHRTRAININGCOURSES WHERE agHRTRAININGEVENTS.iPLANID=" + myrow2("SYSHRTRAININGPLANS").ToString + " AND iOCCURENCE = " + myrow2("iOCCURENCE").ToString
                        myDA2 = New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
                        myDA2.Fill(mydt2)
                        gridSchedPlanCourses.DataSource = mydt2
                        If gridviewSchedPlanCourses.Columns.Count > 0 Then
                            gridviewSchedPlanCourses.Columns("iCOURSEID").Visible = False
                            gridviewSchedPlanCourses.Columns("SYSHRTRAININGEVENTS").Visible = False
                            ' RealColumnEdit is the editor the column actually uses, so the "g"
                            ' mask (short date plus short time) applies while editing, and the
                            ' DisplayFormat set below applies when not editing.
                            mycolumn2 = gridviewSchedPlanCourses.Columns("Start").RealColumnEdit
                            mycolumn2.Mask.EditMask = "g"
                            mycolumn = gridviewSchedPlanCourses.Columns("End").RealColumnEdit
                            mycolumn.Mask.EditMask = "g"
                            gridviewSchedPlanCourses.Columns("Start").DisplayFormat.FormatString = "g"
                            gridviewSchedPlanCourses.Columns("End").DisplayFormat.FormatString = "g"
                        End If
                        ' The scheduler is repopulated only after the events have loaded for a
                        ' focused row.
                        PopPlanScheduler()
                    End If
                Catch ex2
                    cMsgBoxOK("OK", "There Was An Error Displaying The Available Plans", "Error", False, False)
                End Try

        End Select

    End Sub

    Private Sub gridviewSchedPlans_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewSchedPlans.FocusedRowChanged
        RefreshPlanCourses()
    End Sub

    ''' <summary>
    ''' Three-state handler keyed on bttnPlanEdit's caption: "Schedule Selected Plan" creates
    ''' events, "Edit Selected Plan" enters edit mode, and "Save" writes the edited event dates.
    ''' Each branch sets the caption for the next state.
    ''' </summary>
    Private Sub bttnPlanEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnPlanEdit.Click
        Dim iOccurence As Long
        Dim iPlanID As Long
        Dim iNewID As Long
        Dim myrow As DataRow
        Dim ex As Exception
        Dim myrow2 As DataRow
        Dim ex2 As Exception

        Select Case bttnPlanEdit.Text
            Case "Schedule Selected Plan"
                Try
                    'save plan to scheduler
                    iPlanID = gridviewSchedPlans.GetDataRow(gridviewSchedPlans.FocusedRowHandle)("SYSHRTRAININGPLANS")
                    ' GetDataDouble returns the highest existing occurrence for this plan, using
                    ' TOP 1 with descending order. With no events yet, ExecuteScalar gives
                    ' Nothing, which VB converts to 0, so the first run gets occurrence 1. With
                    ' occurrences 1 and 2 already stored, the next run gets 3.
                    iOccurence = GetDataDouble("agHRTRAININGEVENTS", "iOCCURENCE", "iPLANID=" + iPlanID.ToString + " ORDER BY iOCCURENCE DESC") + 1
                    ' Inserts one event per course row shown in "View Current Plans" mode, which
                    ' is the mode that has SYSHRTRAININGCOURSES. Start and end are left unset here
                    ' and are filled in later through Save.
                    For iAloop = 0 To gridviewSchedPlanCourses.RowCount - 1
                        ' Each event gets its own key from GetNewSeed. The inserts are not in a
                        ' transaction, so a failure partway through leaves the earlier rows
                        ' inserted and shows the error message.
                        iNewID = GetNewSeed(myDad)
                        myrow = gridviewSchedPlanCourses.GetDataRow(iAloop)
                        mySQLString = "INSERT INTO agHRTRAININGEVENTS (SYSHRTRAININGEVENTS, iPLANID, iCOURSEID, iOCCURENCE) VALUES (" + iNewID.ToString + "," + iPlanID.ToString + "," + myrow("SYSHRTRAININGCOURSES").ToString + "," + iOccurence.ToString + ")"
                        myExec.CommandText = mySQLString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    Next
                    ' The caption changes before the plan row is refocused below. Any
                    ' FocusedRowChanged raised by that refocus therefore reloads the course grid
                    ' in event mode.
                    bttnPlanView.Text = "View Available Plans"
                    LoadPlanSched()
                    bttnPlanCancel.Visible = False
                    ' Finds the scheduled plan again after LoadPlanSched and focuses it. If the id
                    ' is on several rows, the last match wins.
                    For iAloop = 0 To gridviewSchedPlans.RowCount - 1
                        If gridviewSchedPlans.GetDataRow(iAloop)("SYSHRTRAININGPLANS") = iPlanID Then
                            gridviewSchedPlans.FocusedRowHandle = iAloop
                        End If
                    Next
                    bttnPlanEdit.Text = "Edit Selected Plan"
                    bttnPlanEdit.ImageIndex = 4

                Catch ex
                    cMsgBoxOK("OK", "There Was An Error Scheduling The Plan", "Error", False, False)
                End Try
            Case "Edit Selected Plan"
                ' Edit mode only sets flags and captions; nothing is written until the Save branch
                ' runs.
                gridviewSchedPlanCourses.FocusedColumn = gridviewSchedPlanCourses.Columns(0)
                bttnPlanCancel.Visible = True
                blnPlanEditable = True
                gridviewSchedPlanCourses.OptionsSelection.EnableAppearanceFocusedCell = True
                bttnPlanEdit.Text = "Save"
                bttnPlanEdit.ImageIndex = 3
            Case "Save"
                'save row
                Try
                    ' Writes every row shown, changed or not, keyed by its hidden event id.
                    For iAloop = 0 To gridviewSchedPlanCourses.RowCount - 1
                        myrow2 = gridviewSchedPlanCourses.GetDataRow(iAloop)
                        ' Dates are written month first with MM/dd/yyyy HH:mm:ss, whatever the user's
                        ' culture. Each row is updated by its hidden SYSHRTRAININGEVENTS key.
                        mySQLString = "UPDATE agHRTRAININGEVENTS SET dSTART='" + Format(myrow2("Start"), "MM/dd/yyyy HH:mm:ss") + "', dEND='" + Format(myrow2("End"), "MM/dd/yyyy HH:mm:ss") + "' WHERE SYSHRTRAININGEVENTS=" + myrow2("SYSHRTRAININGEVENTS").ToString
                        myExec.CommandText = mySQLString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    Next
                    ' After saving, the scheduler is repopulated and the grid returns to its
                    ' read-only look with focus on Course Name.
                    bttnPlanCancel.Visible = False
                    PopPlanScheduler()
                    blnPlanEditable = False
                    gridviewSchedPlanCourses.OptionsSelection.EnableAppearanceFocusedCell = False
                    bttnPlanEdit.Text = "Edit Selected Plan"
                    bttnPlanEdit.ImageIndex = 4
                    gridviewSchedPlanCourses.FocusedColumn = gridviewSchedPlanCourses.Columns("Course Name")
                Catch ex2
                    cMsgBoxOK("OK", "There Was An Error Saving The Plan", "Error", False, False)
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Leaves course editing without saving. blnCourseEditable is reset first, and the focused-cell
    ''' appearance follows it.
    ''' </summary>
    Private Sub bttnCourseCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCourseCancel.Click
        bttnCourseEdit.Text = "Edit Selected Course"
        bttnCourseEdit.ImageIndex = 4
        bttnCourseCancel.Visible = False
        blnCourseEditable = False
        gridviewSchedCourses.OptionsSelection.EnableAppearanceFocusedCell = blnCourseEditable
    End Sub

    ''' <summary>
    ''' Leaves plan edit mode without writing to the database. Values already typed into the grid
    ''' are not reverted here.
    ''' </summary>
    Private Sub bttnPlanCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnPlanCancel.Click
        bttnPlanEdit.Text = "Edit Selected Plan"
        bttnPlanEdit.ImageIndex = 4
        blnPlanEditable = False
        gridviewSchedPlanCourses.OptionsSelection.EnableAppearanceFocusedCell = False
        bttnPlanCancel.Visible = False
    End Sub

    ''' <summary>
    ''' Runs SELECT TOP 1 field FROM table WHERE myWhere and returns the first column of the first
    ''' row as a Double. Because myWhere is appended after WHERE, callers can add ORDER BY to choose
    ''' which row comes first. No rows gives Nothing, which converts to 0. A NULL value raises a
    ''' conversion error to the caller. myExec is used as is, so any parameters left on it are sent
    ''' too.
    ''' </summary>
    Public Function GetDataDouble(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Double
        Dim myDouble As Double = 0
        mySQLString = "SELECT TOP 1 " + myField + " FROM " + myTable + " WHERE " + myWhere
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection
        myDouble = myExec.ExecuteScalar
        Return myDouble
    End Function

    ''' <summary>
    ''' Reloads myDateTable with every special date, meaning attendance rows whose staff id is the
    ''' '-1' value that SaveNewDate writes. The column aliases SYSID, Name, Start, End, Description
    ''' and Payed are the names the edit, delete and focus handlers read.
    ''' </summary>
    Private Sub PopSpecialDates()
        Dim ex As Exception
        Dim mydatadapter As OleDb.OleDbDataAdapter
        Try
            ' Clearing first stops Fill from adding rows on top of the previous load.
            myDateTable.Clear()
            mySQLString = "SELECT SYSHRSTAFFATTENDANCE AS [SYSID], sNAME AS [Name], dSTART AS [Start], dEND AS [End], sNOTES AS [Description], bPAYED AS [Payed] FROM agHRSTAFFATTENDANCE WHERE sSTAFFID='-1'"
            mydatadapter = New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            mydatadapter.Fill(myDateTable)
            gridDates.DataSource = myDateTable
            If gridviewDates.Columns.Count > 0 Then
                ' SYSID and Payed stay in the table for the handlers but are hidden from the grid;
                ' chkPayed shows Payed instead.
                gridviewDates.Columns("SYSID").Visible = False
                gridviewDates.Columns("Payed").Visible = False
            End If
        Catch ex
            cMsgBoxOK("OK", "There Was An Error Displaying The Special Dates", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Puts the save button into Update mode, so its next click runs UpdateDate against the focused
    ''' special date.
    ''' </summary>
    Private Sub bttnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnEdit.Click
        bttnCancel.Visible = True
        bttnSave.Text = "Update"
        bttnSave.ImageIndex = 3
    End Sub


    ''' <summary>
    ''' The save button cycles through states. New clears and unlocks the editors. Save inserts
    ''' through SaveNewDate. Update rewrites the focused row through UpdateDate. Both writing
    ''' branches lock the editors and return the button to New.
    ''' </summary>
    Private Sub bttnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnSave.Click

        Select Case bttnSave.Text
            Case "New"
                txtName.Text = ""
                memoDesc.Text = ""
                bttnCancel.Visible = True
                bttnSave.Text = "Save"
                bttnSave.ImageIndex = 3
                txtName.Properties.ReadOnly = False
                timeStart.Properties.ReadOnly = False
                timeEnd.Properties.ReadOnly = False
                dateStart.Properties.ReadOnly = False
                dateEnd.Properties.ReadOnly = False
                chkPayed.Properties.ReadOnly = False
            Case "Save"
                SaveNewDate()
                bttnSave.Text = "New"
                bttnCancel.Visible = False
                bttnSave.ImageIndex = 5
                txtName.Properties.ReadOnly = True
                timeStart.Properties.ReadOnly = True
                timeEnd.Properties.ReadOnly = True
                dateStart.Properties.ReadOnly = True
                dateEnd.Properties.ReadOnly = True
                chkPayed.Properties.ReadOnly = True
            Case "Update"
                UpdateDate()
                bttnSave.Text = "New"
                bttnCancel.Visible = False
                bttnSave.ImageIndex = 5
                txtName.Properties.ReadOnly = True
                timeStart.Properties.ReadOnly = True
                timeEnd.Properties.ReadOnly = True
                dateStart.Properties.ReadOnly = True
                dateEnd.Properties.ReadOnly = True
                chkPayed.Properties.ReadOnly = True
        End Select
    End Sub

    ''' <summary>
    ''' Abandons a New or an Update without writing and locks the editors again.
    ''' </summary>
    Private Sub bttnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCancel.Click
        bttnCancel.Visible = False
        bttnSave.Text = "New"
        bttnSave.ImageIndex = 5
        txtName.Properties.ReadOnly = True
        timeStart.Properties.ReadOnly = True
        timeEnd.Properties.ReadOnly = True
        dateStart.Properties.ReadOnly = True
        dateEnd.Properties.ReadOnly = True
        chkPayed.Properties.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Inserts a special date after checking that its end is not before its start. A failed check
    ''' or a database error shows a message instead of writing.
    ''' </summary>
    Private Sub SaveNewDate()
        Dim iNewId As Long
        Dim ex As Exception

        Try


            ' Each date is joined with its time before comparing, so a span from 1 Jan 22:00 to
            ' 2 Jan 06:00 is accepted because the end moment is later.
            If CDate(dateStart.EditValue).Date <= CDate(dateEnd.EditValue).Date Then
                ' Reached only when the end day is not earlier than the start day. It catches
                ' same-day spans whose end is earlier, such as 09:00 to 08:00, and shows the time
                ' message for them.
                If CombineDateTime(dateStart.EditValue, timeStart.EditValue) <= CombineDateTime(dateEnd.EditValue, timeEnd.EditValue) Then
                    iNewId = GetNewSeed(myDad)
                    ' The date and time text is built from the separate date and time editors. The
                    ' free text goes through the three ? placeholders, which OLE DB binds by
                    ' position, so the AddWithValue calls below must stay in the order sNOTES,
                    ' sAUTHORISEDBY, sNAME. sTYPE is always 'Holiday', and bPAYED gets the text
                    ' True or False.
                    myExecString = "INSERT INTO agHRSTAFFATTENDANCE (SYSHRSTAFFATTENDANCE, sSTAFFID, dSTART, dEND, sTYPE, sNOTES, sAUTHORISEDBY, sNAME, bPAYED) VALUES (" + iNewId.ToString + ",'-1','" + Format(CDate(dateStart.EditValue), "MM/dd/yyyy") + " " + Format(CDate(timeStart.EditValue), "HH:mm:ss") + "','" + Format(CDate(dateEnd.EditValue), "MM/dd/yyyy") + " " + Format(CDate(timeEnd.EditValue), "HH:mm:ss") + "','" + "Holiday" + "',?,?,?,'" + chkPayed.Checked.ToString + "')"
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    ' Appending "" turns a Nothing value into an empty string, so every parameter
                    ' has a value.
                    myExec.Parameters.AddWithValue("?", memoDesc.Text & "")
                    myExec.Parameters.AddWithValue("?", myDad.UserName & "")
                    myExec.Parameters.AddWithValue("?", txtName.Text & "")
                    myExec.ExecuteNonQuery()
                    ' Parameters are cleared again because myExec is shared. GetDataDouble and the
                    ' plan statements run on it without clearing.
                    myExec.Parameters.Clear()
                    PopSpecialDates()
                Else
                    cMsgBoxOK("OK", "End Time cannot be before Start Time", "Error", False, False)
                End If
            Else
                cMsgBoxOK("OK", "End Date cannot be before Start Date", "Error", False, False)
            End If

        Catch ex
            cMsgBoxOK("OK", "There Was An Error Saving The Special Date", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Joins the day of dateValue with the clock time of timeValue and ignores the time editor's
    ''' own date. For example, a date of 2 Jan at midnight and a time value of 1 Jan 06:30 give 2
    ''' Jan 06:30. If either value fails CDate, an error goes to the caller.
    ''' </summary>
    Private Function CombineDateTime(ByVal dateValue As Object, ByVal timeValue As Object) As Date
        Return CDate(dateValue).Date.Add(CDate(timeValue).TimeOfDay)
    End Function

    ''' <summary>
    ''' Rewrites the focused special date with the editor values, using the same checks and formats
    ''' as SaveNewDate.
    ''' </summary>
    Private Sub UpdateDate()
        Dim ex As Exception

        Try
            If CDate(dateStart.EditValue).Date <= CDate(dateEnd.EditValue).Date Then
                If CombineDateTime(dateStart.EditValue, timeStart.EditValue) <= CombineDateTime(dateEnd.EditValue, timeEnd.EditValue) Then
                    ' The placeholders here are sNAME, sNOTES and sAUTHORISEDBY in that order, and
                    ' the parameters below follow it. sAUTHORISEDBY is replaced with the current
                    ' user on every update. The key comes from the focused row's SYSID; with no
                    ' focused row the lookup fails and the update error message is shown.
                    myExecString = "UPDATE agHRSTAFFATTENDANCE SET sNAME=?, dSTART='" + Format(CDate(dateStart.EditValue), "MM/dd/yyyy") + " " + Format(CDate(timeStart.EditValue), "HH:mm:ss") + "', dEND='" + Format(CDate(dateEnd.EditValue), "MM/dd/yyyy") + " " + Format(CDate(timeEnd.EditValue), "HH:mm:ss") + "', sNOTES=?, sAUTHORISEDBY=?, bPAYED='" + chkPayed.Checked.ToString + "' WHERE SYSHRSTAFFATTENDANCE=" + gridviewDates.GetDataRow(gridviewDates.FocusedRowHandle)("SYSID").ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("?", txtName.Text & "")
                    myExec.Parameters.AddWithValue("?", memoDesc.Text & "")
                    myExec.Parameters.AddWithValue("?", myDad.UserName & "")
                    myExec.ExecuteNonQuery()
                    myExec.Parameters.Clear()
                    PopSpecialDates()
                Else
                    cMsgBoxOK("OK", "End Time cannot be before Start Time", "Error", False, False)
                End If
            Else
                cMsgBoxOK("OK", "End Date cannot be before Start Date", "Error", False, False)
            End If
        Catch ex
            cMsgBoxOK("OK", "There Was An Error Updating The Special Date", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the focused special date immediately, with no confirmation, and reloads the list.
    ''' With no focused row it does nothing. Database errors are not caught here.
    ''' </summary>
    Private Sub bttnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnDelete.Click
        Dim myrow As DataRow = gridviewDates.GetDataRow(gridviewDates.FocusedRowHandle)
        If myrow Is Nothing Then Exit Sub
        myExecString = "DELETE FROM agHRSTAFFATTENDANCE WHERE SYSHRSTAFFATTENDANCE=" + myrow("SYSID").ToString
        myExec.CommandText = myExecString
        myExec.Connection = myDad.myOleConnection
        myExec.ExecuteNonQuery()
        PopSpecialDates()
    End Sub

    ''' <summary>
    ''' Copies the newly focused special date into the editors so that Update acts on it. The time
    ''' editors get the full stored value, and CombineDateTime later uses only its time of day.
    ''' </summary>
    Private Sub gridviewDates_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewDates.FocusedRowChanged
        Dim myrow As DataRow

        myrow = gridviewDates.GetDataRow(gridviewDates.FocusedRowHandle)
        If myrow Is Nothing = False Then
            txtName.Text = myrow("Name")
            memoDesc.Text = myrow("Description")
            timeStart.EditValue = CDate(myrow("Start"))
            dateStart.EditValue = CDate(myrow("Start")).Date
            timeEnd.EditValue = CDate(myrow("End"))
            dateEnd.EditValue = CDate(myrow("End")).Date
            ' A NULL Payed value shows as unchecked.
            If myrow("Payed") Is DBNull.Value = False Then
                chkPayed.Checked = CType(myrow("Payed"), Boolean)
            Else
                chkPayed.Checked = False
            End If
        End If

    End Sub


End Class
