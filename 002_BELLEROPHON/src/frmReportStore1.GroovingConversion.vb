' Turns the groove measurements held in one numbered set of s3STOCKSTRUCTURE columns into start
' and end coordinates, and writes one AGSTOCKSTRUCTURE row for each stock item that has that
' groove. convertGrooving reads the matching stock through an ADODB recordset on
' myDad.myConnection. It writes through an OleDbCommand on myDad.myOleConnection. Progress is
' shown on lblStat and dradetixProgBar while the rows are processed. The bar is set up from the
' record count, stepped once per row, and then hidden.
Imports BellerophonCRYSTAL
Imports System.Data.OleDb
Imports System.Math
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmReportStore1
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Crystal v9"

#Region "Band Saw"

#Region "Groovings"
    ''' <summary>
    ''' grooveNum picks the groove side, and stockID limits the run to one stock item. The default
    ''' of 0 converts every stock item that matches.
    ''' </summary>
    Private Sub convertGrooving(ByVal grooveNum As Integer, Optional ByVal stockID As Integer = 0)
        Dim curX, curY, curZ As Double, intR As Integer = 0, curGroove As Integer = 0, _
        lastX, lastY, lastZ As Double
        Dim bulkCheck, lastSubProgram As Integer, cmd2 As New OleDbCommand
        cmd2.Connection = myDad.myOleConnection
        Dim rs2 As ADODB.Recordset
        ' tmpRouteCode is written as SYSROUTEID on each new structure row, and also as SSTAGE when
        ' a routing row is added.
        Dim curSQL As String, tmpRouteCode As Integer = s3GBCode.GetID("SYSID", "S3ROUTESTAGES", "RROUTECODE = 'EB'", myDad), lastProgramType As Integer = s3GBCode.GetID("SYSROUTETYPETYPES", "agROUTETYPETYPES", "ROUTENAME = 'Groove'", myDad)
        ' Maps grooveNum to the column number used in the query, shifted by one: 1 reads GROOVE2,
        ' 2 reads GROOVE3, 3 reads GROOVE4 and 4 reads GROOVE1. The coordinate cases below must
        ' use the same mapping.
        Select Case grooveNum
            Case 1
                curGroove = 2
            Case 2
                curGroove = 3
            Case 3
                curGroove = 4
            Case 4
                curGroove = 1
        End Select
        ' Selects stock whose groove columns for this side hold a value other than NULL or 999,
        ' with at least one of x, y or z not zero. The joins bring in the groove's subtype and
        ' route type, which are needed for the insert.
        curSQL = "SELECT     s3STOCKSTRUCTURE.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSTRUCTURE.GROOVE" & curGroove & "TYPE, s3STOCKSTRUCTURE.sGROOVE" & curGroove & "x, " & _
        " s3STOCKSTRUCTURE.sGROOVE" & curGroove & "y, s3STOCKSTRUCTURE.sGROOVE" & curGroove & "z, agSTOCKWORKSUBSTYPE.sCode, agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE, " & _
        " agSTOCKWORKSUBSTYPE.sysROUTETYPETYPES, s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ" & _
        " FROM         agSTOCKGROOVE INNER JOIN" & _
                       " s3STOCKSTRUCTURE INNER JOIN" & _
                       " s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON " & _
        " agSTOCKGROOVE.sSYSSTOCKGROOVE = s3STOCKSTRUCTURE.GROOVE" & curGroove & "TYPE INNER JOIN" & _
                      " agSTOCKWORKSUBSTYPE ON agSTOCKGROOVE.sGROOVECODE = agSTOCKWORKSUBSTYPE.sCode" & _
