' Loads and saves per-department priority values for a chosen sub-type, exports the jobs grid to a
' text file, and drives the searches on the jobs tab. GetDataDouble resolves the sub-type ID that
' GetMaintDeptRecords stores in mySubType and uses to fill six priority boxes.
' txtPriorities_EditValueChanged writes edits back with that same mySubType. blnMaintLoad is held
' False during the fill so the load is not written straight back. The export, the two searches and
' the find-similar routine all work on the frmCustServJobs that must be the first control of the
' selected tab, setting its search or filter fields before calling its frmCustServJobs_Load.
Imports ADODB

Partial Public Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm


    'Search Parameters


    Public Function GetDataDouble(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Double
        ' The result starts at 0, and if no row matches, ExecuteScalar returns Nothing, which also
        ' converts to 0.
        GetDataDouble = 0


        ' myWhere is inserted as given, so callers quote and escape any text in it. For example,
        ' ("agHELPDESKSUB", "SYSHELPDESKSUB", "iMAINID=4") gives "SELECT TOP 1 SYSHELPDESKSUB FROM
        ' agHELPDESKSUB WHERE iMAINID=4 AND SYSHELPDESKSUB IS NOT NULL".
        mySQLString = "SELECT TOP 1 " + myField + " FROM " + myTable + " WHERE " + myWhere + " AND " + myField + " IS NOT NULL"

        ' myExec is shared with the other methods, so its command text and connection are set
        ' again on every call.
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection

        GetDataDouble = myExec.ExecuteScalar()

    End Function

    ''' <summary>
    ''' Resolves the sub-type from the chosen type item and myType, then shows that department's
    ''' maintenance row in the six priority boxes and comboboxLinkPriority. It also sets mySubType,
    ''' which the priority update handler reuses.
    ''' </summary>
    Private Sub GetMaintDeptRecords()

        ' Single quotes in the item name are doubled, so O'Neil is sent as 'O''Neil'. If no
        ' sub-type matches, mySubType becomes 0 and the lookup below finds no row.
        mySubType = GetDataDouble("agHELPDESKSUB", "SYSHELPDESKSUB", "sDESC = " + "'" + Replace(CStr(comboboxTypeItem.EditValue), "'", "''") + "'" + " AND iMAINID=" + myType.ToString)

        Dim myResults As New Recordset

        ' Maintenance rows are matched to the sub-type through iASSOCIATEDITEM and to the
        ' department through the joined agHELPDESKMAIN row.
        mySQLString = "SELECT agHELPDESKMAIN.sDESC AS TYPENAME, agHELPDESKMAIN.iDEPTID AS DEPTID, agHELPDESKMAINTENANCE.iURGENT AS URGENT, " & _
                        "agHELPDESKMAINTENANCE.iVERYHIGH AS VERYHIGH, agHELPDESKMAINTENANCE.iHIGH AS HIGH, " & _
                        "agHELPDESKMAINTENANCE.iMEDIUM AS MEDIUM, agHELPDESKMAINTENANCE.iLOW AS LOW, agHELPDESKMAINTENANCE.iVERYLOW AS VERYLOW " & _
                        "FROM agHELPDESKMAIN RIGHT OUTER JOIN " & _
                        "agHELPDESKMAINTENANCE ON agHELPDESKMAIN.SYSHELPDESKMAIN = agHELPDESKMAINTENANCE.iPRIORITYASSOCIATE WHERE agHELPDESKMAIN.iDEPTID=" & myDeptID.ToString & _
                        " AND agHELPDESKMAINTENANCE.iASSOCIATEDITEM=" & mySubType.ToString


        ' While this is False, the EditValueChanged handler skips its UPDATE, so filling or
        ' clearing the boxes below does not write anything to the database.
        blnMaintLoad = False

        Try

            myResults.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            ' RecordCount is usable because the cursor is keyset. Only the first row is shown, and
            ' blnMaintRec records whether any row was found.
            If myResults.RecordCount > 0 Then
                blnMaintRec = True
                comboboxLinkPriority.EditValue = myResults.Fields("TYPENAME").Value
                txtUrgent.EditValue = FixNull(myResults.Fields("URGENT").Value)
                txtVeryHigh.EditValue = FixNull(myResults.Fields("VERYHIGH").Value)
                txtHigh.EditValue = FixNull(myResults.Fields("HIGH").Value)
                txtMedium.EditValue = FixNull(myResults.Fields("MEDIUM").Value)
                txtLow.EditValue = FixNull(myResults.Fields("LOW").Value)
                txtVeryLow.EditValue = FixNull(myResults.Fields("VERYLOW").Value)
            Else
                blnMaintRec = False
                txtUrgent.EditValue = Nothing
                txtVeryHigh.EditValue = Nothing
                txtHigh.EditValue = Nothing
                txtMedium.EditValue = Nothing
                txtLow.EditValue = Nothing
                txtVeryLow.EditValue = Nothing
            End If

            myResults.Close()

        Catch ex As Exception
            ' On error the boxes keep whatever they held before.
            cMsgBoxOK("Ok", "There was an Error Retrieving the Department Maintenance Information.", "Error", False, False)
        End Try

        ' Saving is switched back on outside the Try, so user edits are saved even when the load
        ' failed.
        blnMaintLoad = True
    End Sub

#Region "Priority Lists"


    ''' <summary>
    ''' The column to update comes from the sender's name: Mid(name, 4) drops the first three
    ''' characters, so txtVeryHigh gives VERYHIGH and the column iVERYHIGH. A box renamed outside
    ''' this pattern would target a different column.
    ''' </summary>
    Private Sub txtPriorities_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVeryLow.EditValueChanged, txtLow.EditValueChanged, txtMedium.EditValueChanged, txtHigh.EditValueChanged, txtVeryHigh.EditValueChanged, txtUrgent.EditValueChanged
        If blnMaintLoad Then
            Try

                ' Only numeric values are written. A box left empty or holding text shows the
                ' error and leaves the row unchanged.
                If IsNumeric(sender.editvalue) Then
                    ' For example, 4 typed into txtHigh with department 2 and sub-type 15 gives
                    ' "UPDATE agHELPDESKMAINTENANCE SET iHIGH=4 WHERE iDEPTID =2 AND
                    ' iASSOCIATEDITEM=15".
                    mySQLString = "UPDATE agHELPDESKMAINTENANCE SET i" & UCase(Mid(sender.name, 4)) & "=" + sender.editvalue + " WHERE iDEPTID =" & myDeptID.ToString & " AND iASSOCIATEDITEM=" & mySubType.ToString

                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                Else
                    cMsgBoxOK("Ok", "There was an Error Updating the Department Maintenance Information.", "Error", False, False)
                End If

            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Updating the Department Maintenance Information.", "Error", False, False)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Key filter for the six priority editors. Numpad keys, top-row digits (key codes 48 to 57),
    ''' Enter (13), Backspace (8) and period (190) pass. Every other key, arrows and Delete
    ''' included, is suppressed.
    ''' </summary>
    Private Sub RepositoryItemTextEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RepositoryItemTextEdit3.KeyDown, RepositoryItemTextEdit2.KeyDown, RepositoryItemTextEdit1.KeyDown, RepositoryItemTextEdit6.KeyDown, RepositoryItemTextEdit5.KeyDown, RepositoryItemTextEdit4.KeyDown

        Dim bAllowed As Boolean = False

        ' The numpad digit keys all have names beginning with NumPad, so they are matched by name
        ' rather than by code.
        If e.KeyCode.ToString.StartsWith("NumPad") Then
            bAllowed = True

        ElseIf e.KeyValue >= 48 And e.KeyValue <= 57 Or _
                e.KeyValue = 13 Or _
                e.KeyValue = 8 Or _
                e.KeyValue = 190 Then

            bAllowed = True
        End If


        If bAllowed Then
            ' A second period is blocked once the value already holds one, so "2.5" cannot become
            ' "2.5.".
            If sender.editvalue Like "*.*" And e.KeyValue = 190 Then
                e.SuppressKeyPress = True
            Else
                e.SuppressKeyPress = False
            End If
        Else
            e.SuppressKeyPress = True
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Writes the rows shown in the selected tab's jobs grid to the chosen file. It starts with a
    ''' header of column names, then one comma-separated line per row, followed by a dashed line and
    ''' that job's notes. The RTF control strings are emptied before use, so the file is plain text
    ''' whether .rtf or .csv is chosen.
    ''' </summary>
    Private Sub bttnExport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnExport.ItemClick

        ' The selected tab's first control must be a frmCustServJobs.
        Dim myGrid As frmCustServJobs = CType(tbMain.SelectedTabPage.Controls(0), frmCustServJobs)
        Dim myJobGrid As DevExpress.XtraGrid.Views.Grid.GridView = myGrid.gridviewJobs

        'Check to make sure there is something to export
        If myJobGrid.RowCount > 0 Then
            ' Declared outside the Try so the Catch can close the file.
            Dim objBellerophonWriter As IO.StreamWriter = Nothing

            Try

                Dim myExportType As String = ""
                Dim myExportFileName As String
                Dim myBellerophonFile As String = ""


                'Choose the file to save to

                SaveFileDialog1.Filter = "Rich Text Format|*.rtf|CSV|*.csv"

                SaveFileDialog1.Title = "Export File To"

                ' Cancelling leaves without creating a file.
                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

                'Save the file to the selected location

                If SaveFileDialog1.FileName = "" Then
                    'User did not select a file
                    Exit Sub
                End If

                'Set the Export file type to an RTF File
                myExportType = "rtf"

                'Set the Export File to the Filename that the User Selected
                myExportFileName = SaveFileDialog1.FileName

                'Declare Relevant variables
                Dim myField As String
                Dim myExternalFile As String

                Dim myRTFHDR As String
                Dim myRTFDOC As String = ""

                '#######################################################
                'RTF Specific Code
                '#######################################################

                Dim myRTFFONTTABLE As String = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fprq2\fcharset0 Tahoma;}}"
                Dim myRTFCOLORTABLE As String = "{\colortbl;\red0\green0\blue255;\red128\green0\blue0;\red0\green128\blue0;\red128\green128\blue0;}"

                Dim myRTFFONTSIZE As String = "\fs20 "
                Dim MyRTFHEADER As String = "\uc1\qc "
                Dim myRTFURGENT As String = "\cf1 "
                Dim myRTFBLACK As String = "\cf4 "
                Dim myRTFRED As String = "\cf2 "
                Dim myRTFGREEN As String = "\cf3 "
                Dim MyRTFBOLD As String = "\b "
                Dim MyRTFUNBOLD As String = "\b0 "
                Dim myRTFPAR As String = "\par "

                Dim myColor As String = ""

                'Check whether the user chose an rtf file for export or csv
                If SaveFileDialog1.FileName.EndsWith(".csv") Then
                    myExportType = "csv"
                    myRTFPAR = ""
                Else
                    ' For .rtf each block ends with two extra newlines; for .csv the separator is
                    ' empty, so only WriteLine's own line break remains.
                    myRTFPAR = Environment.NewLine
                End If

                'Free Memory
                myRTFFONTTABLE = ""
                myRTFCOLORTABLE = ""

                myRTFFONTSIZE = ""
                MyRTFHEADER = ""
                myRTFURGENT = ""
                myRTFBLACK = ""
                myRTFRED = ""
                myRTFGREEN = ""
                MyRTFBOLD = ""
                MyRTFUNBOLD = ""


                '#######################################################


                'Bellerophon File. Create a new file

                objBellerophonWriter = My.Computer.FileSystem.OpenTextFileWriter(SaveFileDialog1.FileName, False)

                'Build the Header of the Document
                myRTFHDR = myRTFFONTTABLE & myRTFCOLORTABLE & myRTFFONTSIZE
                myRTFDOC = myRTFHDR

                Dim myColumnCounter As Integer
                Dim myRowCounter As Integer

                'Iterate through the Columns and add their Names
                For myColumnCounter = 0 To myJobGrid.Columns.Count - 1

                    ' The first three characters of each column name are dropped, so a column
                    ' named colStatus is listed as Status.
                    myField = myJobGrid.Columns(myColumnCounter).Name.Substring(3, myJobGrid.Columns(myColumnCounter).Name.Length - 3)

                    'Metrics footer will not be exported
                    If myField <> "Desc1" And myField <> "Desc2" Then

                        ' This only renames the header label; the row values are read by the
                        ' column's FieldName.
                        If myField = "JobInfoID" Then myField = "JobNotes"

                        If myColumnCounter = myJobGrid.Columns.Count - 1 Then
                            myBellerophonFile += Trim(myField)
                        Else
                            myBellerophonFile += Trim(myField) & ", "
                        End If

                    End If

                Next

                myBellerophonFile += myRTFPAR & myRTFPAR

                'Write the Document and the Columns to the file

                myRTFDOC += myBellerophonFile

                ' The header line is written before any row.
                objBellerophonWriter.WriteLine(myBellerophonFile)

                'reset the entries
                myBellerophonFile = ""

                ' Row handles 0 to RowCount - 1 follow the view's current sort and filter, so the
                ' file matches what the grid shows.
                For myRowCounter = 0 To myJobGrid.RowCount - 1

                    Dim myRow As System.Data.DataRow = myJobGrid.GetDataRow(myRowCounter)

                    ' Rows with no underlying DataRow are skipped.
                    If Not myRow Is Nothing Then

                        For myColumnCounter = 0 To myJobGrid.Columns.Count - 1

                            myField = myJobGrid.Columns(myColumnCounter).Name.Substring(3, myJobGrid.Columns(myColumnCounter).Name.Length - 3)
                            If myField = "Desc1" Or myField = "Desc2" Then Continue For

                            If myColumnCounter = myJobGrid.Columns.Count - 1 Then
                                ' A null cell cannot be trimmed as a string, so the error is
                                ' caught and " -- " is written in its place.
                                Try
                                    myBellerophonFile += Trim(myRow.Item(myJobGrid.Columns(myColumnCounter).FieldName))
                                Catch ex As Exception
                                    myBellerophonFile += " -- "
                                End Try

                            Else
                                Try
                                    myBellerophonFile += Trim(myRow.Item(myJobGrid.Columns(myColumnCounter).FieldName)) + ", "
                                Catch ex As Exception
                                    myBellerophonFile += " -- , "
                                End Try

                            End If

                        Next

                        Dim myDays As Integer

                        ' Every row must have a Days Left value convertible to Integer; otherwise
                        ' the whole export ends in the Catch. For example, 0 days picks red, 3
                        ' picks black and 9 picks green. Because the codes are empty, this choice
                        ' does not change the text.
                        myDays = CInt(myRow("Days Left"))

                        If myDays < 1 Then myColor = myRTFRED
                        If myDays >= 1 And myDays <= 5 Then myColor = myRTFBLACK
                        If myDays > 5 Then myColor = myRTFGREEN

                        myBellerophonFile += myRTFPAR & myRTFPAR
                        Dim myFormattedBellerophonFile As String
                        myFormattedBellerophonFile = myBellerophonFile

                        myRTFDOC += myColor & myBellerophonFile

                        'reset the entries
                        myBellerophonFile = ""
                        myExternalFile = ""

                        'External Results
                        Dim myExternalResultsText As String
                        ' The notes are read with one extra query per exported row, keyed by the
                        ' row's Job No.
                        myExternalResultsText = GetDataField("agHELPDESKJOBS", "sNOTES", "iJOBNO=" + myRow("Job No").ToString)


                        myExternalFile += "-------------------------------------------------------"
                        ' The file gets the row line, the dashed separator, the notes and two
                        ' newlines. rtf1 receives the row and the separator but not the notes.
                        myFormattedBellerophonFile += myExternalFile + myExternalResultsText + Environment.NewLine + Environment.NewLine

                        myRTFDOC += myExternalFile

                        objBellerophonWriter.WriteLine(myFormattedBellerophonFile)

                    End If
                Next

                ' rtf1 is filled and then cleared after the file closes; the file's content does
                ' not depend on it.
                rtf1.Text = myRTFDOC


                objBellerophonWriter.Close()

                'reset the entries

                rtf1.Rtf = ""


                cMsgBoxOK("Ok", "The List was Exported Successfully.", "Export Complete", False, False)

            Catch ex As Exception
                ' Closing here releases the file handle; whatever was already written stays on
                ' disk.
                If objBellerophonWriter IsNot Nothing Then objBellerophonWriter.Close()
                cMsgBoxOK("Ok", "The List was not Exported. Ensure that the file is not in use", "Error", False, False)
            End Try
        End If

    End Sub



    Private Sub RepoCloseUp(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.CloseUpEventArgs)

    End Sub

    Private Sub RepoLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    'InfoSearch
    Private Sub repoInfoSearch_ButtonPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles repoInfoSearch.ButtonPressed
        ' Runs the search with the editor's current text; an empty text runs no search.
        Dim myEdit As DevExpress.XtraEditors.BaseEdit = CType(sender, DevExpress.XtraEditors.BaseEdit)
        Dim bSearch As String = Convert.ToString(myEdit.EditValue)
        InfoSearch(bSearch)
    End Sub

    Private Sub repoInfoSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles repoInfoSearch.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter only raises bInfoSearch here; InfoSearch clears it again.
            bInfoSearch = True

        End If
    End Sub

    Private Sub repoInfoSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles repoInfoSearch.KeyPress

    End Sub

    Private Sub repoInfoSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles repoInfoSearch.KeyUp

    End Sub


    ''' <summary>
    ''' Hands the text to the jobs form as sInfoSearch, then reloads and refreshes its grid. Empty
    ''' text skips the reload, but the flag and the search box are still reset.
    ''' </summary>
    Private Sub InfoSearch(ByVal sText As String)
        If sText <> "" Then
            Dim newGrid As frmCustServJobs = CType(tbMain.SelectedTabPage.Controls(0), frmCustServJobs)

            newGrid.sInfoSearch = sText

            newGrid.frmCustServJobs_Load()
            newGrid.gridJobs.RefreshDataSource()
        End If
        bInfoSearch = False
        bttnInfoSearch.EditValue = ""
    End Sub

    'Legacy Search
    Private Sub repolegacysearch_ButtonPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles repolegacysearch.ButtonPressed
        Dim myEdit As DevExpress.XtraEditors.BaseEdit = CType(sender, DevExpress.XtraEditors.BaseEdit)
        Dim sSearch As String = Convert.ToString(myEdit.EditValue)

        legSearch(sSearch)

    End Sub

    Private Sub repolegacysearch_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles repolegacysearch.KeyDown
        ' Enter raises bLegacySearch only when the box holds a value; legSearch clears it.
        If e.KeyCode = Windows.Forms.Keys.Enter And legacysearch.EditValue IsNot Nothing Then
            bLegacySearch = True

        End If
    End Sub

    ''' <summary>
    ''' Works like InfoSearch but sets sLegacySearch on the jobs form.
    ''' </summary>
    Private Sub legSearch(ByVal sVal As String)
        If sVal <> "" Then
            Dim newGrid As frmCustServJobs = CType(tbMain.SelectedTabPage.Controls(0), frmCustServJobs)

            newGrid.sLegacySearch = sVal

            newGrid.frmCustServJobs_Load()
            newGrid.gridJobs.RefreshDataSource()
        End If

        legacysearch.EditValue = ""
        bLegacySearch = False
    End Sub


    ''' <summary>
    ''' Scores every job against the focused job and narrows the jobs form's filter to the IDs whose
    ''' score reaches a threshold. The threshold grows with the number of categories.
    ''' </summary>
    Private Sub bttnFindSimilar_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bttnFindSimilar.ItemClick

        Dim rst As Recordset = Nothing
        Try
            Dim num As Object
            Dim extr As String
            Dim arr As ArrayList
            Dim syssubj As String
            Dim sub_da As OleDb.OleDbDataAdapter
            Dim sub_dt As DataTable
            Dim extr_da As OleDb.OleDbDataAdapter
            Dim extr_dt As DataTable
            Dim str, str2 As String
            Dim u As Integer
            Dim v As Integer
            Dim w As Integer
            Dim r1 As DataRow
            Dim r2 As DataRow


            extr = "SELECT COUNT(SYSHELPDESKMAIN) AS EXP1 FROM agHELPDESKMAIN"

            myExec.CommandText = extr

            myExec.Connection = myDad.myOleConnection

            ' The threshold is (category count + 4) / 4. For example, 8 categories give num = 12,
            ' and a job needs a score of 3.
            num = myExec.ExecuteScalar()
            Dim myGrid As frmCustServJobs = CType(tbMain.SelectedTabPage.Controls(0), frmCustServJobs)
            If num = Nothing Then
                num = 0
            End If

            num += 4


            ' With no focused data row the handle is negative and nothing is done.
            If myGrid.gridviewJobs.FocusedRowHandle >= 0 Then

                ' The focused job gives one row per job-info entry, joined to its sub-type and
                ' main category, so a job with several category answers yields several rows.
                mySQLString = "SELECT agHELPDESKMAIN.sDESC AS DESCMAIN, agHELPDESKSUB.sDESC AS DESCSUB, agHELPDESKJOBS.*, agHELPDESKJOBINFO.sTEXT , agHELPDESKMAIN.sTYPE FROM agHELPDESKJOBINFO RIGHT OUTER JOIN agHELPDESKSUB ON agHELPDESKJOBINFO.iTYPEID = agHELPDESKSUB.SYSHELPDESKSUB RIGHT OUTER JOIN agHELPDESKJOBS ON agHELPDESKJOBINFO.iJOBINFOID = agHELPDESKJOBS.iJOBINFOID LEFT OUTER JOIN agHELPDESKMAIN ON agHELPDESKSUB.iMAINID = agHELPDESKMAIN.SYSHELPDESKMAIN  where agHELPDESKJOBS.iJOBNO = "
                mySQLString += myGrid.gridviewJobs.GetRowCellValue(myGrid.gridviewJobs.FocusedRowHandle, "Job No").ToString
                sub_dt = New DataTable("Subject Job")
                sub_da = New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
                sub_da.Fill(sub_dt)


                syssubj = "SELECT SYSHELPDESKJOBS FROM agHELPDESKJOBS"
                rst = New ADODB.Recordset
                arr = New ArrayList
                ' Every job in the table is loaded and compared one at a time, one query per job.
                rst.Open(syssubj, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                If rst.RecordCount > 0 Then
                    rst.MoveFirst()

                    Do While Not rst.EOF
                        u = 0
                        v = 0
                        w = 0

                        extr_dt = New DataTable("Comparison Job")

                        str = "SELECT agHELPDESKMAIN.sDESC AS DESCMAIN, agHELPDESKMAIN.sTYPE, agHELPDESKSUB.sDESC AS DESCSUB, agHELPDESKJOBS.*, agHELPDESKJOBINFO.sTEXT FROM agHELPDESKJOBINFO RIGHT OUTER JOIN agHELPDESKSUB ON agHELPDESKJOBINFO.iTYPEID = agHELPDESKSUB.SYSHELPDESKSUB RIGHT OUTER JOIN agHELPDESKJOBS ON agHELPDESKJOBINFO.iJOBINFOID = agHELPDESKJOBS.iJOBINFOID LEFT OUTER JOIN agHELPDESKMAIN ON agHELPDESKSUB.iMAINID = agHELPDESKMAIN.SYSHELPDESKMAIN WHERE agHELPDESKJOBS.SYSHELPDESKJOBS =" + rst.Fields("SYSHELPDESKJOBS").Value.ToString()
                        extr_da = New OleDb.OleDbDataAdapter(str, myDad.myOleConnection)
                        extr_da.Fill(extr_dt)
                        ' Each pairing of a focused-job row with a compared-job row can add these
                        ' points: 1 when the main category matches and either the text (for Text
                        ' categories) or the sub-item matches; then 1 each for the same assignee,
                        ' the same requester with the same request type, the same priority and the
                        ' same status. Job-level fields repeat on every row, so with 2 focused
                        ' rows and 3 compared rows, a matching assignee alone adds 6 points.
                        For u = 0 To sub_dt.Rows.Count - 1
                            r1 = sub_dt.Rows(u)
                            For v = 0 To extr_dt.Rows.Count - 1
                                r2 = extr_dt.Rows(v)
                                If FixNull(r1.Item("DESCMAIN")) = FixNull(r2.Item("DESCMAIN")) Then
                                    If FixNull(r1.Item("sTYPE")) = "Text" Then
                                        If FixNull(r1.Item("sTEXT")) = FixNull(r2.Item("sTEXT")) Then
                                            w = w + 1
                                        End If
                                    Else
                                        If FixNull(r1.Item("DESCSUB")) = FixNull(r2.Item("DESCSUB")) Then
                                            w = w + 1
                                        End If
                                    End If
                                End If
                                If FixNull(r1.Item("iASSIGNEDTO")) = FixNull(r2.Item("iASSIGNEDTO")) Then
                                    w = w + 1
                                End If
                                If FixNull(r1.Item("iREQUESTFROM")) = FixNull(r2.Item("iREQUESTFROM")) And FixNull(r1.Item("sREQTYPE")) = FixNull(r2.Item("sREQTYPE")) Then
                                    w = w + 1
                                End If
                                If FixNull(r1.Item("iPRIORITY")) = FixNull(r2.Item("iPRIORITY")) Then
                                    w = w + 1
                                End If
                                If FixNull(r1.Item("iSTATUS")) = FixNull(r2.Item("iSTATUS")) Then
                                    w = w + 1
                                End If

                            Next
                        Next

                        ' The division is floating point, so num = 13 gives 3.25 and a job needs
                        ' at least 4 points.
                        If w >= num / 4 Then arr.Add(rst.Fields("SYSHELPDESKJOBS").Value)
                        rst.MoveNext()
                    Loop

                End If
                rst.Close()


                str2 = ""

                ' The kept IDs become one OR group; for example, IDs 5 and 9 give "
                ' (agHELPDESKJOBS.SYSHELPDESKJOBS= 5 OR agHELPDESKJOBS.SYSHELPDESKJOBS= 9) ".
                For iAloop = 0 To arr.Count - 1

                    If iAloop = 0 Then

                        str2 += " (agHELPDESKJOBS.SYSHELPDESKJOBS= " + arr(iAloop).ToString
                    Else
                        str2 += " OR agHELPDESKJOBS.SYSHELPDESKJOBS= " + arr(iAloop).ToString
                    End If

                    If iAloop = arr.Count - 1 Then

                        str2 += ") "
                    End If

                Next

                ' The group is ANDed onto the existing filter, so each further click narrows the
                ' list rather than replacing the filter.
                myGrid.myJobsFilter += " and  " + str2 + "  "

                myGrid.frmCustServJobs_Load()
                myGrid.gridJobs.RefreshDataSource()

            End If

        Catch ex As Exception
            ' The recordset is closed only if it was opened and is still open.
            If rst IsNot Nothing AndAlso rst.State <> ObjectStateEnum.adStateClosed Then rst.Close()
            cMsgBoxOK("OK", "Error finding similar jobs", "Error", False, False)
        End Try

    End Sub


    ''' <summary>
    ''' Stores the handles of the rows selected in the lookup's grid view in mySelection. The array
    ''' sized on the first line is replaced by the array that GetSelectedRows returns.
    ''' </summary>
    Private Sub RepoLookUp_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs)


        'Retrieve the selected Rows from the RepositoryItemGridLookUpEdit Control
        mySelection = New Integer(CType(CType(sender, DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit).View, DevExpress.XtraGrid.Views.Base.ColumnView).SelectedRowsCount) {}
        mySelection = CType(CType(sender, DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit).View, DevExpress.XtraGrid.Views.Base.ColumnView).GetSelectedRows
    End Sub

    ''' <summary>
    ''' The first column is hidden only when the view already has columns.
    ''' </summary>
    Private Sub gridviewDataSourceChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Hide the "Select All" Value
        If CType(sender, DevExpress.XtraGrid.Views.Grid.GridView).Columns.Count > 0 Then _
            CType(sender, DevExpress.XtraGrid.Views.Grid.GridView).Columns(0).Visible = False
    End Sub

    ''' <summary>
    ''' The sender's Text becomes the help title. It falls back to "Help" when the late-bound read
    ''' fails or the text is empty. The form name and the sender's Name are passed on to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sHelp As String
        Try
            sHelp = sender.text
        Catch ex As Exception
            sHelp = "Help"
        End Try
        If sHelp = "" Then sHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)
    End Sub

End Class
