' Sends the current cut list to a saw and builds cut-list SQL in an older form. The handlers below
' re-run RefreshCutList when a filter changes, but only while loadin is False, so the check box
' changes that GetDayColours makes during a load do not each trigger a reload. tbSendToSaw_Click
' first refuses a saw with a current DOWN period. It then makes two passes over the rows of
' GVcutlist: the first inserts s3SAWLIST rows, and the second links orders to the batch and
' removes their BOM lines. Both passes use hiddenSawToSendList.Text as the machine id.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmMachineProcessList
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns one of four SELECTs, chosen by bAll and globGroupdispType. Any other display type
    ''' leaves sSQL empty, so "" is returned. sCOLORS and sMaterial are pasted into HAVING as
    ''' ready-made conditions, shaped like the strings that getColours and getMaterialType return.
    ''' </summary>
    Private Function ReturnSQLold(ByVal sDATES As String, ByVal sCOLORS As String, ByVal sMaterial As String, ByVal sTYPE As String, ByVal sORDTYPE As String, ByVal bAll As Boolean) As String
        Dim sSQL As String

        sSQL = ""
        ' With bAll False, rows are grouped per colour and filtered by both sCOLORS and sORDTYPE.
        If bAll = False Then
            If globGroupdispType = "Colour" Then
                sSQL = ""

                sSQL = sSQL & " SELECT     s3COLOURS.SYSID AS COLORID, s3COLOURS.cNAME AS 'Colour', s3COLOURS.cCOLOR AS 'cCOL', s3STOCKDESCRIPTION.sOURCODE AS 'Part', "
                sSQL = sSQL & " s3MATERIALTYPE.sDESCRIPTION AS 'Material', SUM(s3ORDERBOM.QTY) AS 'QTY', s3STOCKDESCRIPTION.sSTOCKID AS PARTID, s3STOCKSTRUCTURE.sX AS 'X', "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY AS 'Y', s3STOCKSTRUCTURE.sZ AS 'Z', s3MATERIALTYPE.SYSID AS MATID"

                sSQL = sSQL & " FROM         s3ORDERBOM LEFT OUTER JOIN "
                sSQL = sSQL & " s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                sSQL = sSQL & " s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID "
                ' sDATES is compared as quoted text against sACTDATE. sTYPE and sORDTYPE are
                ' inserted without quotes.
                sSQL = sSQL & " WHERE (((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ") AND (s3ORDERTYPE.sLEVEL3=" & sORDTYPE & ")) "

                sSQL = sSQL & " GROUP BY s3COLOURS.SYSID, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID  "
                sSQL = sSQL & "  "
                sSQL = sSQL & " HAVING "
                sSQL = sSQL & " "
                ' For example, sCOLORS "( (s3COLOURS.SYSID=4))" and sMaterial
                ' "((s3MATERIALTYPE.SYSID)=3)" give "(( (s3COLOURS.SYSID=4)) AND
                ' ((s3MATERIALTYPE.SYSID)=3))". A non-KITCHEN "(1=1)" lets every colour through.
                sSQL = sSQL & "(" & sCOLORS & " AND "
                sSQL = sSQL & sMaterial & ")"
                sSQL = sSQL & " ORDER BY COLORID, 'X' DESC, 'Y' DESC, 'Z' DESC "
            ElseIf globGroupdispType = "Range" Then
                sSQL = ""

                ' The Range form adds the range id and name. Its inner joins to s3ORDERDETAIL and
                ' s3RANGES drop orders that have no detail row or no matching range.
                sSQL = sSQL & " SELECT  s3COLOURS.SYSID AS COLORID, s3COLOURS.cNAME AS 'Colour', s3COLOURS.cCOLOR AS 'cCOL', s3STOCKDESCRIPTION.sOURCODE AS 'Part', "
                sSQL = sSQL & " s3MATERIALTYPE.sDESCRIPTION AS 'Material', SUM(s3ORDERBOM.QTY) AS 'QTY', s3STOCKDESCRIPTION.sSTOCKID AS PARTID, s3STOCKSTRUCTURE.sX AS 'X', "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY AS 'Y', s3STOCKSTRUCTURE.sZ AS 'Z', s3MATERIALTYPE.SYSID AS MATID, s3ORDERDETAIL.sRANGE, s3RANGES.rRANGENAME as [Range]"

                sSQL = sSQL & " FROM         s3ORDERBOM LEFT OUTER JOIN "
                sSQL = sSQL & " s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                sSQL = sSQL & " s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID INNER JOIN "
                sSQL = sSQL & " s3ORDERDETAIL ON s3ORDERINFO.sORDERID = s3ORDERDETAIL.sORDERID INNER JOIN "
                sSQL = sSQL & " s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID "
                sSQL = sSQL & " WHERE (((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ") AND (s3ORDERTYPE.sLEVEL3=" & sORDTYPE & ")) "

                sSQL = sSQL & " GROUP BY s3COLOURS.SYSID, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID, s3ORDERDETAIL.sRANGE, "
                sSQL = sSQL & " s3RANGES.rRANGENAME "
                sSQL = sSQL & " HAVING "
                sSQL = sSQL & " "
                sSQL = sSQL & "(" & sCOLORS & " AND "
                sSQL = sSQL & sMaterial & ")"
                sSQL = sSQL & " ORDER BY COLORID, 'X' DESC, 'Y' DESC, 'Z' DESC "
            End If
        Else
            ' With bAll True, the colour columns become the constants -1 and 'MIXED COLOURS', and
            ' sCOLORS and sORDTYPE are not used.
            If globGroupdispType = "Colour" Then
                sSQL = ""

                sSQL = sSQL & " SELECT "
                sSQL = sSQL & " -1 AS COLORID, "
                sSQL = sSQL & " 'MIXED COLOURS' AS 'Colour', s3STOCKDESCRIPTION.sOURCODE AS 'Part', "
                sSQL = sSQL & " s3MATERIALTYPE.sDESCRIPTION AS 'Material', SUM(s3ORDERBOM.QTY) AS 'QTY', s3STOCKDESCRIPTION.sSTOCKID AS PARTID, s3STOCKSTRUCTURE.sX AS 'X', "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY AS 'Y', s3STOCKSTRUCTURE.sZ AS 'Z', s3MATERIALTYPE.SYSID AS MATID "


                sSQL = sSQL & " FROM         s3ORDERBOM LEFT OUTER JOIN "
                sSQL = sSQL & " s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                sSQL = sSQL & " s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID  "
                sSQL = sSQL & " WHERE (((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ")) "

                ' Colour is left out of this GROUP BY, so a part's quantity is summed across all
                ' of its colours into one row.
                sSQL = sSQL & " GROUP BY s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID"
                sSQL = sSQL & " HAVING "
                sSQL = sSQL & " "
                ' Only the material condition filters the groups here.
                sSQL = sSQL & "( "
                sSQL = sSQL & sMaterial & ")"
                sSQL = sSQL & " ORDER BY COLORID, 'X' DESC, 'Y' DESC, 'Z' DESC "
            ElseIf globGroupdispType = "Range" Then
                sSQL = ""

                sSQL = sSQL & " SELECT "
                sSQL = sSQL & " -1 AS COLORID, "
                sSQL = sSQL & " 'MIXED COLOURS' AS 'Colour', s3STOCKDESCRIPTION.sOURCODE AS 'Part', "
                sSQL = sSQL & " s3MATERIALTYPE.sDESCRIPTION AS 'Material', SUM(s3ORDERBOM.QTY) AS 'QTY', s3STOCKDESCRIPTION.sSTOCKID AS PARTID, s3STOCKSTRUCTURE.sX AS 'X', "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY AS 'Y', s3STOCKSTRUCTURE.sZ AS 'Z', s3MATERIALTYPE.SYSID AS MATID, s3ORDERDETAIL.sRANGE, s3RANGES.rRANGENAME as [Range]"


                sSQL = sSQL & " FROM         s3ORDERBOM LEFT OUTER JOIN "
                sSQL = sSQL & " s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                sSQL = sSQL & " s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID INNER JOIN "
                sSQL = sSQL & " s3ORDERDETAIL ON s3ORDERINFO.sORDERID = s3ORDERDETAIL.sORDERID INNER JOIN "
                sSQL = sSQL & " s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID "
                sSQL = sSQL & " WHERE (((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ")) "

                ' Unlike the Colour form, this GROUP BY still includes the colour columns. A part
                ' therefore keeps one row per colour, even though every row shows COLORID -1.
                sSQL = sSQL & " GROUP BY s3COLOURS.SYSID, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID, s3ORDERDETAIL.sRANGE, "
                sSQL = sSQL & " s3RANGES.rRANGENAME "
                sSQL = sSQL & " HAVING "
                sSQL = sSQL & " "
                sSQL = sSQL & "( "
                sSQL = sSQL & sMaterial & ")"
                sSQL = sSQL & " ORDER BY COLORID, 'X' DESC, 'Y' DESC, 'Z' DESC "
            End If
        End If


        Return sSQL
    End Function

    ''' <summary>
    ''' One handler serves all six slot check boxes. Ticking or clearing a slot changes the colour
    ''' filter that getColours builds.
    ''' </summary>
    Private Sub cbI1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbi1.CheckedChanged, cbi2.CheckedChanged, cbi3.CheckedChanged, cbi4.CheckedChanged, cbi6.CheckedChanged, cbi5.CheckedChanged
        If loadin = False Then
            RefreshCutList()
        End If
    End Sub
    ''' <summary>
    ''' Fires for both cbtype and cbweeks. cbtype feeds the MISSING flag at send time, and cbweeks
    ''' adds weeks in ReturnWeeks.
    ''' </summary>
    Private Sub cbWeeks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtype.SelectedIndexChanged, cbweeks.SelectedIndexChanged
        If loadin = False Then
            RefreshCutList()
        End If
    End Sub
    Private Sub cbKBB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbkbb.SelectedIndexChanged
        ' cbkbb2 mirrors cbkbb by index, so the two lists must hold items in the same order.
        ' getColours reads cbkbb.Text and getKBBType reads cbkbb2.Text. The refresh happens in the
        ' cbkbb2 handler.
        cbkbb2.SelectedIndex = cbkbb.SelectedIndex
    End Sub
    Private Sub cbKBB2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbkbb2.SelectedIndexChanged
        If loadin = False Then
            RefreshCutList()
        End If
    End Sub
    ''' <summary>
    ''' Runs when tbweek is clicked. It reloads the week, then the slot plan, then the cut list.
    ''' </summary>
    Private Sub tbWeek_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbweek.Click
        If loadin = False Then
            GetThisWeek()
            RefreshList()
            RefreshCutList()
        End If
    End Sub
    Private Sub tbSendToSaw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbsendtosaw.Click
        ' The button stays disabled until the send finishes and is re-enabled at the end, which
        ' blocks a second send of the same list in the meantime.
        tbsendtosaw.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        Dim BATCHNO As Long
        Dim SAWBATCHSEQ As Long
        ' Every s3SAWLIST and s3ORDERBATCH row written by this send shares these two values. Each
        ' saw row still gets its own SYSID from GetNewSeed.
        BATCHNO = GetNewBatchSeed(myDad)
        SAWBATCHSEQ = GetNewBatchSeed(myDad)

        Dim mycBomCommand As OleDbCommand = New OleDbCommand
        Dim mycBomCommandBatch As OleDbCommand = New OleDbCommand

        mycBomCommand.Connection = myDad.myOleConnection
        mycBomCommandBatch.Connection = myDad.myOleConnection


        Dim rsCheck As Recordset
        Dim sSQL As String
        Dim REF As Long


        REF = 0

        sSQL = ""
        Try
            sSQL = "Select s3sawlist.sysid , nexstage as [Next], part as [part id] from "

            sSQL = sSQL & "s3sawlist"

        Catch ex As Exception

        End Try

        sSQL = ""
        rsCheck = New ADODB.Recordset

        ' Looks for a DOWN period of the chosen saw that covers the present moment. TOP 1 is
        ' enough because only whether a row exists matters.
        sSQL = sSQL & " SELECT  TOP 1 sSYSMACHINES, sMNAME , sSTARTDATE , sENDDATE , sREASON ,sTYPE  FROM"

        sSQL = sSQL & " agMACHINES "
        sSQL = sSQL & " INNER JOIN  agMACHINEGROUPS ON agMACHINES.sGROUPID = agMACHINEGROUPS.sSYSMACHINEGROUPS"
        sSQL = sSQL & " INNER JOIN  agMACHINEDOWNTIME ON agMACHINES.sSYSMACHINES = agMACHINEDOWNTIME.sMACHINEID"

        ' The current time is formatted as MM/dd/yyyy HH:mm:ss for the comparison. For example, a
        ' DOWN period from 09:00 to 17:00 today, checked at 12:00, returns a row and blocks the
        ' send.
        sSQL = sSQL & " WHERE ('" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "' > sSTARTDATE) AND  ('" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "' < sENDDATE ) AND (sTYPE = 'DOWN') AND (sSYSMACHINES = '" & hiddenSawToSendList.Text & "')"


        ' The keyset cursor gives a real RecordCount for the zero test below.
        rsCheck.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsCheck.RecordCount = 0 Then

            Dim RECO As Long
            Dim SQLS, SQLO, SQLR As String
            Dim COL As String
            Dim myid As String
            Dim myid2 As String
            ' Holds the indexes of grid rows whose saw insert failed. The second pass skips them,
            ' so their orders are not batched and their BOM lines stay.
            Dim failedRows As New System.Collections.Generic.List(Of Long)

            ' First pass: one s3SAWLIST row is inserted for each grid row, with CUTSTATUS 1 and
            ' the date and time stored as separate text values.
            For RECO = 0 To GVcutlist.RowCount - 1

                ' MISSING is written as the text 'TRUE' only when cbtype reads Service.
                If cbtype.Text = "Service" Then
                    SQLS = "TRUE"
                Else
                    SQLS = "FALSE"
                End If
                ' With any other display type, nothing is inserted for the row, and the row is not
                ' added to failedRows.
                If globGroupdispType = "Colour" Then
                    SQLR = "INSERT INTO s3SAWLIST (SYSID,SAW,COLOUR,PART,MATERIAL,QTY,CUTSTATUS,DATEADDED,TIMEADDED,USERADDED,BATCHNO,BATCHSEQ,MISSING) VALUES"
                    SQLR = SQLR & "(" & GetNewSeed(myDad).ToString
                    SQLR = SQLR & "," & hiddenSawToSendList.Text
                    SQLR = SQLR & "," & GVcutlist.GetRowCellValue(RECO, "COLORID").ToString
                    SQLR = SQLR & "," & GVcutlist.GetRowCellValue(RECO, "PARTID").ToString
                    SQLR = SQLR & "," & GVcutlist.GetRowCellValue(RECO, "MATID").ToString
                    SQLR = SQLR & "," & GVcutlist.GetRowCellValue(RECO, "QTY").ToString & ",1,'"
                    SQLR = SQLR & Format(Now, "MM/dd/yyyy") & "','"
                    SQLR = SQLR & Format(Now, "HH:mm:ss")
                    SQLR = SQLR & "'," & myDad.UserId.ToString
                    SQLR = SQLR & "," & BATCHNO.ToString
                    SQLR = SQLR & "," & SAWBATCHSEQ.ToString
                    SQLR = SQLR & ",'" & SQLS & "')"


                    mycBomCommand.CommandText = SQLR

                    Try
                        mycBomCommand.ExecuteScalar()
                    Catch ex As Exception
                        failedRows.Add(RECO)
                        Try
                            COL = GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & GVcutlist.GetRowCellValue(RECO, "PARTID").ToString, myDad)
                            myid = GetText("cNAME", "s3COLOURS", "SYSID=" & GVcutlist.GetRowCellValue(RECO, "COLORID").ToString, myDad)
                            cMsgBoxOK("Ok", "The part " & COL & " in colour " & myid & " was not sent to " & SawToSendDropDown.Text & " as there was an error.", "Error", False, False)

                        Catch ex5 As Exception

                        End Try
                    End Try

                ElseIf globGroupdispType = "Range" Then
                    ' The Range form also stores RANGEID from the grid's sRANGE column, passed
                    ' through FixNullInt and quoted.
                    SQLR = "INSERT INTO s3SAWLIST (SYSID,SAW,COLOUR,PART,MATERIAL,QTY,CUTSTATUS,DATEADDED,TIMEADDED,USERADDED,BATCHNO,BATCHSEQ,MISSING, RANGEID) VALUES"
                    SQLR = SQLR & "(" & GetNewSeed(myDad).ToString
                    SQLR = SQLR & "," & hiddenSawToSendList.Text
                    SQLR = SQLR & "," & GVcutlist.GetRowCellValue(RECO, "COLORID").ToString
                    SQLR = SQLR & "," & GVcutlist.GetRowCellValue(RECO, "PARTID").ToString
                    SQLR = SQLR & "," & GVcutlist.GetRowCellValue(RECO, "MATID").ToString
                    SQLR = SQLR & "," & GVcutlist.GetRowCellValue(RECO, "QTY").ToString & ",1,'"
                    SQLR = SQLR & Format(Now, "MM/dd/yyyy") & "','"
                    SQLR = SQLR & Format(Now, "HH:mm:ss")
                    SQLR = SQLR & "'," & myDad.UserId.ToString
                    SQLR = SQLR & "," & BATCHNO.ToString
                    SQLR = SQLR & "," & SAWBATCHSEQ.ToString
                    SQLR = SQLR & ",'" & SQLS & "', '" & FixNullInt(GVcutlist.GetRowCellValue(RECO, "sRANGE")).ToString & "')"


                    mycBomCommand.CommandText = SQLR

                    Try
                        mycBomCommand.ExecuteScalar()
                    Catch ex As Exception
                        failedRows.Add(RECO)
                        Try
                            COL = GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & GVcutlist.GetRowCellValue(RECO, "PARTID").ToString, myDad)
                            myid = GetText("cNAME", "s3COLOURS", "SYSID=" & GVcutlist.GetRowCellValue(RECO, "COLORID").ToString, myDad)
                            cMsgBoxOK("Ok", "The part " & COL & " in colour " & myid & " was not sent to " & SawToSendDropDown.Text & " as there was an error.", "Error", False, False)

                        Catch ex5 As Exception

                        End Try
                    End Try
                End If

            Next RECO

            ' Only the orders the cut list was drawn from are linked to the batch and give up their
            ' BOM lines: both statements below end with that condition and take its values.
            Dim sListed As String = ListedOrders()
            AddListedOrders(mycBomCommand)

            ' Second pass: it runs only for rows that reached s3SAWLIST, and the batch insert must
            ' come before the delete. The insert takes its ORDERIDs from the very BOM lines that
            ' the delete then removes.
            For RECO = 0 To GVcutlist.RowCount - 1
                If failedRows.Contains(RECO) Then Continue For

                myid = GVcutlist.GetRowCellValue(RECO, "COLORID").ToString
                myid2 = GVcutlist.GetRowCellValue(RECO, "COLORID").ToString

                If cbbatchall.Checked = True Then
                    myid = "-1"
                End If

                ' Adds one row per distinct order that holds this part, in this colour unless
                ' cbbatchall is ticked. Each row carries the grid's summed QTY. For example, a
                ' grid QTY of 12 drawn from orders A and B writes two rows, each with 12.
                SQLO = "INSERT INTO s3ORDERBATCH SELECT DISTINCT ORDERID," & BATCHNO.ToString & "," & GVcutlist.GetRowCellValue(RECO, "QTY").ToString & ",0 FROM s3ORDERBOM WHERE " & If(cbbatchall.Checked, "", "COLORID=" & myid & " AND ") & "PARTID=" & GVcutlist.GetRowCellValue(RECO, "PARTID").ToString & sListed
                mycBomCommand.CommandText = SQLO
                Try
                    ' A failure is reported, but the BOM delete below still runs for the row.
                    mycBomCommand.ExecuteScalar()
                Catch ex4 As Exception
                    cMsgBoxOK("Ok", "Error Inserting ORDER BATCH data.", "Error", False, False)

                End Try

                SQLO = ""
                SQLO = SQLO & " SELECT s3SAWLIST.SYSID , NEXTSTAGE, PART, SAW FROM "
                SQLO = SQLO & " s3SAWLIST "
                SQLO = SQLO & " INNER JOIN agMACHINES ON s3SAWLIST.SAW = agMACHINES.sSYSMACHINES "
                SQLO = SQLO & " INNER JOIN agMACHINEGROUPS ON agMACHINES.sGROUPID = agMACHINEGROUPS.sSYSMACHINEGROUPS "
                SQLO = SQLO & " INNER JOIN s3ROUTESTAGES ON agMACHINEGROUPS.sSYSMACHINEGROUPS = s3ROUTESTAGES.rGROUPID "
                SQLO = SQLO & " INNER JOIN s3STOCKROUTING ON s3ROUTESTAGES.SYSID = sSTAGE "

                SQLO = SQLO & " WHERE ((PART = '" & GVcutlist.GetRowCellValue(RECO, "PARTID").ToString & "') AND"
                SQLO = SQLO & " ((SAW = '" & hiddenSawToSendList.Text & "') AND"
                SQLO = SQLO & " ((MATERIAL = '" & GVcutlist.GetRowCellValue(RECO, "MATID").ToString & "') AND"
                SQLO = SQLO & " ((BATCHNO = '" & BATCHNO.ToString & "') AND"
                SQLO = SQLO & " ((COLOUR = '" & GVcutlist.GetRowCellValue(RECO, "COLORID").ToString & "') AND"
                SQLO = SQLO & " sROUTESTAGE = -1 "

                mycBomCommand.CommandText = SQLO
                ' When cbbatchall is unticked, only the BOM lines of this colour and part are
                ' removed. When it is ticked, the delete at the Else removes the part's lines in
                ' every colour.
                If cbbatchall.Checked = False Then
                    SQLO = "DELETE FROM s3ORDERBOM WHERE COLORID=" & myid & " AND PARTID=" & GVcutlist.GetRowCellValue(RECO, "PARTID").ToString & sListed

                    mycBomCommand.CommandText = SQLO
                    Try
                        mycBomCommand.ExecuteScalar()
                    Catch ex3 As Exception
                        cMsgBoxOK("Ok", "Error Deleting ORDER BOM data.", "Error", False, False)
                    End Try

                Else
                    SQLO = "DELETE FROM s3ORDERBOM WHERE PARTID=" & GVcutlist.GetRowCellValue(RECO, "PARTID").ToString & sListed

                    mycBomCommand.CommandText = SQLO
                    Try
                        mycBomCommand.ExecuteScalar()
                    Catch ex3 As Exception
                        cMsgBoxOK("Ok", "Error Deleting ORDER BOM data.", "Error", False, False)
                    End Try
                End If

            Next RECO
        Else
            ' Nothing is sent while the saw has a DOWN period covering now.
            cMsgBoxOK("Ok", "The machine is not active in the desired time frame, please send to another", "Machine Downtime", False, False)

        End If
        rsCheck.Close()

        ' The plan and the cut list are reloaded, so parts whose BOM lines were deleted drop out
        ' of the grid.
        RefreshList()
        RefreshCutList()
        Cursor.Current = Cursors.Default
        tbsendtosaw.Enabled = True

    End Sub

End Class
