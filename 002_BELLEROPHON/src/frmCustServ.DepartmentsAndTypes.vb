Imports ADODB
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Base
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Win.Gauges.State
Imports DevExpress.XtraGauges.Win.Gauges.Digital
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports System.Drawing.Printing
Imports DevExpress.XtraCharts
Imports DevExpress.Data.Filtering


Partial Public Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm

    Public Function GetDeptID() As Integer
        Dim myCommand As New OleDb.OleDbCommand
        ' -1 is returned when the user has no row in an enabled department, or when the query
        ' fails.
        Dim myDepartmentID As Integer = -1  ' Department id will get set to -1 to start and should not be -1 at the end of this method
        Try
            myDad = myDad
            ' Queries the helpdesk users table to find the department ID of the logged in user
            myCommand.CommandText = "SELECT iDEPTID from agHELPDESKUSERS LEFT OUTER JOIN s3STAFFDEPARTMENTS " + _
                     "ON s3STAFFDEPARTMENTS.SYSID=agHELPDESKUSERS.iDEPTID WHERE s3STAFFDEPARTMENTS.DeptEnabled ='True' AND agHELPDESKUSERS.iUSERID=" _
                     + Str(myDad.UserId)
            myCommand.Connection = myDad.myOleConnection
            Dim Temp As Object
            Temp = myCommand.ExecuteScalar()

            ' Checks to see if the department ID was found if so put it into the (myDepartmentID) variable
            ' otherwise just leave the variable at the value it was defaulted to.
            If Temp IsNot Nothing Then
                myDepartmentID = myCommand.ExecuteScalar()
            End If
        Catch
            ' Display error
            s3GBCode.cMsgBoxOK("Ok", "User Name Not Found.", "Error", False, False)
        End Try

        ' Signals the end of the function and returns "myDepartmentID" value to whatever calls the function
        Return myDepartmentID
    End Function

    Private Function GetDefRequestType() As Short
        Dim dType As Short = 0
        Dim myCommand As OleDb.OleDbCommand
        Dim sql As String = ""
        Dim dResult As String = "Staff"
        myCommand = New OleDb.OleDbCommand

        myCommand.Connection = myDad.myOleConnection

        ' TOP 1 is used, so only one maintenance row per department is read even if several exist.
        sql = "SELECT TOP 1 sDEFREQUEST FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" + myDeptID.ToString
        myCommand.CommandText = sql


        Try
            ' A query error, or a null column that cannot go into a String, leaves dResult at
            ' "Staff", giving 0. No row at all returns Nothing, which VB compares as an empty
            ' string, so the result is 1. The value is used as a radio group index.
            dResult = myCommand.ExecuteScalar
        Catch ex As Exception
        End Try

        If dResult = "Staff" Then
            dType = 0
        Else
            dType = 1
        End If

        Return dType
    End Function


    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbttnNew.ItemClick
        ' Gets the value from the s3GBCode class to see if the user that is logged in has access to this feature
        Dim blnUserAccess As Boolean = s3GBCode.CanUserAccess(myDad, Me.Name, Me.barbttnNew.Name, myDad.UserId.ToString, False)
        Dim myPage As frmCustServJobs
        Dim myCheck As Boolean

        ' Sets the user permissions of Departments option
        If blnUserAccess = True Then
            ' Gets the current tab page.
            myPage = tbMain.SelectedTabPage.Controls.Item(0)

            ' Disable Undo Last Probem Solved Button
            myPage.btnUndoLastProb.Enabled = False
            ' The first control on the selected tab page must be a frmCustServJobs. Any other
            ' control fails this implicit cast before the caption check.
            myCheck = barbttnNew.Caption = "New"
            If myCheck = True Then
                ' Changes the caption of the first button on the ribbon
                barbttnNew.Caption = "Add"
                ' Changes the caption of the second button on the ribbon
                barbttnUpdate.Caption = "Cancel"
                barbttnNew.LargeImageIndex = 1
                barbttnUpdate.LargeImageIndex = 2
                barbttnNew.LargeWidth = 60

                ' Sets the flag New to True
                myPage.blnNew = True
                myPage.lblDate.Text = Format(Now, "d").ToString()
                myPage.lblTime.Text = Format(Now, "t").ToString()
                ' Locks the grid view while adding a new job to the list
                myPage.gridJobs.Enabled = False
                ' Default status is OPEN
                myPage.comboboxStatus.EditValue = "OPEN"
                ' Disables the page for adding new clients etc while adding a new job
                myPage.XtraTabPage2.PageEnabled = False
                ' The other tabs stay disabled until the add is committed or cancelled. Both of
                ' those paths turn them back on.
                tpSched.PageEnabled = False
                tpMaint.PageEnabled = False
                tpManage.PageEnabled = False
                tpSummary.PageEnabled = False

                ' Controls the fields on the screen set to blank on new


                ' Sets the text in the Job Description to blank
                myPage.txtJobDesc.Text = ""
                myPage.TxtJobNumber.Text = ""
                myPage.frmCustServJobs_Load()
                ' Get the default call type and assign a value to the default job type due to setting by administrator
                myPage.radiogroupRequest.SelectedIndex = GetDefRequestType()
                myPage.lookupNo.ClosePopup()

            Else
                ' The caption of barbttnNew is the form's edit state. "New" starts an add, "Add"
                ' commits it, and any other caption reaches the save branch below. JobUpdate sets
                ' that caption to "Save Changes".
                myCheck = barbttnNew.Caption = "Add"
                If myCheck = True Then
                    Dim myCommited As Boolean = myPage.InsertNewJob()
                    ' The screen stays in add mode if InsertNewJob returns False, so the user can
                    ' correct and retry.
                    If myCommited = True Then
                        ' Changes the caption of the first button on the ribbon
                        barbttnNew.Caption = "New"
                        ' Changes the caption of the second button on the ribbon
                        barbttnUpdate.Caption = "Update"
                        barbttnNew.LargeImageIndex = 0
                        barbttnUpdate.LargeImageIndex = 3
                        myPage.blnNew = False
                        barbttnNew.LargeWidth = 60
                        myPage.lblDate.Text = ""
                        myPage.lblTime.Text = ""
                        'Unlock grid view
                        myPage.gridJobs.Enabled = True
                        'Clear Add memo field ready for next job
                        myPage.memoexAdd.EditValue = ""
                        ''UNLOCK ALL PAGES FROM EDIT CLICK
                        tpSched.PageEnabled = True
                        tpMaint.PageEnabled = True
                        tpManage.PageEnabled = True
                        tpSummary.PageEnabled = True
                        ' Enables the page for adding new clients etc again
                        myPage.XtraTabPage2.PageEnabled = True
                        ' The page reloads only after a successful insert, so the new job appears
                        ' in the list.
                        myPage.frmCustServJobs_Load()

                    End If
                Else
                    ' The Flag Update is set to false
                    Dim myUpdateFlagState As Boolean = False
                    ' Sets the reply to the Variable MyReply. This queries the user on there choice by pressing OK or Cancel
                    Dim MyReply As Boolean = s3GBCode.cMsgBox("OK", "Cancel", "Save Changes To Job?", "Amend Job", False, False) = 1
                    'Var MyReply check to see if OK was clicked
                    If MyReply = True Then
                        ' Sets the Update Flag to True and we call the method update job
                        myUpdateFlagState = myPage.UpdateJob()
                    Else
                        ' The user choose cancel so exit the sub
                        Exit Sub
                    End If
                    ' Checks if the update succeeded
                    If myUpdateFlagState = True Then
                        ' Changes the caption of the first button on the ribbon
                        barbttnNew.Caption = "New"
                        ' Changes the caption of the second button on the ribbon
                        barbttnUpdate.Caption = "Update"
                        barbttnNew.LargeImageIndex = 0
                        barbttnUpdate.LargeImageIndex = 3
                        barbttnNew.LargeWidth = 60
                        ' Sets the flag New to False
                        myPage.blnNew = False
                        myPage.blnUpdate = False
                        myPage.lblDate.Text = ""
                        myPage.lblTime.Text = ""
                        myPage.memoexAdd.EditValue = ""
                        'Unlock grid view
                        myPage.gridJobs.Enabled = True
                        tpSched.PageEnabled = True
                        tpMaint.PageEnabled = True
                        tpManage.PageEnabled = True
                        tpSummary.PageEnabled = True

                        If myPage.comboboxStatus.Text = "COMPLETED" Then
                            ' This drops only the focused grid row, and only after UpdateJob
                            ' returned True. No requery happens.
                            myPage.gridviewJobs.DeleteRow(myPage.gridviewJobs.FocusedRowHandle)
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbttnUpdate.ItemClick
        Dim blnUserAccess As Boolean = s3GBCode.CanUserAccess(myDad, Me.Name, Me.barbttnUpdate.Name, myDad.UserId.ToString, False)
        Dim myPage As frmCustServJobs
        Dim myCheck As Boolean
        Dim myBlank As Boolean = False
        If blnUserAccess = True Then
            ' Gets the current page on the tab control
            myPage = tbMain.SelectedTabPage.Controls.Item(0)
            ' Disable Undo Last Probem Solved Button
            myPage.btnUndoLastProb.Enabled = False
            myCheck = barbttnUpdate.Caption = "Update"
            'Ensures code is not run if there are 0 rows. i.e blank load
            If myCheck = True Then
                ' An empty grid with the caption "Update" means there is no job to edit. That case
                ' shows a message instead of entering edit mode.
                If myPage.gridviewJobs.RowCount = 0 Then
                    myBlank = True
                End If
            End If
            If myBlank = False Then
                If barbttnUpdate.Caption = "Update" Then
                    JobUpdate()
                Else
                    ' Sets the update flag to False
                    myPage.blnNew = False
                    myPage.blnUpdate = False
                    ' Changes the caption of the first button on the ribbon
                    barbttnNew.Caption = "New"
                    ' Changes the caption of the second button on the ribbon
                    barbttnUpdate.Caption = "Update"
                    barbttnNew.LargeImageIndex = 0
                    barbttnUpdate.LargeImageIndex = 3
                    barbttnNew.LargeWidth = 60
                    myPage.gridJobs.Enabled = True
                    tpSched.PageEnabled = True
                    tpMaint.PageEnabled = True
                    tpManage.PageEnabled = True
                    tpSummary.PageEnabled = True
                    myPage.XtraTabPage2.PageEnabled = True
                    ' Undo changes made in form
                    myPage.disableControls(False)
                    ' If the grid is empty aka no jobs in it (therefore filter brought up nothing) then clear memos on form.
                    If myPage.gridviewJobs.RowCount = 0 Then
                        myPage.memoexAdd.Text = ""
                        myPage.memoNotes.Text = ""
                    End If
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "There is no job selected to update.", "Information", False, False)
            End If
        End If
    End Sub

    Public Sub JobUpdate()
        Dim myPage As frmCustServJobs = tbMain.SelectedTabPage.Controls.Item(0)
        barbttnNew.Caption = "Save Changes"
        barbttnNew.LargeImageIndex = 1
        barbttnUpdate.Caption = "Cancel"
        barbttnUpdate.LargeImageIndex = 2
        ' 75 is wider than the 60 used elsewhere, to fit the longer "Save Changes" caption. Both
        ' exit paths set it back to 60.
        barbttnNew.LargeWidth = 75
        ' Sets the flag Update to True
        myPage.blnUpdate = True
        myPage.frmCustServJobs_Load()

        ' The grid is locked during an edit so the focused row, which the save path may delete,
        ' stays the same job.
        myPage.gridJobs.Enabled = False
        tpSched.PageEnabled = False
        tpMaint.PageEnabled = False
        tpManage.PageEnabled = False
        tpSummary.PageEnabled = False

    End Sub

    Public Sub GetDepartmentList()
        ' This must run before the department list is built. The non-administrator branch reads
        ' arrayUserDepts, which it fills.
        Call GetUserDeptList()
        listDepartments.Strings.Clear()
        Dim myRecordSet As New ADODB.Recordset
        Dim myCheck As Boolean
        myCheck = False
        ' Check Whether user is an administrator of the helpdesk system
        mySQLString = "SELECT SYSHELPDESKUSERS FROM agHELPDESKUSERS LEFT OUTER JOIN s3STAFFDEPARTMENTS ON agHELPDESKUSERS.iDEPTID=s3STAFFDEPARTMENTS.SYSID WHERE s3STAFFDEPARTMENTS.DEPARTMENT='I.T.' AND agHELPDESKUSERS.iUSERID=" + myDad.UserId.ToString
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection
        Dim myNewAdmin As Object
        ' If the initary search for administrator privaleges is not blank then allow access to the I.T Administration menu option
        myNewAdmin = myExec.ExecuteScalar()
        If Not myNewAdmin Is Nothing Then
            myCheck = True
        End If
        mySQLString = "SELECT SYSID, DEPARTMENT FROM s3STAFFDEPARTMENTS where DeptEnabled = 'True' ORDER BY DEPARTMENT"
        ' The keyset cursor is what makes RecordCount a real count. A forward-only cursor reports
        ' -1, and the list would stay empty.
        myRecordSet.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        ' The following piece of code populates the ribbon with the list of departments
        ' If the user is an administrator allow access to every department
        If myCheck = True Then
            If myRecordSet.RecordCount > 0 Then
                myRecordSet.MoveFirst()
                Do While Not myRecordSet.EOF
                    listDepartments.Strings.Add(myRecordSet.Fields("DEPARTMENT").Value)
                    myRecordSet.MoveNext()
                Loop
            End If
            ' Else limit access to specific departments
        Else
            If myRecordSet.RecordCount > 0 Then
                myRecordSet.MoveFirst()
                Do While Not myRecordSet.EOF
                    If arrayUserDepts.Count > 0 Then
                        ' A department is added once for each matching entry in arrayUserDepts.
                        ' Duplicate entries would list it more than once.
                        For iAloop = 0 To arrayUserDepts.Count - 1
                            If arrayUserDepts.Item(iAloop) = myRecordSet.Fields("SYSID").Value Then
                                listDepartments.Strings.Add(myRecordSet.Fields("DEPARTMENT").Value)
                            End If
                        Next
                    End If
                    myRecordSet.MoveNext()
                Loop
            End If
        End If


        myRecordSet.Close()
    End Sub
    Private Sub GetUserDeptList()
        arrayUserDepts.Clear()
        Dim myRecordSet As New Recordset
        ' Disabled departments are included here. GetDepartmentList drops them because it only
        ' walks enabled departments.
        mySQLString = "SELECT iDEPTID from agHELPDESKUSERS WHERE iUSERID=" + Str(myDad.UserId)
        myRecordSet.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If myRecordSet.RecordCount > 0 Then
            myRecordSet.MoveFirst()
            Do While Not myRecordSet.EOF
                arrayUserDepts.Add(myRecordSet.Fields("iDEPTID").Value)
                myRecordSet.MoveNext()
            Loop
        End If
        myRecordSet.Close()
    End Sub

