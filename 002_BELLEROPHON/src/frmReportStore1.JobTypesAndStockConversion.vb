' Converts legacy helpdesk job data and runs stock conversions, all through the shared myDad
' object, which supplies both an ADODB connection and an OleDb connection. addintypes walks every
' legacy helpdesk row and derives a type ID from its affected system. It writes job-info rows that
' share one job-info ID, then points the matching new job at that ID. The stock button first calls
' checkAGTables and stops while any prerequisite table is empty. Only then does it resolve a
' single stock code, or ask to convert everything, and pass the result to the edging, grooving or
' category routine chosen in RadioGroup1.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Partial Public Class frmReportStore1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' For each legacy row it draws three values from GetNewSeed: a key for the system-type row, a
    ''' job-info ID, and a key for the job-type row. Both inserted rows carry the same iJOBINFOID,
    ''' and that ID is then written to the job whose legacyjobno equals the legacy SYSID. The first
    ''' failure in any step stops the loop, so later rows are not processed.
    ''' </summary>
    Private Sub addintypes()
        Dim lHelpDeskJobInfoSys As Long, lHelpDeskJobInfoID As Long, lAGHELPDESKJOBINFOSys As Long
        Dim mySQL As String
        Dim iMaxID As Integer, lTYPEID As Long
        Dim oDsp As New ADODB.Recordset

        mySQL = "select  * from s3ithelpdesk  "

        ' The legacy rows are read through the ADODB connection, while every insert and update
        ' below goes through the OleDb connection.
        oDsp.ActiveConnection = myDad.myConnection
        oDsp.Open(mySQL)
        Try
        ' An empty table leaves EOF true, so MoveFirst is skipped and the loop body never runs.
        If Not oDsp.EOF Then oDsp.MoveFirst()
        Do While oDsp.EOF = False
            ' Each affected-system value maps to one type ID, and several systems share the same
            ' type. A value with no match leaves lTYPEID at 0, and no system row is written.
            lTYPEID = 0
            ' The field is compared by its text form. A DBNull value gives an empty string,
            ' matches no branch and leaves lTYPEID at 0.
            If oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45957" Then
                lTYPEID = 75205834
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45960" Then
                lTYPEID = 73168951
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45961" Then
                lTYPEID = 75205954
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45962" Then
                lTYPEID = 75205806
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45963" Then
                lTYPEID = 75205853
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45964" Then
                lTYPEID = 75205850
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45965" Then
                lTYPEID = 75205853
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45966" Then
                lTYPEID = 75205853
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45967" Then
                lTYPEID = 75205853
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45968" Then
                lTYPEID = 75205833
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "45971" Then
                lTYPEID = 75205827
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "11019413" Then
                lTYPEID = 75205837
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "18778755" Then
                lTYPEID = 75205853
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "18778779" Then
                lTYPEID = 75205853
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "18778782" Then
                lTYPEID = 75205853
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "22393713" Then
                lTYPEID = 75205824
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "22393715" Then
                lTYPEID = 75205825
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "22421980" Then
                lTYPEID = 75205853
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "22507994" Then
                lTYPEID = 75205953
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "22567756" Then
                lTYPEID = 75205853
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "22573604" Then
                lTYPEID = 75205806
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "27057675" Then
                lTYPEID = 75205819
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "27058721" Then
                lTYPEID = 75205821
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "27383404" Then
                lTYPEID = 75205806
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "71572221" Then
                lTYPEID = 75205850
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "72478329" Then
                lTYPEID = 75205835
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "73023155" Then
                lTYPEID = 75568548
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "73023169" Then
                lTYPEID = 75205840
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "73023170" Then
                lTYPEID = 75568542
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "73027838" Then
                lTYPEID = 75205838
            ElseIf oDsp.Fields("hAFFECTEDSYSTEM").Value.ToString = "73244776" Then
                lTYPEID = 75205845
            End If

            ' This seed is drawn before the lTYPEID check, so it is used up even when no
            ' system-type row is written.
            lAGHELPDESKJOBINFOSys = GetNewSeed(myDad)

            ' This is the grouping key for both inserts and the value stored on the new job by the
            ' update below.
            lHelpDeskJobInfoID = GetNewSeed(myDad)

            Dim myADOCmd As New OleDbCommand
            Dim sString As String
            Dim sTypeStr As String

            ' All values are sent as quoted text and sTEXT is left NULL. For example, seeds 101
            ' and 102 with type 75205853 give VALUES ( '101', '102','75205853',NULL ).
            sString = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID, sTEXT) "
            sString = sString & "VALUES ( '"
            sString = sString & lAGHELPDESKJOBINFOSys.ToString & "', '"
            sString = sString & lHelpDeskJobInfoID.ToString & "','"
            sString = sString & lTYPEID.ToString & "',"
            sString = sString & "NULL )"

            ' A failed insert is passed on, so the conversion stops with a message before the
            ' job-type insert and the update.
            Try
                myADOCmd.CommandText = sString
                myADOCmd.Connection = myDad.myOleConnection
                ' When lTYPEID is 0 the text is set but never run. The same command object is
                ' reused for the job-type insert further down.
                If lTYPEID <> 0 Then myADOCmd.ExecuteScalar()
            Catch ex As Exception
                Throw
            End Try

            ' This is the fallback kept when the description lookup or the sub lookup throws or finds nothing.
            Dim sJobTYPE As String = "73168951"
            Dim myTypeCmd As New OleDbCommand

            ' Looks up the legacy job type row whose sysid equals this row's hjobtype and reads
            ' its hjobtype text, which is used as a description below.
            sTypeStr = "select hjobtype from s3ithelpdeskjobtype where sysid ='" & oDsp.Fields("hjobtype").Value.ToString & "'"
            myTypeCmd.Connection = myDad.myOleConnection
            myTypeCmd.CommandText = sTypeStr
            Try
                Dim sJobtypeDesc As String = myTypeCmd.ExecuteScalar
                Dim myADOCmd2 As New OleDbCommand
                Dim scmds As String
                ' OleDb binds ? placeholders by position, so the parameter name "?" only fills the
                ' single slot.
                scmds = "select syshelpdesksub from aghelpdesksub where sdesc = ?"
                myADOCmd2.Connection = myDad.myOleConnection
                myADOCmd2.CommandText = scmds
                myADOCmd2.Parameters.AddWithValue("?", sJobtypeDesc)
                Try
                    Dim oSub As Object = myADOCmd2.ExecuteScalar
                    ' The object result is converted to string implicitly under Option Strict Off.
                    ' A Nothing result keeps the fallback.
                    If oSub IsNot Nothing Then sJobTYPE = oSub
                Catch ex As Exception

                End Try
            Catch ex As Exception
                sJobTYPE = "73168951"
            End Try

            ' This third seed is the key of the job-type row. It shares lHelpDeskJobInfoID with
            ' the system-type row.
            lHelpDeskJobInfoSys = GetNewSeed(myDad)

            sTypeStr = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID, sTEXT) "
            sTypeStr = sTypeStr & "VALUES ( '"
            sTypeStr = sTypeStr & lHelpDeskJobInfoSys.ToString & "','"
            sTypeStr = sTypeStr & lHelpDeskJobInfoID.ToString & "','"
            sTypeStr = sTypeStr & sJobTYPE.ToString & "', "
            sTypeStr = sTypeStr & "NULL )"

            Try
                myADOCmd.CommandText = sTypeStr
                myADOCmd.Connection = myDad.myOleConnection
                ' Unlike the system-type insert, this insert runs for every legacy row, with
                ' either the looked-up sub or the fallback.
                myADOCmd.ExecuteScalar()
            Catch ex As Exception
                Throw
            End Try

            Dim myADOCmd3 As New OleDbCommand
            Dim sUpdate As String
            ' For example, legacy SYSID 5 and job-info ID 102 give set ijobinfoid= '102' where
            ' legacyjobno = '5'. If no job matches, nothing changes and the loop moves on.
            sUpdate = "update aghelpdeskjobs set ijobinfoid= '" & lHelpDeskJobInfoID.ToString & "' where legacyjobno = '" & oDsp.Fields("SYSID").Value.ToString & "'"
            myADOCmd3.Connection = myDad.myOleConnection
            myADOCmd3.CommandText = sUpdate
            Try
                iMaxID = myADOCmd3.ExecuteScalar
            Catch ex As Exception
                Throw
            End Try
            ' Advancing must come last in the body. Without it the loop would process the same row
            ' again and never reach EOF.
            oDsp.MoveNext()
        Loop
        Catch ex As Exception
            ' Only the first error is reported, and rows already written by earlier iterations
            ' remain.
            cMsgBoxOK("OK", "Error converting the job types: " & ex.Message, "Error", False, False)
        Finally
        ' Runs on both success and error, so the recordset is closed either way.
        oDsp.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the names of the prerequisite tables that have no rows, comma-separated in a fixed
    ''' order, or an empty string when all three have data. For example, if AGROUTETYPES and
    ''' AGSTOCKWORKSUBSTYPE are empty, the result is "AGROUTETYPES,AGSTOCKWORKSUBSTYPE".
    ''' </summary>
    Public Function checkAGTables() As String

        ' Check to see if the necessary stock conversion data has been loaded into the tables
        Dim sSQL, sTables As String
        sTables = ""

        ' Check for AGROUTETYPES data
        sSQL = "SELECT * FROM AGROUTETYPES"
        Dim agCMD As New OleDbCommand(sSQL, myDad.myOleConnection)
        Dim agRdr As OleDbDataReader = agCMD.ExecuteReader
        Dim lDefaultGrooveRouteType As Integer = GetID("SYSROUTETYPETYPES", "agROUTETYPETYPES", "ROUTENAME = 'Edge'", myDad)

        If (Not agRdr.HasRows) Then
            ' sTables is still empty here, so plain assignment is enough. The later checks append.
            sTables = "AGROUTETYPES,"
        End If
        ' Each reader is closed before the same command is given new text and executed again on
        ' the connection.
        agRdr.Close()

        sSQL = "SELECT * FROM AGROUTETYPETYPES"
        agCMD.CommandText = sSQL
        agRdr = agCMD.ExecuteReader
        If (Not agRdr.HasRows) Then
            sTables = sTables + "AGROUTETYPETYPES,"
        End If
        agRdr.Close()

        sSQL = "SELECT * FROM AGSTOCKWORKSUBSTYPE"
        agCMD.CommandText = sSQL
        agRdr = agCMD.ExecuteReader

        If (Not agRdr.HasRows) Then
            sTables = sTables + "AGSTOCKWORKSUBSTYPE,"
        End If
        agRdr.Close()

        If Not sTables = "" Then
            ' Removes the trailing comma left by the last appended name.
            sTables = sTables.Substring(0, sTables.Length - 1)
        End If
        Return sTables
    End Function

    ''' <summary>
    ''' Checks the prerequisite tables first and converts nothing while any are empty. It then runs
    ''' the conversion chosen in RadioGroup1, either for one entered stock code or for the whole
    ''' database after confirmation.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim bConvertAll As Boolean
        Dim lOldStockID As Integer
        Dim sAdditionStr As String
        Dim sTables As String

        lOldStockID = 0

        bConvertAll = False

        ' Check the data has been added into the required tables
        sTables = checkAGTables()
        If Not sTables = "" Then
            cMsgBoxOK("OK", "There is data needed in the tables " & sTables & " before converting the stock data.", "Missing data", True, True)
        Else

            If Not txtStockCode.Text = "" Then
                ' Check if the stockcode exists
                lOldStockID = GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & txtStockCode.Text.Replace("'", "''") & "'", myDad)
            Else

                sAdditionStr = ""

                ' No specific stockcode entered, check if there is any existing data for the conversion
                If RadioGroup1.SelectedIndex = 0 Then
                    sAdditionStr = ", this will erase all previous edging information in the new stock module"
                ElseIf RadioGroup1.SelectedIndex = 1 Then
                    sAdditionStr = ", this will erase all previous grooving information in the new stock module"
                End If

                ' Ask for confirmation of conversion - out to all stock items
                If cMsgBox("Convert All", "Cancel", "Please confirm that you wish to perform the selected conversion on the whole database" & sAdditionStr & "?", "Confirm Database Conversion", False, False) = 1 Then
                    bConvertAll = True
                    lOldStockID = 0
                End If

            End If

            ' Perform the conversion
            If bConvertAll = True Or lOldStockID > 0 Then

                ' Index 0 selects edging, 1 selects grooving and 2 selects stock category.
                If RadioGroup1.SelectedIndex = 0 Then
                    ' Convert the edging
                    convertEdging(lOldStockID)
                    cMsgBoxOK("OK", "The edging conversion has finished.", "Edging Complete", False, True)
                ElseIf RadioGroup1.SelectedIndex = 1 Then
                    ' Convert the grooving

                    Dim lGrooveID As Integer = GetID("SYSROUTETYPETYPES", "agROUTETYPETYPES", "ROUTENAME = 'Groove'", myDad)
                    ' The count is used only when a single stock item was found. In the
                    ' whole-database case this command is reused for the delete.
                    Dim cmd3 As New OleDbCommand("SELECT count(SSTOCKID) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & lOldStockID & " AND ROUTECODE = " & lGrooveID, myDad.myOleConnection)

                    ' If the items exists, run against the stockcode that's been found, otherwise delete grooving before adding it back in
                    If lOldStockID > 0 Then
                        ' ExecuteScalar returns an Object, and it is compared with 0 through late
                        ' binding under Option Strict Off.
                        If cmd3.ExecuteScalar > 0 Then
                            cMsgBoxOK("OK", "The stock item you've entered already has grooving setup in the new stock module.", "Grooving Already Exists", True, True)
                            Exit Sub
                        End If
                    Else
                        ' For a whole-database run, every existing groove-route structure row is
                        ' removed before the four passes below rebuild them.
                        cmd3.CommandText = "DELETE FROM AGSTOCKSTRUCTURE WHERE ROUTECODE = " & lGrooveID
                        cmd3.ExecuteScalar()
                    End If

                    ' convertGrooving is called with 1 to 4 in turn, each time for the same stock
                    ' ID.
                    convertGrooving(1, lOldStockID)
                    convertGrooving(2, lOldStockID)
                    convertGrooving(3, lOldStockID)
                    convertGrooving(4, lOldStockID)

                    cMsgBoxOK("OK", "The grooving conversion has finished.", "Grooving Complete", False, True)
                ElseIf RadioGroup1.SelectedIndex = 2 Then
                    convertStockCategory(lOldStockID)
                    cMsgBoxOK("OK", "The stock category conversion has finished.", "Stock Category Complete", False, True)

                Else
                    ' Reached when SelectedIndex is outside 0 to 2, for example -1 when no item is
                    ' selected.
                    cMsgBoxOK("OK", "Error Selecting Conversion Type", "Error", True, True)
                End If
            End If
            Cursor.Current = System.Windows.Forms.Cursors.Arrow

        End If
    End Sub

End Class
