''' <summary>
''' Lists the stored reports from agREPORTS in a grid and, depending on sDiagType, saves the design
''' panel's current report under a chosen name, opens a selected report into that panel, or relabels
''' itself for sub-report selection. The caller must set sDiagType, myDad, myMum and myUncle before
''' the form loads. On load, myReportTable is filled and bound to the grid, and picking a row copies
''' its file name into txtReport. Each path reports its outcome by writing myUncle.rDiagResult
''' ("Save New", "Save Overwrite", "Opened" or "Cancel") and then closing the form.
''' </summary>
Public Class frmReportDialog
    Public myDad As frmBellerophon
    Public myMum As frmReports2
    ''' <summary>
    ''' Receives the dialog outcome through rDiagResult; the caller reads it after the form closes.
    ''' </summary>
    Public myUncle As frmReports2.myCommandHandler
    ''' <summary>
    ''' Grid row handles are used directly as row positions in this table, so the grid and the table
    ''' must keep the same row order.
    ''' </summary>
    Dim myReportTable As New DataTable
    ' DB Variables
    Dim mySQLString As String
    Dim myExecString As String
    ''' <summary>
    ''' Shared by GetUserName, which resets its text, parameters and connection on every call.
    ''' </summary>
    Dim myExec As New OleDb.OleDbCommand ' For executing queries
    ''' <summary>
    ''' Expected values are "SaveFileAs", "OpenFile" or "SubReport"; any other value leaves the
    ''' designer's default captions.
    ''' </summary>
    Public sDiagType As String
    ''' <summary>
    ''' Row counter for the duplicate-name scan in bttnAction_Click.
    ''' </summary>
    Dim iAloop As Integer

    Private Sub LoadReports()
        'Loads known reports into the table
        mySQLString = "SELECT SYSREPORTS, sFILENAME, dLASTMODIFIED, FORENAME + ' ' + SURNAME AS [Modified By] FROM agREPORTS LEFT OUTER JOIN s3STAFF ON agREPORTS.iMODIFIEDBY=s3STAFF.SYSID"
        Dim myAdapter As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
        Try
            ' Fill adds the rows to the shared table that both the grid and the save/open code
            ' read.
            myAdapter.Fill(myReportTable)
            gridReports.DataSource = myReportTable
            ' Only set captions once the bound grid has produced its columns.
            If gridViewReports.Columns.Count > 0 Then
                gridViewReports.Columns("SYSREPORTS").Visible = False
                gridViewReports.Columns("sFILENAME").Caption = "Report"
                gridViewReports.Columns("dLASTMODIFIED").Caption = "Last Modified"
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error loading the reports", "Error", False, False)
        End Try

    End Sub

    Private Sub frmReportDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load the report in gridReports
        LoadReports()
        ' The button caption set here doubles as the mode switch that bttnAction_Click and the
        ' double-click handler test later.
        If sDiagType = "SaveFileAs" Or sDiagType = "OpenFile" Then
            Select Case sDiagType
                Case "SaveFileAs"
                bttnAction.Text = "Save"
                Me.Text = "Save Report"
                Case "OpenFile"
                bttnAction.Text = "Open"
                Me.Text = "Open Report"
            End Select

        End If
        If sDiagType = "SubReport" Then
            'Change the labels and aspct of the form to suit the fact that I am loading  a sub report
            bttnAction.Text = "OK"
            Me.Text = "Select Report"
        End If

    End Sub

    Private Sub SaveReport(ByVal iReportID As Long)
        ' Saves the current report
        Dim sReportPath As String = cnstFILEPATH
        Try
            Me.Close()
        Catch ex As Exception
            ' There was an error

            cMsgBoxOK("OK", "There was an error saving the report", "Error", False, False)


        End Try
    End Sub

    Public Function GetUserName() As String
        ' Returns the name of the current user
        myExecString = "SELECT FORENAME + ' ' + SURNAME AS 'Name' FROM s3STAFF WHERE USERID=?"
        myExec.CommandText = myExecString
        myExec.Parameters.Clear()
        myExec.Parameters.AddWithValue("@USERID", myDad.UserId)
        myExec.Connection = myDad.myOleConnection
        Dim sUser As String = ""
        Try
            ' If the query fails, the error is shown and the empty string is returned.
            sUser = myExec.ExecuteScalar
        Catch ex As Exception
            ' There was an error
            cMsgBoxOK("OK", "There as an error retrieving the user name", "Error", False, False)
        End Try
        Return sUser
    End Function

    Private Sub bttnAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAction.Click
        ' Saves or opens a report, depending on the dialog type
        Cursor.Current = Cursors.WaitCursor
        If sDiagType = "OpenFile" Or sDiagType = "SaveFileAs" Then
            Select Case bttnAction.Text
                Case "Save" ' Save As
                    If txtReport.Text <> "" Then
                        'Check if the file name already exists.
                        Dim blnFileExists As Boolean = False
                        Dim sSysReportsVal As String = ""
                        iAloop = 0
                        ' Linear scan that stops at the first row whose sFILENAME equals the typed
                        ' name; sSysReportsVal keeps that row's id.
                        Do While iAloop < myReportTable.Rows.Count And Not blnFileExists
                            If myReportTable.Rows(iAloop)("sFILENAME") = txtReport.Text Then
                                sSysReportsVal = myReportTable.Rows(iAloop)("SYSREPORTS").ToString
                                blnFileExists = True
                            Else
                                iAloop += 1
                            End If

                        Loop
                        ' The report Tag holds "id,name". For example, with Tag "12,Sales", typing
                        ' the name of the row with id 12 leaves the flag alone, while a new name
                        ' (no match) or another report's name sets blnIDChange.
                        If sSysReportsVal <> Split(myMum.designPanel.Report.Tag, ",")(0) Then myMum.blnIDChange = True
                        If blnFileExists Then
                            ' The Tag, name and label change only when cMsgBox returns 1;
                            ' otherwise the dialog stays open so another name can be typed.
                            If cMsgBox("Yes", "No", "The File " & txtReport.Text & " already exists. Overwrite?", "File Exists", False, False) = 1 Then
                                myMum.designPanel.Report.Tag = sSysReportsVal & "," & txtReport.Text
                                myMum.designPanel.Report.Name = txtReport.Text
                                myMum.lblReportName.Text = txtReport.Text
                                myUncle.rDiagResult = "Save Overwrite"
                                Me.Close()
                            End If
                        Else
                            ' A new name gets a fresh id from GetNewSeed, stored in the same
                            ' "id,name" Tag format.
                            Dim iNewID As Long = GetNewSeed(myDad)
                            myMum.designPanel.Report.Tag = iNewID.ToString & "," & txtReport.Text
                            myMum.designPanel.Report.Name = txtReport.Text
                            myMum.lblReportName.Text = txtReport.Text

                            myUncle.rDiagResult = "Save New"
                            Me.Close()
                        End If
                    Else
                        cMsgBoxOK("OK", "Please Enter A File Name", "Error", False, False)
                    End If
                Case "Open"
                    OpenReport()
            End Select
        End If
        ' Runs after Close as well, so the wait cursor is always reset.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub OpenReport()
        ' A negative handle means no data row is focused, so nothing is opened.
        If gridViewReports.FocusedRowHandle >= 0 Then
            Try
                ' The report layout is written from the iREPORT column to a local file named after
                ' the report, then loaded from that path.
                Dim sReportPath As String = cnstFILEPATH + myReportTable.Rows(gridViewReports.FocusedRowHandle)("sFILENAME")
                ' Grab the report from the database
                GetFileFromDB("iREPORT", "agREPORTS", "SYSREPORTS=" & myReportTable.Rows(gridViewReports.FocusedRowHandle)("SYSREPORTS").ToString, sReportPath, myDad)
                ' Load the report into the design panel
                myMum.designPanel.SelectedTabIndex = 0
                Dim myReport As New DevExpress.XtraReports.UI.XtraReport
                myReport.LoadLayout(sReportPath)
                ' Gives the opened report the same "id,name" Tag that the save path later splits
                ' to detect an id change.
                myReport.Tag = myReportTable.Rows(gridViewReports.FocusedRowHandle)("SYSREPORTS").ToString + "," + myReportTable.Rows(gridViewReports.FocusedRowHandle)("sFILENAME")
                myReport.Name = myReportTable.Rows(gridViewReports.FocusedRowHandle)("sFILENAME")
                myMum.designPanel.OpenReport(myReport)
                myUncle.rDiagResult = "Opened"
                Me.Close()
            Catch ex As Exception
                cMsgBoxOK("OK", "There was an error opening the report", "Error", False, False)
            End Try

        End If
    End Sub

    Private Sub bttnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCancel.Click
        ' Reports the cancellation to the caller without touching the design panel.
        myUncle.rDiagResult = "Cancel"
        Me.Close()
    End Sub

    Private Sub gridViewReports_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridViewReports.DoubleClick
        If sDiagType = "SaveFileAs" Or sDiagType = "OpenFile" Then
            ' Double-clicking opens only in Open mode; in Save mode it just selects the row.
            If bttnAction.Text = "Open" Then
                OpenReport()
            End If
        End If
    End Sub

    Private Sub gridViewReports_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridViewReports.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            ' Pre-fills the name box, so saving with a selected row's name takes the overwrite
            ' path.
            txtReport.Text = myReportTable.Rows(e.FocusedRowHandle)("sFILENAME")
        End If
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Help And Help Display
    ' Mouse Over action for Help
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim sDesc As String
        Try
            ' sender is late-bound; if it has no Text member, the catch falls back to "Help".
            sDesc = sender.text
        Catch ex As Exception
            sDesc = "Help"
        End Try
        If sDesc = "" Then
            sDesc = "Help"
        End If
        ' The form name and control name pick the help entry, and sDesc supplies its title.
        ShowHelp(Me.Name, sender.Name, myDad, sDesc, Nothing)
    End Sub
    ' Itterate though the controls on the dialog and add the doHelp event
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim MyControl As Control
        For Each MyControl In ParentCont.Controls
            ' Children are wired before the container itself, so nested controls also show hover
            ' help.
            If MyControl.Controls.Count > 0 Then
                ItterateControls(MyControl)
            End If
            ' Add handler to show help on mouse hover
            Try
                ' Controls whose handler cannot be attached are skipped silently.
                AddHandler MyControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
                ' There was an error adding help, probably the item does not have a mousehover option - ignore

            End Try
        Next
    End Sub
    ' Add this to the end of new forms Locate this routine in the Code -> Help And Help Display section
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' this element deals with the activation of the Help and Support codes
        ItterateControls(Me)

    End Sub
End Class