#Region " Ribbon Button events "
    Private Sub listDepartments_ListItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ListItemClickEventArgs) Handles listDepartments.ListItemClick
        Dim IndexNo As Integer = e.Index
        Dim Strfield As String
        Strfield = listDepartments.Strings(IndexNo).ToString
        ' This maps the clicked name back to a SYSID, so department names need to be unique.
        ' Single quotes are doubled so a name like O'Brien stays inside the SQL string.
        myDeptID = GetDataField("s3STAFFDEPARTMENTS", "SYSID", "DEPARTMENT='" & Strfield.Replace("'", "''") & "'")

        ' The department is set before the filters are cleared and refilled, so PopulateFilters
        ' and LoadSummary read the new myDeptID.
        SetDepartment()
        ' Clear ribbon filter controls
        comboboxTypeItem.EditValue = Nothing
        txtFindJobNo.EditValue = Nothing
        bttnInfoSearch.EditValue = Nothing
        legacysearch.EditValue = Nothing

        ' Reset ribbon filters to default
        comboboxRibbonGivenTo.EditValue = Nothing
        ' The status filter starts as "Status is not COMPLETED" (operator "<>"), so completed jobs
        ' are hidden after a department switch.
        comboBoxRibbonStatus.EditValue = "COMPLETED"
        comboBoxRibbonPriority.EditValue = Nothing
        comboBoxRibbonStaff.EditValue = Nothing
        comboBoxRibbonCust.EditValue = Nothing
        dateEditFrom.EditValue = Nothing
        dateEditTo.EditValue = Nothing

        blnbttnGiven.Caption = "Given To"
        myGivenOp = "="
        blnbttnStatus.Caption = "Status is not"
        myStatusOp = "<>"
        blnbttnPriority.Caption = "SLA"
        myPriorityOp = "="

        PopulateFilters()
        TabChange(tbMain.SelectedTabPage)
        LoadSummary()
    End Sub

    Private Sub listChartView_ListItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ListItemClickEventArgs) Handles listViewChart.ListItemClick
        Dim myPage As frmCustServManagement = tbMain.SelectedTabPage.Controls.Item(0)
        ' With 3D checked, types that have a 3D form switch to it. Manhattan Bar, point, polar and
        ' radar types keep their 2D view type.
        If chk3D.Checked = False Then
            Select Case listViewChart.ItemLinks(listViewChart.ItemIndex).Caption
                Case "Area"
                    myPage.ChangeChartType(ViewType.Area)
                Case "Bar"
                    myPage.ChangeChartType(ViewType.Bar)
                Case "Full Stacked Spline Area"
                    myPage.ChangeChartType(ViewType.FullStackedSplineArea)
                Case "Line"
                    myPage.ChangeChartType(ViewType.Line)
                Case "Manhattan Bar"
                    myPage.ChangeChartType(ViewType.ManhattanBar)
                Case "Spline Area"
                    myPage.ChangeChartType(ViewType.SplineArea)
                Case "Spline"
                    myPage.ChangeChartType(ViewType.Spline)
                Case "Stacked Area"
                    myPage.ChangeChartType(ViewType.StackedArea)
                Case "Stacked Bar"
                    myPage.ChangeChartType(ViewType.StackedBar)
                Case "Stacked Spline Area"
                    myPage.ChangeChartType(ViewType.StackedSplineArea)
                Case "Step Line"
                    myPage.ChangeChartType(ViewType.StepLine)
                Case "Point"
                    myPage.ChangeChartType(ViewType.Point)
                Case "Polar Area"
                    myPage.ChangeChartType(ViewType.PolarArea)
                Case "Polar Line"
                    myPage.ChangeChartType(ViewType.PolarLine)
                Case "Polar Point"
                    myPage.ChangeChartType(ViewType.PolarPoint)
                Case "Radar Area"
                    myPage.ChangeChartType(ViewType.RadarArea)
                Case "Radar Line"
                    myPage.ChangeChartType(ViewType.RadarLine)
                Case "Radar Point"
                    myPage.ChangeChartType(ViewType.RadarPoint)
            End Select
        Else
            Select Case listViewChart.ItemLinks(listViewChart.ItemIndex).Caption
                Case "Area"
                    myPage.ChangeChartType(ViewType.Area3D)
                Case "Bar"
                    myPage.ChangeChartType(ViewType.Bar3D)
                Case "Full Stacked Spline Area"
                    myPage.ChangeChartType(ViewType.FullStackedSplineArea3D)
                Case "Line"
                    myPage.ChangeChartType(ViewType.Line3D)
                Case "Manhattan Bar"
                    myPage.ChangeChartType(ViewType.ManhattanBar)
                Case "Spline Area"
                    myPage.ChangeChartType(ViewType.SplineArea3D)
                Case "Spline"
                    myPage.ChangeChartType(ViewType.Spline3D)
                Case "Stacked Area"
                    myPage.ChangeChartType(ViewType.StackedArea3D)
                Case "Stacked Bar"
                    myPage.ChangeChartType(ViewType.StackedBar3D)
                Case "Stacked Spline Area"
                    myPage.ChangeChartType(ViewType.StackedSplineArea3D)
                Case "Step Line"
                    myPage.ChangeChartType(ViewType.StepLine3D)
                Case "Point"
                    myPage.ChangeChartType(ViewType.Point)
                Case "Polar Area"
                    myPage.ChangeChartType(ViewType.PolarArea)
                Case "Polar Line"
                    myPage.ChangeChartType(ViewType.PolarLine)
                Case "Polar Point"
                    myPage.ChangeChartType(ViewType.PolarPoint)
                Case "Radar Area"
                    myPage.ChangeChartType(ViewType.RadarArea)
                Case "Radar Line"
                    myPage.ChangeChartType(ViewType.RadarLine)
                Case "Radar Point"
                    myPage.ChangeChartType(ViewType.RadarPoint)
            End Select
        End If
    End Sub

