' Saves the report open in the designer, updating the stored row for an existing report or
' inserting a new one. Both paths first turn each report parameter into a temporary constraint row
' and select row, rebuild the query through GetQuery and SaveWhereTable, then save the layout file
' and store it in the database through PutFileIntoDB. The report's Tag holds "ID,file name" and
' links the designer to its agREPORTS row, so a new save sets it for later saves. SaveReport
' finally removes the temporary parameter rows. The shared myExec command is reused for every
' statement, with its connection set before each run.
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraEditors
Imports DevExpress
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList
Imports DevExpress.Utils
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports System.Security.Permissions
Imports System.Data.OleDb
Imports DevExpress.XtraReports.UserDesigner
Imports System.Data.SqlClient


Partial Public Class frmReports2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the update or insert path by blnExistingReport; the temporary parameter rows are
    ''' removed at the end whichever path ran, even after a failed save.
    ''' </summary>
    Public Sub SaveReport()
        'Check whether we are about to smash an existing report
        If blnExistingReport = True Then
            Try
            ' Each parameter row gets the next Formula ID after the last constraint row, e.g. if
            ' the last row holds 4, two parameters get 5 and 6, since each new row becomes the
            ' last one; an empty table gives 0.
            If blnSaving = True Then
                'save the parameters collection
                For iAloop = 0 To myReportParamTable.Rows.Count - 1 Step 1
                    Dim myRow As DataRow
                    Dim myNewFormulaID As Integer = 0

                    myRow = myReportParamTable.Rows(iAloop)

                    If myConstraintFieldTable.Rows.Count > 0 Then
                        myNewFormulaID = myConstraintFieldTable.Rows(myConstraintFieldTable.Rows.Count - 1)("Formula ID") + 1
                    End If
                    Dim myValueRow As DataRow
                    myValueRow = myConstraintFieldTable.NewRow
                    Dim mySelectRow As DataRow
                    mySelectRow = mySelectTable.NewRow()

                    myValueRow("Operation") = myRow("sOP")
                    myValueRow("Formula ID") = myNewFormulaID
                    myValueRow("Field") = myRow("sFRFIELD")
                    myValueRow("Act Field") = myRow("sACTFIELDNAME")
                    myValueRow("Table") = myRow("sFIELDTABLE")
                    myValueRow("Operation") = myRow("sOP")
                    mySelectRow("Operation") = myRow("sOP")
                    'now set initial values for the datagridview
                    'get the column type of the field
                    Dim myColType As String = GetColumnDataType(myRow("sFIELDTABLE"), myRow("sACTFIELDNAME"))
                    Dim myValue As String = ""
                    ' Seeds the select row's Value by the field's SQL type so the grid starts with
                    ' a value of that kind; a type not listed here leaves Value unset.
                    Select Case myColType

                        Case "bigint", "int", "smallint", "tinyint", "decimal", "money", "smallmoney" _
                        , "float", "real", "binary", "varbinary"
                            mySelectRow("Value") = "0"


                        Case "datetime", "smalldatetime"
                            mySelectRow("Value") = "01/01/2001 00:00:00"

                        Case "char", "text", "varchar", "nchar", "nvarchar", "ntext"
                            mySelectRow("Value") = ""

                    End Select
                    mySelectRow("Formula ID") = myNewFormulaID
                    mySelectRow("Subject Field") = myRow("sFRFIELD")
                    myConstraintFieldTable.Rows.Add(myValueRow)
                    mySelectTable.Rows.Add(mySelectRow)

                    ' These IDs mark which constraint and select rows are temporary, so the loop
                    ' at the end can remove them.
                    arrParamFormIDs.Add(myNewFormulaID)
                Next
            End If

            'mySelectTable, and myConstraintFieldTable should now have the dynamic constraint
            'info in the form of the parameterised fields

            sQuery = Me.GetQuery()
            ' Runs after the parameter rows are added so the query and where text include them.
            SaveWhereTable()

            ' The Tag is "ID,file name"; with fewer than two parts there is no file name, and the
            ' save ends with an error message instead.
            Dim myFileParts() As String = Split(CType(designPanel.Report, XRControl).Tag, ",")
            If myFileParts.Length > 1 Then
                Dim strFullFileName As String = cnstFILEPATH & myFileParts(1)
                Me.designPanel.FileName = strFullFileName

                Dim myQuery As String = ""

                'need to remove the pre-loaded datasources
                designPanel.Report.DataSource = Nothing

                designPanel.Report.SaveLayout(strFullFileName)
                ' Stores the just-written layout file in the iREPORT column of the row whose
                ' sFILENAME matches the name from the Tag.
                PutFileIntoDB("iREPORT", "agREPORTS", "sFILENAME='" & CheckString(myFileParts(1)) & "'", strFullFileName, myDad)

                ' Records who changed the report, when, and the query parts; each text value is
                ' passed through CheckString before being placed in the SQL.
                myExecString = "UPDATE agREPORTS SET iMODIFIEDBY=" & Me.GetStaffID.ToString & ", dLASTMODIFIED='" & Format(Now(), cnstDTBINFORMAT & " HH:mm:ss") & _
                "',  sSELECT='" & CheckString(mySelectString) & "', sFROM='" & CheckString(myFromString) & "', sORDER='" & CheckString(myOrderString) & _
                "', sWHERE='" & CheckString(sWhere2) & _
                "' WHERE SYSREPORTS=" & myFileParts(0).ToString

                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                ' The stored formulae, operations, sub-report links, parameters, selections and
                ' totals for this report ID are deleted here.
                myExecString = "DELETE FROM agREPORTFORMULAE WHERE iREPORTID=" & myFileParts(0).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
                myExecString = "DELETE FROM agREPORTOPERATIONS WHERE iREPORTID=" & myFileParts(0).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                'got to get all report subs and subparams, then delete the subparams, sub report links, 
                'then delete reportparams, reportops, reportselections and reportseldet and reporttotals
                Dim myrs As ADODB.Recordset
                ' Sub-report parameters are keyed by SYSREPORTSUBS, so the sub-report IDs must be
                ' read and their parameters deleted before the sub-report rows themselves.
                myQuery = "SELECT SYSREPORTSUBS FROM agREPORTSUBS WHERE iPARENTREPORT=" & myFileParts(0).ToString

                myrs = New ADODB.Recordset
                myrs.Open(myQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                ' A keyset cursor is opened so RecordCount is available; with no rows the loop is
                ' skipped.
                If myrs.RecordCount > 0 Then
                    myrs.MoveFirst()

                    While Not myrs.EOF

                        myExecString = "DELETE FROM agREPORTSUBPARAM WHERE SYSREPORTSUBS=" & myrs.Fields("SYSREPORTSUBS").Value.ToString
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                        myrs.MoveNext()
                    End While

                End If
                myrs.Close()
                ' Removes links where this report is the parent and those stored under its own ID.
                myExecString = "DELETE FROM agREPORTSUBS WHERE iPARENTREPORT=" & myFileParts(0).ToString & " OR SYSREPORTS=" & myFileParts(0).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                myExecString = "DELETE FROM agREPORTPARAMETERS WHERE SYSREPORTS=" & myFileParts(0).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                myExecString = "DELETE FROM agREPORTOPERATIONS WHERE iREPORTID=" & myFileParts(0).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                myExecString = "DELETE FROM agREPORTSELECTION WHERE SYSREPORTS=" & myFileParts(0).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                myExecString = "DELETE FROM agREPORTSELECTIONDET WHERE SYSREPORTS=" & myFileParts(0).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                myExecString = "DELETE FROM agREPORTTOTALS WHERE iREPORTID=" & myFileParts(0).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                ' Marks the designer as saved only after every statement above succeeded; an
                ' exception jumps to the Catch and leaves the state unchanged.
                designPanel.ReportState = ReportState.Saved

            Else
                cMsgBoxOK("OK", "There was an error saving the report", "Error", False, False)

            End If


            Catch ex As Exception
                cMsgBoxOK("OK", "There was an error saving the report", "Error", False, False)

            End Try
        Else
            Try
                ' For a new report the parameter rows and query are rebuilt only when no select
                ' text exists yet; otherwise the existing mySelectString is kept.
                If mySelectString = "" Then
                    'check whether there are any datalinks else the report will fail when you create it
                    'Tag could be null?? yes it could be!!!!!
                    If blnSaving = True Then
                        For iAloop = 0 To myReportParamTable.Rows.Count - 1 Step 1
                            Dim myRow As DataRow
                            Dim myNewFormulaID As Integer = 0

                            myRow = myReportParamTable.Rows(iAloop)

                            If myConstraintFieldTable.Rows.Count > 0 Then
                                myNewFormulaID = myConstraintFieldTable.Rows(myConstraintFieldTable.Rows.Count - 1)("Formula ID") + 1
                            End If
                            Dim myValueRow As DataRow
                            myValueRow = myConstraintFieldTable.NewRow
                            Dim mySelectRow As DataRow
                            mySelectRow = mySelectTable.NewRow()

                            myValueRow("Operation") = myRow("sOP")
                            myValueRow("Formula ID") = myNewFormulaID
                            myValueRow("Field") = myRow("sFRFIELD")
                            myValueRow("Act Field") = myRow("sACTFIELDNAME")
                            myValueRow("Table") = myRow("sFIELDTABLE")
                            myValueRow("Operation") = myRow("sOP")
                            mySelectRow("Operation") = myRow("sOP")
                            'now set initial values for the datagridview
                            'get the column type of the field
                            Dim myColType As String = GetColumnDataType(myRow("sFIELDTABLE"), myRow("sACTFIELDNAME"))
                            Dim myValue As String = ""
                            Select Case myColType

                                Case "bigint", "int", "smallint", "tinyint", "decimal", "money", "smallmoney" _
                                , "float", "real", "binary", "varbinary"
                                    mySelectRow("Value") = "0"


                                Case "datetime", "smalldatetime"
                                    mySelectRow("Value") = "01/01/2001 00:00:00"

                                Case "char", "text", "varchar", "nchar", "nvarchar", "ntext"
                                    mySelectRow("Value") = ""

                            End Select
                            mySelectRow("Formula ID") = myNewFormulaID
                            mySelectRow("Subject Field") = myRow("sFRFIELD")
                            myConstraintFieldTable.Rows.Add(myValueRow)
                            mySelectTable.Rows.Add(mySelectRow)

                            arrParamFormIDs.Add(myNewFormulaID)
                        Next

                        'mySelectTable, and myConstraintFieldTable should now have the dynamic constraint
                        'info in the form of the parameterised fields

                    End If

                    sQuery = Me.GetQuery()
                End If
                ' SaveWhereTable runs in both cases, so the where text is always refreshed before
                ' the insert.
                SaveWhereTable()
                Dim myTempName As String = ""
                ' The name comes from myReport's Tag, not the designer's; an empty or one-part Tag
                ' leaves it blank.
                Dim myFileParts() As String = Split(CType(myReport, XRControl).Tag, ",")
                If myFileParts.Length > 1 Then
                    myTempName = myFileParts(1)
                End If

                ' A blank name starts at "Report 1" and is bumped until no agREPORTS row has it.
                If myTempName = "" Then
                    myTempName = "Report 1"

                    Dim bflag As Object

                    bflag = 1
                    ' ExecuteScalar gives Nothing when no row matches, which ends the loop; bflag
                    ' starts at 1 only to enter it.
                    Do While Not bflag Is Nothing
                        myExecString = "SELECT sFILENAME FROM agREPORTS WHERE sFILENAME='" & CheckString(myTempName) & "'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        bflag = myExec.ExecuteScalar()
                        If Not bflag Is Nothing Then
                            ' Splits the found name after seven characters, e.g. "Report 1" gives
                            ' "Report " and 1, so the next try is "Report 2"; this relies on the
                            ' name keeping that seven-character prefix.
                            Dim sTempName As String = Mid(CStr(bflag), 1, 7)
                            Dim iTempCter As Integer = CInt(CDbl(Mid(CStr(bflag), 8)) + 1)
                            myTempName = sTempName & iTempCter.ToString
                        End If
                    Loop


                End If
                ' GetNewSeed supplies the key used for both the inserted row and the report's Tag
                ' and Name.
                Dim myNewID As Long = GetNewSeed(myDad)
                myExecString = "INSERT INTO agREPORTS (SYSREPORTS, dLASTMODIFIED, iMODIFIEDBY, sFILENAME,sSELECT,sFROM,sORDER,sWHERE) " & _
                    "VALUES (" & myNewID.ToString & ",'" & _
                    Format(Now(), cnstDTBINFORMAT & " HH:mm:ss") & "'," & _
                    GetStaffID().ToString & ",'" & CheckString(myTempName) & "','" & CheckString(mySelectString) & "','" & CheckString(myFromString) & _
                    "','" & CheckString(myOrderString) & "','" & CheckString(Me.sWhere2) & "')"

                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                designPanel.Report.DataSource = Nothing

                ' The layout file is written under cnstFILEPATH with the chosen name, the same
                ' path later passed to PutFileIntoDB.
                Me.designPanel.FileName = cnstFILEPATH & myTempName

                designPanel.Report.SaveLayout(cnstFILEPATH & myTempName)
                ' Setting the Tag to "ID,name" lets the next save take the existing-report path
                ' and update this row instead of inserting again.
                CType(designPanel.Report, XRControl).Tag = myNewID.ToString & "," & myTempName
                CType(designPanel.Report, XRControl).Name = myNewID.ToString
                lblReportName.Text = myTempName
                ' Here the file is matched by the new ID rather than by file name as on the update
                ' path.
                PutFileIntoDB("iREPORT", "agREPORTS", "SYSREPORTS=" & myNewID.ToString, cnstFILEPATH & myTempName, myDad)

                designPanel.ReportState = ReportState.Saved

                ' Reached only when every step above succeeded, so a failed insert leaves the
                ' report treated as new.
                blnExistingReport = True


            Catch ex As Exception
                cMsgBoxOK("OK", "There was an error saving the report", "Error", False, False)
            End Try

        End If

        'if we have successfully saved everything then remove any parameter form IDs in the select table
        'but before that check if there are any unsaved formulae and prompt the user
        'without dropping them
        Dim j As Integer = 0
        ' Each marked Formula ID is removed from both tables so the parameter rows are not kept in
        ' the form's constraint data after the save.
        For iAloop = 0 To arrParamFormIDs.Count - 1 Step 1
            Dim intFormID As Integer = CInt(arrParamFormIDs(iAloop))
            j = 0
            While j < myConstraintFieldTable.Rows.Count
                If myConstraintFieldTable.Rows(j)("Formula ID") = intFormID Then
                    myConstraintFieldTable.Rows.RemoveAt(j)
                    ' Stepping j back after RemoveAt makes the next pass test the row that moved
                    ' into position j, so adjacent matches are not skipped.
                    j = j - 1
                End If
                j = j + 1
            End While
            j = 0
            While j < mySelectTable.Rows.Count
                If mySelectTable.Rows(j)("Formula ID") = intFormID Then
                    mySelectTable.Rows.RemoveAt(j)
                    j = j - 1
                End If
                j = j + 1
            End While

        Next

    End Sub
    ''' <summary>
    ''' Looks up the staff SYSID for the current user ID; the result is written as iMODIFIEDBY on
    ''' both save paths.
    ''' </summary>
    Private Function GetStaffID() As Long
        Dim lReturn As Long = 0
        myExecString = "SELECT SYSID FROM s3STAFF WHERE USERID=" & myDad.UserId.ToString()
        myExec.Connection = myDad.myOleConnection
        myExec.CommandText = myExecString
        ' When no staff row matches, ExecuteScalar returns Nothing and CLng turns it into 0.
        lReturn = CLng(myExec.ExecuteScalar())

        Return lReturn

    End Function

End Class