" WHERE     ((NOT (s3STOCKSTRUCTURE.GROOVE" & curGroove & "TYPE IS NULL))" & _
" AND (NOT (s3STOCKSTRUCTURE.sGROOVE" & curGroove & "x IS NULL) AND (s3STOCKSTRUCTURE.sGROOVE" & curGroove & "x <> 999)) OR" & _
" ((NOT (s3STOCKSTRUCTURE.sGROOVE" & curGroove & "y IS NULL) AND (s3STOCKSTRUCTURE.sGROOVE" & curGroove & "y <> 999))) or " & _
" ((NOT (s3STOCKSTRUCTURE.sGROOVE" & curGroove & "z IS NULL) AND (s3STOCKSTRUCTURE.sGROOVE" & curGroove & "z <> 999)))" & _
") AND (s3STOCKSTRUCTURE.sGROOVE" & curGroove & "x <> 0 OR s3STOCKSTRUCTURE.sGROOVE" & curGroove & "y <> 0 OR s3STOCKSTRUCTURE.sGROOVE" & curGroove & "z <> 0)"
        If stockID > 0 Then
            curSQL &= " AND s3STOCKSTRUCTURE.SSTOCKID = " & stockID
        End If
        rs2 = New ADODB.Recordset
        ' A keyset cursor is opened so that RecordCount gives a real count for the progress bar
        ' and the status label.
        rs2.Open(curSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
        setupProgBar(rs2.RecordCount)
        If Not rs2.EOF Then
            rs2.MoveFirst()
            Do Until rs2.EOF
                intR += 1
                lblStat.Text = intR.ToString & " of " & rs2.RecordCount.ToString
                lblStat.Update()
                ' Coordinates are cleared for each row so that no values carry over from the
                ' previous stock item.
                curX = 0 : lastX = 0 : curY = 0 : lastY = 0 : curZ = 0 : lastZ = 0
                ' Rows without a groove y or z value cannot be placed and are passed over.
                If IsDBNull(rs2.Fields("sGROOVE" & curGroove & "y").Value) OrElse IsDBNull(rs2.Fields("sGROOVE" & curGroove & "z").Value) Then
                    ' Skipped rows still step the progress bar, so the bar stays in line with
                    ' RecordCount.
                    dradetixProgBar.PerformStep()
                    dradetixProgBar.Update()
                    rs2.MoveNext()
                    Continue Do
                End If
                'Determine groove direction
                Select Case grooveNum
                    ' The groove runs along X at a fixed y. For example, sX=100, sGROOVE2y=20 and
                    ' z=5 give a start of (0,20,5) and an end of (100,20,5).
                    Case 1
                        curX = 0
                        curY = rs2.Fields("sGROOVE2y").Value
                        lastX = rs2.Fields("sX").Value
                        lastY = curY
                        curZ = rs2.Fields("sGROOVE2z").Value
                        lastZ = rs2.Fields("sGROOVE2z").Value
                    Case 2
                        ' The groove runs along Y, measured from the far X edge. For example,
                        ' sX=100 and sGROOVE3y=15 give x=85 from y=0 to y=sY.
                        curX = rs2.Fields("sX").Value - rs2.Fields("sGROOVE3y").Value
                        curY = 0
                        lastX = curX
                        lastY = rs2.Fields("sY").Value
                        curZ = rs2.Fields("sGROOVE3z").Value
                        lastZ = rs2.Fields("sGROOVE3z").Value
                    Case 3
                        curX = 0
                        ' The groove runs along X, measured from the far Y edge, at y = sY minus
                        ' the groove offset.
                        curY = rs2.Fields("sY").Value - rs2.Fields("sGROOVE4y").Value
                        lastX = rs2.Fields("sX").Value
                        lastY = curY
                        curZ = rs2.Fields("sGROOVE4z").Value
                        lastZ = rs2.Fields("sGROOVE4z").Value
                    Case 4
                        ' The groove runs along Y at x equal to the groove 1 offset, from the near
                        ' edge.
                        curX = rs2.Fields("sGROOVE1y").Value
                        curY = 0
                        lastX = curX
                        lastY = rs2.Fields("sY").Value
                        curZ = rs2.Fields("sGROOVE1z").Value
                        lastZ = rs2.Fields("sGROOVE1z").Value
                End Select
                ' Each groove becomes one row with SIDENUMBER fixed at 2, and the route type of
                ' the groove's subtype goes into ROUTECODE.
                curSQL = "INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, SYSROUTEID) "
                curSQL &= " VALUES (" & s3GBCode.GetNewSeed(myDad) & "," & rs2.Fields("SSTOCKID").Value & "," & rs2.Fields("sysROUTETYPETYPES").Value & "," & curX & "," & curY & "," & curZ & "," & lastX & "," & lastY & "," & lastZ & ",2," & rs2.Fields("sysSTOCKWORKSUBSTYPE").Value
                curSQL &= "," & tmpRouteCode & ")"
                ' When routeCheck returns False for this stock, a routing stage row is added in
                ' the same command batch, stamped with the current time.
                If Not routeCheck(rs2.Fields("SSTOCKID").Value) Then
                    curSQL &= " ;INSERT INTO S3STOCKROUTING(SYSID,SSTOCKID, SSTAGE, STIME) VALUES (" & s3GBCode.GetNewSeed(myDad) & "," & rs2.Fields("SSTOCKID").Value & "," & tmpRouteCode & ",'" & Format(Now(), "MM/dd/yyyy HH:mm") & "')"
                End If
                cmd2.CommandText = curSQL
                Try
                    cmd2.ExecuteScalar()
                Catch ex As System.Exception
                    s3GBCode.cMsgBoxOK("OK", "Error trying to add groove for stock item " & rs2.Fields("SSTOCKID").Value & " for route ID " & tmpRouteCode & ".The full error has been copied to your clip board, please forward this to Sam along with this aforementioned message.", "Error", True, True)
                    Clipboard.SetText(ex.ToString & Environment.NewLine & curSQL)
                    ' The first failed insert ends the whole loop, so any later rows are left
                    ' unconverted. The Finally block still closes the recordset.
                    Exit Do
                End Try
                dradetixProgBar.PerformStep()
                dradetixProgBar.Update()
                rs2.MoveNext()
            Loop
        End If
        Finally
            rs2.Close()
        End Try
        ' Resets and hides the progress bar once the loop ends, whether it finished or stopped
        ' early.
        dradetixProgBar.Position = 0
        dradetixProgBar.Visible = False
    End Sub
#End Region

#End Region

#Region "Review work"

#End Region

#Region "outsourcing"

#End Region

#Region "Engraving"

#End Region

#Region "Coping"

#End Region
#Region "Grinding"

#End Region
#End Region

End Class