#End Region

    Public Sub PopMaintypes()
        ' blnMaintLoad stays False while the lists are refilled. It is set back to True afterwards
        ' even if the query failed, because the Catch does not exit.
        blnMaintLoad = False
        Try
            Dim rs As New Recordset
            ' Only rows whose sTYPE is 'List' for the current department are offered as main
            ' types.
            mySQLString = "SELECT SYSHELPDESKMAIN, sDESC FROM agHELPDESKMAIN WHERE iDEPTID=" + myDeptID.ToString() + " AND sTYPE = 'List'"

            rs.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rs.RecordCount > 0 Then
                repositoryLinkPriority.Items.Clear()
                rs.MoveFirst()
                Do While Not rs.EOF
                    repositoryLinkPriority.Items.Add(rs.Fields("sDESC").Value)
                    ' The combo shows the description whose SYSHELPDESKMAIN equals myType. If none
                    ' matches, the previous EditValue stays.
                    If rs.Fields("SYSHELPDESKMAIN").Value = myType Then
                        comboboxLinkPriority.EditValue = rs.Fields("sDESC").Value
                    End If
                    rs.MoveNext()
                Loop
            Else
                repositoryLinkPriority.Items.Clear()
                ' With no types for the department, the list and the selection are both blanked
                ' rather than left from the previous department.
                comboboxLinkPriority.EditValue = ""
            End If
            rs.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Retrieving the Type Information.", "Error", False, False)
        Finally
        End Try
        blnMaintLoad = True
    End Sub

    Public Sub PopSubTypes()
        blnMaintLoad = False

        Try
            Dim rs As New Recordset
            mySQLString = "SELECT     agHELPDESKSUB.sDESC AS SUBTYPE" + _
                " FROM agHELPDESKSUB LEFT OUTER JOIN" + _
                " agHELPDESKMAIN ON" + _
                " agHELPDESKSUB.iMAINID = agHELPDESKMAIN.SYSHELPDESKMAIN" + _
                " WHERE agHELPDESKMAIN.iDEPTID = " + myDeptID.ToString() + _
                " AND " + "agHELPDESKMAIN.SYSHELPDESKMAIN=" + myType.ToString()
            rs.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

            If rs.RecordCount > 0 Then
                repositorySubItem.Items.Clear()
                rs.MoveFirst()
                ' The first subtype is preselected only when blnDisplay is set. Otherwise the
                ' current selection is left alone.
                If blnDisplay Then
                    comboboxTypeItem.EditValue = rs.Fields("SUBTYPE").Value
                End If
                Do While Not rs.EOF
                    repositorySubItem.Items.Add(rs.Fields("SUBTYPE").Value)
                    rs.MoveNext()
                Loop
            Else
                repositorySubItem.Items.Clear()
                ' With no subtypes, the subtype list and the selection are both cleared.
                comboboxTypeItem.EditValue = ""
            End If
            rs.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Retrieving the Type Information.", "Error", False, False)
        Finally
        End Try
        blnMaintLoad = True
    End Sub

End Class
