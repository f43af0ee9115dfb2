' Saves a staff member's weekly working-hours schedule, and loads and shows their qualification
' records on the staff detail form. SaveSched rewrites the agHRSTAFFHOURS rows for myStaffID. It
' deletes them, inserts one row per WorkWeek in arrStaffSched, then fills in each working day's
' times with UPDATEs keyed by a fresh seed. PopQualificationsTables reads agHRSTAFFTANDD three
' times, split by sTYPE, into tables bound to the education, professional and vocational grids.
' GridViewRowChange sends each focus change in those grids to DisplayQualification, which copies
' the focused row into the matching panel's editors and sets its buttons.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraLayout.Utils

Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs every statement through the form-level myExec on myDad's connection. The shown code
    ''' opens no transaction, so an exception partway leaves the delete and any rows already
    ''' inserted as they are, and the remaining weeks are not written.
    ''' </summary>
    Private Sub SaveSched()
        Try
            Dim mySeed As Long
            Dim myAgWeek As WorkWeek
            ' The delete comes first so that the inserts below replace the saved schedule instead
            ' of adding to it. A Nothing staff ID is sent as an empty string, matching the
            ' inserts.
            myExecString = "DELETE FROM agHRSTAFFHOURS WHERE sSTAFFID=?"
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.Parameters.Clear()
            myExec.Parameters.AddWithValue("@sSTAFFID", If(myStaffID, ""))
            myExec.ExecuteNonQuery()

            For iAloop = 0 To arrStaffSched.Count - 1
                ' The seed is kept in mySeed and used as SYSHRSTAFFHOURS, so the day UPDATEs below
                ' can target exactly the row just inserted.
                mySeed = GetNewSeed(myDad)
                ' Weeks are numbered from 1 by list position: a three-week schedule inserts iWEEK
                ' 1, 2 and 3. Every week gets the same dWEEKSTART, taken from dateWeek and
                ' formatted as month/day/year text.
                myExecString = "INSERT INTO agHRSTAFFHOURS (SYSHRSTAFFHOURS, sSTAFFID, iWEEK, dWEEKSTART) VALUES (" & mySeed.ToString & ",?," & (iAloop + 1).ToString & ",'" & Format(dateWeek.DateTime, "MM/dd/yyyy") & "')"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("@sSTAFFID", If(myStaffID, ""))
                myExec.ExecuteNonQuery()
                ' The day UPDATEs have no ? placeholder, so the staff ID parameter is cleared
                ' before they run.
                myExec.Parameters.Clear()

                ' Elements of arrStaffSched must be WorkWeek. Any other type throws here, and the
                ' Catch ends the save.
                myAgWeek = CType(arrStaffSched(iAloop), WorkWeek)
                ' Each day whose flag is set gets one UPDATE writing six times as 24-hour text, so
                ' 1:30 pm is stored as '13:30:00'. Days whose flag is clear are skipped, and their
                ' columns keep whatever the INSERT left.
                If myAgWeek.bMon = True Then
                    myExecString = "UPDATE agHRSTAFFHOURS SET dMONSTART='" & Format(myAgWeek.MonStart, "HH:mm:ss") & "', dMONLUNCHSTART='" & Format(myAgWeek.MonLunchStart, "HH:mm:ss") & "', dMONLUNCHFIN='" & Format(myAgWeek.MonLunchFin, "HH:mm:ss") & "', dMONFIN='" & Format(myAgWeek.MonFin, "HH:mm:ss") & "', dMONFLEXSTART='" & Format(myAgWeek.MonFlexStart, "HH:mm:ss") & "', dMONFLEXFIN='" & Format(myAgWeek.MonFlexFin, "HH:mm:ss") & "' WHERE SYSHRSTAFFHOURS=" & mySeed.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                End If
                If myAgWeek.bTue = True Then
                    myExecString = "UPDATE agHRSTAFFHOURS SET dTUESTART='" & Format(myAgWeek.TueStart, "HH:mm:ss") & "', dTUELUNCHSTART='" & Format(myAgWeek.TueLunchStart, "HH:mm:ss") & "', dTUELUNCHFIN='" & Format(myAgWeek.TueLunchFin, "HH:mm:ss") & "', dTUEFIN='" & Format(myAgWeek.TueFin, "HH:mm:ss") & "', dTUEFLEXSTART='" & Format(myAgWeek.TueFlexStart, "HH:mm:ss") & "', dTUEFLEXFIN='" & Format(myAgWeek.TueFlexFin, "HH:mm:ss") & "' WHERE SYSHRSTAFFHOURS=" & mySeed.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                End If
                If myAgWeek.bWed = True Then
                    myExecString = "UPDATE agHRSTAFFHOURS SET dWEDSTART='" & Format(myAgWeek.WedStart, "HH:mm:ss") & "', dWEDLUNCHSTART='" & Format(myAgWeek.WedLunchStart, "HH:mm:ss") & "', dWEDLUNCHFIN='" & Format(myAgWeek.WedLunchFin, "HH:mm:ss") & "', dWEDFIN='" & Format(myAgWeek.WedFin, "HH:mm:ss") & "', dWEDFLEXSTART='" & Format(myAgWeek.WedFlexStart, "HH:mm:ss") & "', dWEDFLEXFIN='" & Format(myAgWeek.WedFlexFin, "HH:mm:ss") & "' WHERE SYSHRSTAFFHOURS=" & mySeed.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                End If
                ' The column prefix is THU while the WorkWeek members use Thurs. Keep both
                ' spellings if this block is edited.
                If myAgWeek.bThurs = True Then
                    myExecString = "UPDATE agHRSTAFFHOURS SET dTHUSTART='" & Format(myAgWeek.ThursStart, "HH:mm:ss") & "', dTHULUNCHSTART='" & Format(myAgWeek.ThursLunchStart, "HH:mm:ss") & "', dTHULUNCHFIN='" & Format(myAgWeek.ThursLunchFin, "HH:mm:ss") & "', dTHUFIN='" & Format(myAgWeek.ThursFin, "HH:mm:ss") & "', dTHUFLEXSTART='" & Format(myAgWeek.ThursFlexStart, "HH:mm:ss") & "', dTHUFLEXFIN='" & Format(myAgWeek.ThursFlexFin, "HH:mm:ss") & "' WHERE SYSHRSTAFFHOURS=" & mySeed.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                End If
                If myAgWeek.bFri = True Then
                    myExecString = "UPDATE agHRSTAFFHOURS SET dFRISTART='" & Format(myAgWeek.FriStart, "HH:mm:ss") & "', dFRILUNCHSTART='" & Format(myAgWeek.FriLunchStart, "HH:mm:ss") & "', dFRILUNCHFIN='" & Format(myAgWeek.FriLunchFin, "HH:mm:ss") & "', dFRIFIN='" & Format(myAgWeek.FriFin, "HH:mm:ss") & "', dFRIFLEXSTART='" & Format(myAgWeek.FriFlexStart, "HH:mm:ss") & "', dFRIFLEXFIN='" & Format(myAgWeek.FriFlexFin, "HH:mm:ss") & "' WHERE SYSHRSTAFFHOURS=" & mySeed.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                End If
                If myAgWeek.bSat = True Then
                    myExecString = "UPDATE agHRSTAFFHOURS SET dSATSTART='" & Format(myAgWeek.SatStart, "HH:mm:ss") & "', dSATLUNCHSTART='" & Format(myAgWeek.SatLunchStart, "HH:mm:ss") & "', dSATLUNCHFIN='" & Format(myAgWeek.SatLunchFin, "HH:mm:ss") & "', dSATFIN='" & Format(myAgWeek.SatFin, "HH:mm:ss") & "', dSATFLEXSTART='" & Format(myAgWeek.SatFlexStart, "HH:mm:ss") & "', dSATFLEXFIN='" & Format(myAgWeek.SatFlexFin, "HH:mm:ss") & "' WHERE SYSHRSTAFFHOURS=" & mySeed.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                End If
                If myAgWeek.bSun = True Then
                    myExecString = "UPDATE agHRSTAFFHOURS SET dSUNSTART='" & Format(myAgWeek.SunStart, "HH:mm:ss") & "', dSUNLUNCHSTART='" & Format(myAgWeek.SunLunchStart, "HH:mm:ss") & "', dSUNLUNCHFIN='" & Format(myAgWeek.SunLunchFin, "HH:mm:ss") & "', dSUNFIN='" & Format(myAgWeek.SunFin, "HH:mm:ss") & "', dSUNFLEXSTART='" & Format(myAgWeek.SunFlexStart, "HH:mm:ss") & "', dSUNFLEXFIN='" & Format(myAgWeek.SunFlexFin, "HH:mm:ss") & "' WHERE SYSHRSTAFFHOURS=" & mySeed.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            ' The exception detail is discarded, and the user only sees this general message.
            cMsgBoxOK("OK", "There was an error saving the staff schedule.", "Error", False, False)
        End Try
    End Sub

    Private Sub bttnSchedCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnSchedCancel.Click
        ' Cancel reloads the saved times for this staff member. Quotes are doubled because the ID
        ' is spliced into the filter text, so ab'c becomes 'ab''c'.
        GetStaffTimes("sSTAFFID='" & If(myStaffID, "").Replace("'", "''") & "'")
    End Sub

    Private Sub pnlSchedStaffWeeks_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlSchedStaffWeeks.Paint

    End Sub

    'these populate grids in ui.
    Private Sub PopQualificationsTables()
        ' This local myExec hides the form-level command used by SaveSched, so loading
        ' qualifications leaves that command's text and parameters alone.
        Dim mySQLAdapter As OleDbDataAdapter
        Dim myExec As OleDbCommand
        Try
            tableEducation = New DataTable
            mySQLString = "SELECT * FROM agHRSTAFFTANDD WHERE sTYPE='Education' AND sSTAFFID=?"
            mySQLAdapter = New OleDbDataAdapter
            myExec = New OleDbCommand(mySQLString, myDad.myOleConnection)
            ' The parameter is added once and reused by all three queries. Only CommandText
            ' changes between them, and each query has its single ? in the same place.
            myExec.Parameters.AddWithValue("@sSTAFFID", If(myStaffID, ""))
            mySQLAdapter.SelectCommand = myExec
            mySQLAdapter.Fill(tableEducation)

            ' Each call builds new tables, so the grids are rebound to fresh data rather than
            ' merged with rows already shown.
            tableProffesional = New DataTable
            mySQLString = "SELECT * FROM agHRSTAFFTANDD WHERE sTYPE='Professional' AND sSTAFFID=?"
            myExec.CommandText = mySQLString
            mySQLAdapter.SelectCommand = myExec
            mySQLAdapter.Fill(tableProffesional)

            tableVocational = New DataTable
            mySQLString = "SELECT * FROM agHRSTAFFTANDD WHERE sTYPE='Vocational' AND sSTAFFID=?"
            myExec.CommandText = mySQLString
            mySQLAdapter.SelectCommand = myExec
            mySQLAdapter.Fill(tableVocational)

            gridEducation.DataSource = tableEducation
            gridProfessional.DataSource = tableProffesional
            gridVocational.DataSource = tableVocational

            ' The columns are looked up by field name, so these lines rely on the bound tables
            ' having these agHRSTAFFTANDD fields. A missing one throws and ends the method at the
            ' error message.
            gridviewEducation.Columns("SYSHRSTAFFTANDD").Visible = False
            gridviewEducation.Columns("sLOCATION").Caption = "Location"
            gridviewEducation.Columns("sSUBJECT").Caption = "Qualification"
            gridviewEducation.Columns("sLEVEL").Caption = "Level"
            gridviewEducation.Columns("dDATEATTAINED").Caption = "Date Attained"
            gridviewEducation.Columns("sSTAFFID").Visible = False
            gridviewEducation.Columns("sTYPE").Visible = False

            gridviewProfessional.Columns("SYSHRSTAFFTANDD").Visible = False
            ' Location is hidden for professional and vocational records. Only education shows it,
            ' matching the comboLocationEd editor used just for that panel.
            gridviewProfessional.Columns("sLOCATION").Visible = False
            gridviewProfessional.Columns("sSUBJECT").Caption = "Qualification"
            gridviewProfessional.Columns("sLEVEL").Caption = "Level"
            gridviewProfessional.Columns("dDATEATTAINED").Caption = "Date Attained"
            gridviewProfessional.Columns("sSTAFFID").Visible = False
            gridviewProfessional.Columns("sTYPE").Visible = False

            gridviewVocational.Columns("SYSHRSTAFFTANDD").Visible = False
            gridviewVocational.Columns("sLOCATION").Visible = False
            gridviewVocational.Columns("sSUBJECT").Caption = "Qualification"
            gridviewVocational.Columns("sLEVEL").Caption = "Level"
            gridviewVocational.Columns("dDATEATTAINED").Caption = "Date Attained"
            gridviewVocational.Columns("sSTAFFID").Visible = False
            gridviewVocational.Columns("sTYPE").Visible = False

            ' A group count of 1 makes the first entry, sLOCATION with no sort order, a group
            ' column. Education rows are therefore grouped by location and ordered by date
            ' attained within each group. Focusing a group row gives a negative row handle, which
            ' DisplayQualification handles.
            gridviewEducation.SortInfo.ClearAndAddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() _
                    {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(gridviewEducation.Columns("sLOCATION"), DevExpress.Data.ColumnSortOrder.None), _
                    New DevExpress.XtraGrid.Columns.GridColumnSortInfo(gridviewEducation.Columns("dDATEATTAINED"), DevExpress.Data.ColumnSortOrder.Ascending)}, 1)


        Catch ex As Exception
            ' Any failure, including a missing column above, lands here and leaves the grids with
            ' whatever was set before the error.
            cMsgBoxOK("OK", "There was an error populating the qualifications.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when subject or level is empty, and for the education panel also when the
    ''' location is empty. The date is not checked.
    ''' </summary>
    Private Function QualIsBlank(ByVal pnlQual As PanelControl) As Boolean
        QualIsBlank = False
        ' Dropping the first three characters turns a name such as "pnlEd" into "Ed", which
        ' selects the editors "txtSubjectEd" and "txtLevelEd" inside that panel.
        Dim myPanel As String = Mid(pnlQual.Name, 4)
        If CType(pnlQual.Controls("txtSubject" & myPanel), TextEdit).EditValue = "" Then QualIsBlank = True
        If CType(pnlQual.Controls("txtLevel" & myPanel), TextEdit).EditValue = "" Then QualIsBlank = True
        If pnlQual Is pnlEd Then
            If comboLocationEd.EditValue = "" Then QualIsBlank = True
        End If
    End Function

    ''' <summary>
    ''' Fills one qualification panel from the focused row of the given grid view and sets that
    ''' panel's edit and remove buttons to match.
    ''' </summary>
    Private Sub DisplayQualification(ByVal sender As DevExpress.XtraGrid.Views.Grid.GridView)
        Try
            Dim myPanel As String = ""
            Dim myTable As DataTable = Nothing
            Dim myPnlControl As PanelControl = Nothing
            Dim myEditControl As SimpleButton = Nothing
            Dim myRemoveControl As SimpleButton = Nothing
            ' Maps the view to its panel suffix, table, panel and buttons. A view with any other
            ' name leaves these as Nothing, and the resulting exception is swallowed by the empty
            ' Catch.
            Select Case sender.Name
                Case "gridviewEducation"
                    myPanel = "Ed"
                    myTable = tableEducation
                    myPnlControl = pnlEd
                    myEditControl = bttnEditEd
                    myRemoveControl = bttnRemoveEd
                Case "gridviewProfessional"
                    myPanel = "Pro"
                    myTable = tableProffesional
                    myPnlControl = pnlPro
                    myEditControl = bttnEditPro
                    myRemoveControl = bttnRemovePro
                Case "gridviewVocational"
                    myPanel = "Voc"
                    myTable = tableVocational
                    myPnlControl = pnlVoc
                    myEditControl = bttnEditVoc
                    myRemoveControl = bttnRemoveVoc
            End Select
            ' A negative handle means no data row is focused, for example an empty grid or a group
            ' row. Otherwise the view supplies the data row behind that handle.
            If sender.FocusedRowHandle >= 0 Then
                Dim myRow As DataRow = sender.GetDataRow(sender.FocusedRowHandle)
                CType(myPnlControl.Controls("txtSubject" & myPanel), TextEdit).EditValue = myRow("sSUBJECT")
                CType(myPnlControl.Controls("txtLevel" & myPanel), TextEdit).EditValue = myRow("sLEVEL")
                ' A null attained date clears the date editor instead of assigning DBNull to its
                ' DateTime.
                If IsDBNull(myRow("dDATEATTAINED")) Then
                    CType(myPnlControl.Controls("dateeditAttained" & myPanel), DateEdit).EditValue = Nothing
                Else
                    CType(myPnlControl.Controls("dateeditAttained" & myPanel), DateEdit).DateTime = myRow("dDATEATTAINED")
                End If
                ' Only the education record has a visible location, so only that view writes to
                ' the location combo.
                If sender.Name = "gridviewEducation" Then
                    comboLocationEd.EditValue = myRow("sLOCATION")
                End If
                myEditControl.Enabled = True
                myRemoveControl.Enabled = True
            Else
                ' With no data row focused, the editors are cleared and editing is disabled.
                CType(myPnlControl.Controls("txtSubject" & myPanel), TextEdit).EditValue = ""
                CType(myPnlControl.Controls("txtLevel" & myPanel), TextEdit).EditValue = ""
                CType(myPnlControl.Controls("dateeditAttained" & myPanel), DateEdit).EditValue = ""
                myEditControl.Enabled = False
                If sender.Name = "gridviewEducation" Then
                    comboLocationEd.EditValue = ""
                    ' For education, Remove stays enabled while the table has rows, so it remains
                    ' usable when a location group row is focused. The other views disable it
                    ' outright.
                    If tableEducation.Rows.Count > 0 Then
                        myRemoveControl.Enabled = True
                    Else
                        myRemoveControl.Enabled = False
                    End If
                Else
                    myRemoveControl.Enabled = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three grid views. The sender is passed on as the view whose focus
    ''' moved, and DisplayQualification works out which panel it belongs to.
    ''' </summary>
    Private Sub GridViewRowChange(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewProfessional.FocusedRowChanged, gridviewVocational.FocusedRowChanged, gridviewEducation.FocusedRowChanged
        DisplayQualification(sender)
    End Sub

End Class
