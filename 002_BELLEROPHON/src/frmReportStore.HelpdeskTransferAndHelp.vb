' Copies IT helpdesk jobs from the s3 helpdesk tables into the ag helpdesk tables, and attaches
' hover help to the controls of this report form. The transfer button empties agHELPDESKJOBS and
' agHELPDESKJOBINFO, then reads every joined s3ITHELPDESK row through an ADODB recordset on
' myDad.myConnection. For each row it translates priority, status, department and assignee into ag
' ids with scalar lookups on myDad.myOleConnection. It then writes one job row and two job-info
' rows, keyed by seeds from GetNewSeed. On load, the form walks its control tree and hooks DoHelp
' to each nested control's MouseHover, so hovering passes the form name, control name and caption
' to ShowHelp.
Imports System
Imports System.Data.OleDb
Imports System.Math
Imports System.Convert

Imports DevExpress.XtraCharts
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraReports
Imports DevExpress.XtraPrinting
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.ReportSource

Imports ADODB

Partial Public Class frmReportStore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the ag job tables from scratch on each click, so running it again replaces earlier
    ''' transfers instead of adding to them. The deletes run before the outer Try, and no
    ''' transaction wraps the work.
    ''' </summary>
    Private Sub bttnHelpTransfer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnHelpTransfer.Click
        Dim tmpSQL As String = ""
        ' One command object is reused for every statement, and each step resets CommandText and
        ' Connection before executing.
        Dim cmdInsEx As New OleDbCommand
        Dim myRecSet As New ADODB.Recordset
        ' Reset to 0 for each row. A value of 0 means no assignee was found and skips the
        ' iASSIGNEDTO update.
        Dim tmpStaffID As Int64
        'delet the old
        tmpSQL = "DELETE FROM agHELPDESKJOBS"
        cmdInsEx.CommandText = tmpSQL
        cmdInsEx.Connection = myDad.myOleConnection
        cmdInsEx.ExecuteNonQuery()
        ' Both tables are emptied because each job row points at its info rows through iJOBINFOID,
        ' and all of them are regenerated below.
        tmpSQL = "DELETE FROM agHELPDESKJOBINFO"
        cmdInsEx.CommandText = tmpSQL
        cmdInsEx.Connection = myDad.myOleConnection
        cmdInsEx.ExecuteNonQuery()

        'get s3 helpdesk jobs
        tmpSQL = _
        "SELECT s3STAFF_1.USERid AS [GivenTo ID], s3ITHELPDESK.SYSID, s3ITHELPDESK.hTIME, s3ITHELPDESK.hDATE, s3ITHELPDESK.hREQUESTFROM, s3ITHELPDESK.hESTJOBTIME, " & _
        "s3ITHELPDESK.hDAYSTOCOMP, s3ITHELPDESK.hGIVENTO, s3ITHELPDESK.hNOTES, s3ITHELPDESK.hLASTUPDATEBY, s3ITHELPDESK.hLASTDATE, " & _
        "s3ITHELPDESK.hLASTTIME, s3ITHELPDESK.hCHARGEABLE, s3ITHELPDESK.hTIMESPENT, s3ITHELPDESKSTATUS.hSTATUS, " & _
        "s3ITHELPDESKPRIORITY.hPRIORITY, s3STAFF.SYSID AS [RequestFrom ID], s3STAFF_2.FORENAME + ' ' + s3STAFF_2.SURNAME AS [Logged By], " & _
        "s3ITHELPDESKSYSTEMTYPE.hSYSTEMTYPE AS [System Type], s3ITHELPDESKSYSTEM.hSYSTEM AS [Affected System], " & _
        "s3ITHELPDESKJOBTYPE.hJOBTYPE " & _
        "FROM         s3ITHELPDESK INNER JOIN " & _
        "s3ITHELPDESKPRIORITY ON s3ITHELPDESK.hPRIORITY = s3ITHELPDESKPRIORITY.SYSID INNER JOIN " & _
        "s3ITHELPDESKSTATUS ON s3ITHELPDESK.hSTATUS = s3ITHELPDESKSTATUS.SYSID INNER JOIN " & _
        "s3STAFF ON s3ITHELPDESK.hREQUESTFROM = s3STAFF.SYSID INNER JOIN " & _
        "s3STAFF AS s3STAFF_1 ON s3ITHELPDESK.hGIVENTO = s3STAFF_1.SYSID INNER JOIN " & _
        "s3STAFF AS s3STAFF_2 ON s3ITHELPDESK.hLOGGEDBY = s3STAFF_2.USERid INNER JOIN " & _
        "s3ITHELPDESKSYSTEM ON s3ITHELPDESK.hAFFECTEDSYSTEM = s3ITHELPDESKSYSTEM.SYSID INNER JOIN " & _
        "s3ITHELPDESKSYSTEMTYPE ON s3ITHELPDESK.hSYSTEMTYPE = s3ITHELPDESKSYSTEMTYPE.SYSID INNER JOIN " & _
        "s3ITHELPDESKJOBTYPE ON s3ITHELPDESK.hJOBTYPE = s3ITHELPDESKJOBTYPE.SYSID "

        'attach the new
        Try
            ' Cursor type 1 is a keyset cursor, which lets RecordCount give the real row count; a
            ' forward-only cursor reports -1, and the loop would be skipped. The inner joins drop
            ' any s3 job that lacks a matching priority, status, requester, assignee, logger,
            ' system, system type or job type, so such jobs are never copied.
            myRecSet.Open(tmpSQL, myDad.myConnection, 1, -1)
            If myRecSet.RecordCount > 0 Then
                myRecSet.MoveFirst()

                Dim tmpNote As String
                Dim tmpSysID As Int64
                Dim tmpInfoID As Int64

                Dim myPriorityName As Object
                Dim myDeptName As Object
                Dim myStatusName As Object

                ' The seven pieces of a job-info insert, joined with String.Concat. The same array
                ' is reused for both info rows of each job.
                Dim tmpArrStr(6) As String

                Do Until myRecSet.EOF

                    'get priority id
                    myPriorityName = System.DBNull.Value
                    Try
                        ' Single quotes are doubled so the name stays inside the SQL literal; for
                        ' example, A'B is written as 'A''B'.
                        tmpSQL = "SELECT SYSHELPDESKPRIORITY FROM agHELPDESKPRIORITY WHERE sPRIORITY='" & _
                            Replace(Trim(myRecSet.Fields("hPRIORITY").Value.ToString), "'", "''") & "'"
                        cmdInsEx.CommandText = tmpSQL
                        cmdInsEx.Connection = myDad.myOleConnection
                        ' When no priority matches, ExecuteScalar returns Nothing. A failed query
                        ' instead leaves DBNull. Either is written as an empty string.
                        myPriorityName = cmdInsEx.ExecuteScalar
                    Catch tmpError As Exception
                        ' Shown per row when the priority lookup throws. The loop then continues
                        ' with myPriorityName still DBNull.
                        cMsgBoxOK("OK", "There was an error getting a staff ID", "Error")
                    End Try


                    'get department id
                    myDeptName = System.DBNull.Value
                    Try
                        ' Always the SYSID of the I.T. department, whatever the job, though the
                        ' query runs again for every row.
                        tmpSQL = "SELECT SYSID FROM s3STAFFDEPARTMENTS WHERE DEPARTMENT='I.T.'"
                        cmdInsEx.CommandText = tmpSQL
                        cmdInsEx.Connection = myDad.myOleConnection
                        myDeptName = cmdInsEx.ExecuteScalar
                    Catch tmpError As Exception
                        ' A failed lookup leaves myDeptName as DBNull, and processing of the row
                        ' continues.
                        cMsgBoxOK("OK", "There was na error getting the department ID", "Error")
                    End Try

                    'get status id
                    ' The status goes into the insert unquoted, so no match (Nothing) or a failed
                    ' query (DBNull) is written as NULL.
                    myStatusName = System.DBNull.Value
                    Try
                        tmpSQL = "SELECT SYSHELPDESKSTATUS FROM agHELPDESKSTATUS WHERE sSTATUS='" & _
                        Replace(Trim(myRecSet.Fields("hSTATUS").Value.ToString), "'", "''") & "'"
                        cmdInsEx.CommandText = tmpSQL
                        cmdInsEx.Connection = myDad.myOleConnection
                        myStatusName = cmdInsEx.ExecuteScalar
                    Catch tmpError As Exception
                        ' Reached when the status lookup throws; myStatusName stays DBNull.
                        cMsgBoxOK("OK", "There was an error getting the priority", "Error")
                    End Try

                    'get the new staff id
                    tmpStaffID = 0
                    Try
                        ' iUSERID is compared as a number, so the GivenTo ID goes in without
                        ' quotes.
                        tmpSQL = "SELECT iSTAFFSYSID FROM agHELPDESKUSERS WHERE iUSERID=" & _
                        Trim(myRecSet.Fields("GivenTo ID").Value.ToString)
                        cmdInsEx.CommandText = tmpSQL
                        cmdInsEx.Connection = myDad.myOleConnection
                        ' If no user matches, ExecuteScalar gives Nothing, which converts to 0. A
                        ' DBNull result fails the conversion and lands in the Catch, which also
                        ' leaves 0.
                        tmpStaffID = cmdInsEx.ExecuteScalar
                    Catch tmpError As Exception
                        cMsgBoxOK("OK", "There was an error getting a user ID", "Error")
                    End Try


                    ' Two fresh seeds for each job. tmpSysID keys the job row and the later
                    ' assignee update. tmpInfoID groups the two agHELPDESKJOBINFO rows that the
                    ' job's iJOBINFOID refers to.
                    tmpSysID = GetNewSeed(myDad)
                    tmpInfoID = GetNewSeed(myDad)
                    ' Number columns (job number, requester, info id, department) are written
                    ' bare, while text, date and time columns are quoted. Dates are written month
                    ' first and times on a 24-hour clock, so 2:07:09 PM becomes 14:07:09.
                    ' hESTJOBTIME is formatted as a date for dESTCOMPDATE. Of the text values,
                    ' only Logged By has its quotes doubled here.
                    tmpSQL = "INSERT INTO agHELPDESKJOBS " & _
                    "(SYSHELPDESKJOBS, iJOBNO, iREQUESTFROM, dESTCOMPDATE, iPRIORITY, dDATE, dTIME, iJOBINFOID," & _
                    "iDEPTID, sLOGGEDBY, sNOTES, iSTATUS, dLASTDATE, dLASTTIME, sREQTYPE, bREMIND) VALUES (" & _
                    tmpSysID.ToString & "," & _
                    myRecSet.Fields("SYSID").Value.ToString & "," & _
                    myRecSet.Fields("RequestFrom ID").Value.ToString & ",'" & _
                    Format(myRecSet.Fields("hESTJOBTIME").Value, "MM/dd/yyyy") & "','" & _
                    Convert.ToString(myPriorityName) & "','" & _
                    Format(myRecSet.Fields("hDATE").Value, "MM/dd/yyyy") & "','" & _
                    Format(myRecSet.Fields("hTIME").Value, "HH:mm:ss") & "'," & _
                    tmpInfoID.ToString & "," & _
                    myDeptName.ToString & ",'" & _
                    Replace(myRecSet.Fields("Logged By").Value.ToString, "'", "''") & "',"

                    tmpNote = myRecSet.Fields("hNOTES").Value.ToString
                    ' The note goes in exactly as StringFix returns it, with no quotes added here.
                    ' The last two values set sREQTYPE to Staff and bREMIND to False for every
                    ' transferred job.
                    tmpSQL = tmpSQL & StringFix(tmpNote) & "," & _
                    If(myStatusName Is Nothing OrElse IsDBNull(myStatusName), "NULL", myStatusName.ToString) & ",'" & _
                    Format(myRecSet.Fields("hLASTDATE").Value, "MM/dd/yyyy") & "','" & _
                    Format(myRecSet.Fields("hLASTTIME").Value, "HH:mm:ss") & "','Staff','False')"

                    cmdInsEx.CommandText = tmpSQL
                    cmdInsEx.Connection = myDad.myOleConnection
                    cmdInsEx.ExecuteNonQuery()

                    ' The assignee is set by a separate update, and only when the lookup found a
                    ' non-zero staff id. Jobs with no match leave iASSIGNEDTO untouched by this
                    ' code.
                    If tmpStaffID <> 0 Then
                        'update the assigned to id
                        tmpSQL = "UPDATE agHELPDESKJOBS " & _
                        "SET iASSIGNEDTO=" & tmpStaffID.ToString & _
                        " WHERE SYSHELPDESKJOBS = " & tmpSysID.ToString
                        cmdInsEx.CommandText = tmpSQL
                        cmdInsEx.Connection = myDad.myOleConnection
                        cmdInsEx.ExecuteNonQuery()
                    End If


                    ' Reset for each row. A trimmed system name not listed below keeps 0, and its
                    ' info row is then written with iTYPEID 0.
                    Dim myTypeNo As Int64 = 0
                    'get the type id
                    Select Case Trim(myRecSet.Fields("Affected System").Value.ToString)

                        ' Several s3 systems share one ag subject. For example, SALES OFFICE,
                        ' POPS, BOMS, DATABASE and WALLCHART all map to THIRD PARTY SOFTWARE, and
                        ' HARDWARE, GENERAL and MOUSE all map to PC HARDWARE.
                        Case "PLANIT"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='PLANIT'", myDad)
                        Case "S3MS"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='BELLEROPHON'", myDad)
                        Case "EMAIL"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='MICROSOFT EXCHANGE'", myDad)
                        Case "HARDWARE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='PC HARDWARE'", myDad)
                        Case "SOFTWARE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='THIRD PARTY SOFTWARE'", myDad)
                        Case "INTERNET"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='OPERATING SYSTEM'", myDad)
                        Case "SALES OFFICE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='THIRD PARTY SOFTWARE'", myDad)
                        Case "POPS"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='THIRD PARTY SOFTWARE'", myDad)
                        Case "BOMS"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='THIRD PARTY SOFTWARE'", myDad)
                        Case "MS OFFICE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='MICROSOFT OFFICE'", myDad)
                        Case "OPERA"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='OPERA'", myDad)
                        Case "CRYSTAL REPORTS"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='BELLEROPHON > ANALYSIS'", myDad)
                        Case "PDF PRINTER"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='THIRD PARTY SOFTWARE'", myDad)
                        Case "DATABASE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='THIRD PARTY SOFTWARE'", myDad)
                        Case "LEARN DIRECT"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='THIRD PARTY SOFTWARE'", myDad)
                        Case "BROADBAND"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='ADSL'", myDad)
                        Case "NETWORK"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='NETWORK \ WIRELESS'", myDad)
                        Case "REMOTE ORDERING"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='THIRD PARTY SOFTWARE'", myDad)
                        Case "SECURITY"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='AD \ DNS \ DHCP'", myDad)
                        Case "WALLCHART"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='THIRD PARTY SOFTWARE'", myDad)
                        Case "GENERAL"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='PC HARDWARE'", myDad)
                        Case "PHONE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='PHONE'", myDad)
                        Case "FRANKING MACHINE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='FRANKING MACHINE'", myDad)
                        Case "MOUSE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='PC HARDWARE'", myDad)
                        Case "INFRASTRUCTURE CHANGE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='OPERATING SYSTEM'", myDad)
                        Case "BELLEROPHON"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='BELLEROPHON'", myDad)
                        Case "PURCHASING MODULE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='BELLEROPHON > FINANCE'", myDad)
                        Case "STOCK MODULE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='BELLEROPHON > STOCK & MRP'", myDad)
                        Case "PDA MODULE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='BELLEROPHON > PDA'", myDad)
                        Case "CRM\WEB ORDERING"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='BELLEROPHON > CRM'", myDad)
                        Case "HELPDESK MODULE"
                            myTypeNo = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='BELLEROPHON > HELPDESK'", myDad)
                    End Select

                    'insert
                    tmpArrStr(0) = "INSERT INTO agHELPDESKJOBINFO " & _
                    "(SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID) VALUES ("
                    ' First info row: the affected-system subject chosen above, with its own seed
                    ' and the shared tmpInfoID.
                    tmpArrStr(1) = GetNewSeed(myDad).ToString
                    tmpArrStr(2) = ","
                    tmpArrStr(3) = tmpInfoID.ToString
                    tmpArrStr(4) = ","
                    tmpArrStr(5) = myTypeNo.ToString
                    tmpArrStr(6) = ")"
                    tmpSQL = String.Concat(tmpArrStr)
                    cmdInsEx.CommandText = tmpSQL
                    cmdInsEx.Connection = myDad.myOleConnection
                    cmdInsEx.ExecuteNonQuery()


                    'insert the subject(job type)
                    tmpArrStr(0) = "INSERT INTO agHELPDESKJOBINFO " & _
                    "(SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID) VALUES ("
                    ' Second info row: the job type is looked up by its own description, with
                    ' quotes doubled, rather than through the mapping above.
                    tmpArrStr(1) = GetNewSeed(myDad).ToString
                    tmpArrStr(2) = ","
                    tmpArrStr(3) = tmpInfoID.ToString
                    tmpArrStr(4) = ","
                    tmpArrStr(5) = GetID("SYSHELPDESKSUB", "agHELPDESKSUB", "sDESC='" & Replace(Trim(myRecSet.Fields("hJOBTYPE").Value.ToString), "'", "''") & "'", myDad).ToString
                    tmpArrStr(6) = ")"
                    tmpSQL = String.Concat(tmpArrStr)
                    cmdInsEx.CommandText = tmpSQL
                    cmdInsEx.Connection = myDad.myOleConnection
                    cmdInsEx.ExecuteNonQuery()

                    ' Advancing is the last step. Any exception before it jumps to the outer Catch
                    ' and ends the whole transfer, instead of skipping just this row.
                    myRecSet.MoveNext()

                Loop
            End If
            myRecSet.Close()
        Catch tmpError As Exception
            ' One message covers any failure in the read or the inserts. Rows already written stay
            ' in place, since nothing earlier is rolled back.
            cMsgBoxOK("OK", "There was an error transfering the helpdesk jobs", "Error")
        Finally
            ' Closes only if the recordset is still open, which covers the exception path. On
            ' success it was already closed above, and closing a closed ADO recordset raises an
            ' error.
            If (myRecSet.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then myRecSet.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first value of myField from myTable that matches myWhere, passed through
    ''' FixNullInt, or 0 when no row matches. myWhere is pasted into the SQL as it stands, so
    ''' callers must quote and escape its literals themselves. The keyset cursor (1) is what makes
    ''' the RecordCount check work.
    ''' </summary>
    Function GetID2(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByRef myMain As frmBellerophon) As Int64
        Dim tmpVal As Int64 = 0
        Dim myRs As New ADODB.Recordset
        Dim tmpSQL As String = ""
        tmpSQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRs.Open(tmpSQL, myMain.myConnection, 1, -1)
        If myRs.RecordCount > 0 Then
            'get the value
            tmpVal = FixNullInt(myRs.Fields(myField).Value)
        End If
        myRs.Close()
        Return tmpVal
    End Function
    ''' <summary>
    ''' MouseHover handler that ItterateControls attaches. The caption is read late-bound from
    ''' sender.text; a sender whose text can't be read, or whose text is empty, falls back to Help.
    ''' The form name, the control's Name and the caption are then passed to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tmpCaption As String
        Try
            tmpCaption = sender.text
        Catch tmpErr As Exception
            tmpCaption = "Help"
        End Try
        If tmpCaption = "" Then tmpCaption = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, tmpCaption, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, descending into a control's children before hooking the
    ''' control itself, so every nested control gets DoHelp on MouseHover. The control passed in is
    ''' not hooked, only its descendants. Handlers are only ever added, never removed, so walking
    ''' the same tree twice would make DoHelp run twice per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)

        For Each aryCTL As System.Windows.Forms.Control In ParentCont.Controls
            If aryCTL.Controls.Count > 0 Then
                ItterateControls(aryCTL)
            End If
            Try
                AddHandler aryCTL.MouseHover, AddressOf DoHelp
            Catch tmpErr As Exception

            End Try
        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once at load, so controls added after this point get no hover help.
        ItterateControls(Me)
    End Sub

End Class
