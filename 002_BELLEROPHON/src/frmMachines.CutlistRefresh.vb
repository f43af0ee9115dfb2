' Rebuilds the cut list for one saw and one cut date as two linked tables: a group table that sums
' quantities per key, and a detail table with one row per saw-list entry. The global display type
' picks the SQL pair, either by colour or by range. Both queries build the same text key from
' colour, batch, material, edged sizes and edge flags. Both tables are filled into the shared form
' dataset and joined by a relation on that key, and the group table is bound to the grid. The
' dataset lives across refreshes, so its old tables, relations and constraints are torn down
' first.
Imports System.Data.OleDb

Partial Public Class frmMachines
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Group Code"
    ''' <summary>
    ''' Reads globGroupdispType, gbSORT, lbDate.Tag and Saw, and writes myDataSet, GridControl2 and
    ''' the status label. The steps run in a fixed order: tear down, build the SQL, fill both
    ''' tables, relate them, bind the grid, then call rightPanel and CalcRemain.
    ''' </summary>
    Private Sub RefreshCutlist()

        'EXCEPT GROUP = NAME + X + Y + Z + MATERIAL + COLOUR

        Try
            ' The done list sits outside the dataset, so it is emptied here on its own to drop
            ' entries from the previous load.
            lvDone.Items.Clear()
            ' Constraints go before relations, and relations before tables. The relation added at
            ' the end puts a unique key on GROUP and a foreign key on DETAIL, and a table still
            ' tied by them can't be removed. On the first call neither table exists, so this
            ' lookup throws and the catch skips every step left in the block.
            myDataSet.Tables("GROUP").Constraints.Clear()
            myDataSet.Tables("DETAIL").Constraints.Clear()
            myDataSet.Relations.Clear()
            myDataSet.Tables.Clear()
            myDataSet.Clear()
            GridView2.Columns.Clear()
        Catch ex As Exception
            ' nix
        End Try
        ' Both strings are filled by exactly one of the two branches below.
        Dim strSqlGroup As String = ""
        Dim strSqlDetail As String = ""

        ' Only "Colour" and "Range" are handled. Both branches produce the same column names, so
        ' everything after the If works for either mode.
        If globGroupdispType = "Colour" Then
            ' Key layout is name, '..', missing flag, '..', batch number, '..', batch sequence,
            ' material, edged X, ' x ', edged Y, ' x ', Z, then the four edge flags. For example
            ' "Oak", 0, 7, 2, "MDF", 606, 403, 18 gives "Oak..0..7..2MDF606 x 403 x 18" plus the flags.
            strSqlGroup = "SELECT  isnull(cNAME,'') +'..' + isnull(CAST(MISSING AS VARCHAR),'') + '..' + isnull(CAST(BATCHNO AS VARCHAR),'') + '..' + CAST(BATCHSEQ as VARCHAR)+ s3MATERIALTYPE.sDESCRIPTION + "
            ' Edged X: one edge strip adds 3 and two add 6. With sX 500, sEDGE1 'True' and sEDGE3
            ' 'False', the second WHEN matches and gives 503. If either flag is NULL, no WHEN can
            ' match, so the raw 500 is used.
            strSqlGroup &= " CAST(CASE WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' AND s3STOCKSTRUCTURE.sEDGE3 = 'True') THEN (s3STOCKSTRUCTURE.sX + 6) "
            strSqlGroup &= "    WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' AND s3STOCKSTRUCTURE.sEDGE3 = 'False') OR"
            strSqlGroup &= "  (s3STOCKSTRUCTURE.sEDGE1 = 'False' AND s3STOCKSTRUCTURE.sEDGE3 = 'True') THEN (s3STOCKSTRUCTURE.sX + 3) ELSE s3STOCKSTRUCTURE.sX END AS VARCHAR)"
            ' Edged Y applies the same rule with sEDGE2 and sEDGE4, so sY 400 with both flags
            ' 'True' gives 406.
            strSqlGroup &= " + ' x ' + CAST(CASE WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' AND s3STOCKSTRUCTURE.sEDGE4 = 'True') THEN (s3STOCKSTRUCTURE.sY + 6) "
            strSqlGroup &= "   WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' AND s3STOCKSTRUCTURE.sEDGE4 = 'False') OR"
            strSqlGroup &= "   (s3STOCKSTRUCTURE.sEDGE2 = 'False' AND s3STOCKSTRUCTURE.sEDGE4 = 'True') THEN (s3STOCKSTRUCTURE.sY + 3) ELSE s3STOCKSTRUCTURE.sY END AS VARCHAR) + "
            strSqlGroup &= " ' x ' + CAST(sZ AS VARCHAR) +"

            ' ISNULL turns a missing flag into 0, so a NULL edge adds '0' to the key instead of
            ' making it NULL. The four flags keep parts of equal edged size but different edging
            ' in separate groups.
            strSqlGroup &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE1,0) AS VARCHAR) + "
            strSqlGroup &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE2,0) AS VARCHAR) + "
            strSqlGroup &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE3,0) AS VARCHAR) + "
            strSqlGroup &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE4,0) AS VARCHAR)  "

            ' With SQL Server's default null concatenation, a missing material or structure row
            ' makes the whole key NULL; a missing colour (a batch of all colours) gives an empty
            ' name. Every key field must also be in the GROUP BY, or the SQL fails.
            strSqlGroup &= " as [GROUP1], cNAME as [Colour],s3MATERIALTYPE.sDESCRIPTION as [Material] , " & _
                            "  CASE WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' and s3STOCKSTRUCTURE.sEDGE3= 'True') THEN (s3STOCKSTRUCTURE.sX + 6) " & _
                            "WHEN(s3STOCKSTRUCTURE.sEDGE1 = 'True' and s3STOCKSTRUCTURE.sEDGE3= 'False') or (s3STOCKSTRUCTURE.sEDGE1 = 'False'  and s3STOCKSTRUCTURE.sEDGE3= 'True') THEN (s3STOCKSTRUCTURE.sX + 3)  ELSE s3STOCKSTRUCTURE.sX END as X , " & _
                            "CASE WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' and s3STOCKSTRUCTURE.sEDGE4= 'True') THEN (s3STOCKSTRUCTURE.sY + 6)  " & _
                            "  WHEN(s3STOCKSTRUCTURE.sEDGE2 = 'True' and s3STOCKSTRUCTURE.sEDGE4= 'False') or (s3STOCKSTRUCTURE.sEDGE2 = 'False'  and s3STOCKSTRUCTURE.sEDGE4= 'True') THEN (s3STOCKSTRUCTURE.sY + 3)  ELSE s3STOCKSTRUCTURE.sY END as Y , " & _
                            "sZ as [Z], sum(s3SAWLIST.QTY) as [QTY],cCOLOR, MISSING , BATCHNO as Batch,  s3STOCKSTRUCTURE.sEDGE1,  s3STOCKSTRUCTURE.sEDGE2, s3STOCKSTRUCTURE.sEDGE3, s3STOCKSTRUCTURE.sEDGE4 " & _
                            " FROM s3COLOURS" & _
                            " RIGHT OUTER JOIN s3SAWLIST" & _
                            " ON s3COLOURS.SYSID = s3SAWLIST.COLOUR LEFT OUTER JOIN s3STOCKSTRUCTURE" & _
                            " INNER JOIN s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN s3MATERIALTYPE" & _
                            " ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID ON s3SAWLIST.PART = s3STOCKDESCRIPTION.sSTOCKID" & _
                            " WHERE (s3SAWLIST.CUTDATE = ? OR s3SAWLIST.CUTDATE IS NULL)" & _
                            " AND (s3SAWLIST.SAW = ?)" & _
        " AND (s3SAWLIST.CUTstatus < 3) GROUP BY cNAME+'..' + CAST(BATCHSEQ as VARCHAR)+ s3MATERIALTYPE.sDESCRIPTION + CAST(sX as" & _
                  " VARCHAR)+ ' x ' + CAST(sY AS VARCHAR)+ ' x ' + CAST(sZ AS VARCHAR),s3SAWLIST.MISSING, s3SAWLIST.BATCHSEQ, s3MATERIALTYPE.SYSID," & _
                  "s3MATERIALTYPE.sDescription, s3COLOURS.SYSID,s3COLOURS.cCOLOR,s3COLOURS.cNAME, s3STOCKSTRUCTURE.sX , s3STOCKSTRUCTURE.sY, " & _
                  " s3STOCKSTRUCTURE.sZ ,  MISSING , Batchno ,  s3STOCKSTRUCTURE.sEDGE1,  s3STOCKSTRUCTURE.sEDGE2, s3STOCKSTRUCTURE.sEDGE3, s3STOCKSTRUCTURE.sEDGE4" & _
                  " ORDER BY s3SAWLIST.BATCHSEQ, s3MATERIALTYPE.SYSID, s3COLOURS.SYSID, "

            ' gbSORT must be X, Y or Z, because the ORDER BY above ends in a comma and any other
            ' value leaves it open, so Fill fails. Sorting uses raw sizes, not edged ones. The
            ' leading sort keys match the detail query, so both lists run in the same order.
            If gbSORT = "X" Then strSqlGroup &= " s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sY DESC, s3STOCKSTRUCTURE.sZ DESC"
            If gbSORT = "Y" Then strSqlGroup &= " s3STOCKSTRUCTURE.sY DESC, s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sZ DESC"
            If gbSORT = "Z" Then strSqlGroup &= " s3STOCKSTRUCTURE.sZ DESC, s3STOCKSTRUCTURE.sY DESC , s3STOCKSTRUCTURE.sX DESC"

            ' This key must be built by exactly the same expression as GROUP1, or the relation
            ' can't link a part to its group. Detail rows are not summed: two saw-list rows with
            ' QTY 4 and 6 and one key show as a group QTY of 10 with two children.
            strSqlDetail = "SELECT  isnull(cNAME,'')+'..' + isnull(CAST(s3SAWLIST.MISSING AS VARCHAR),'') + '..' + isnull(CAST(s3SAWLIST.BATCHNO AS VARCHAR),'') + '..' + CAST(BATCHSEQ as VARCHAR) + s3MATERIALTYPE.sDESCRIPTION +"
            strSqlDetail &= " CAST(CASE WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' AND s3STOCKSTRUCTURE.sEDGE3 = 'True') THEN (s3STOCKSTRUCTURE.sX + 6) "
            strSqlDetail &= "    WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' AND s3STOCKSTRUCTURE.sEDGE3 = 'False') OR"
            strSqlDetail &= "  (s3STOCKSTRUCTURE.sEDGE1 = 'False' AND s3STOCKSTRUCTURE.sEDGE3 = 'True') THEN (s3STOCKSTRUCTURE.sX + 3) ELSE s3STOCKSTRUCTURE.sX END AS VARCHAR)"
            strSqlDetail &= " + ' x ' + CAST(CASE WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' AND s3STOCKSTRUCTURE.sEDGE4 = 'True') THEN (s3STOCKSTRUCTURE.sY + 6) "
            strSqlDetail &= "   WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' AND s3STOCKSTRUCTURE.sEDGE4 = 'False') OR"
            strSqlDetail &= "   (s3STOCKSTRUCTURE.sEDGE2 = 'False' AND s3STOCKSTRUCTURE.sEDGE4 = 'True') THEN (s3STOCKSTRUCTURE.sY + 3) ELSE s3STOCKSTRUCTURE.sY END AS VARCHAR) + "
            strSqlDetail &= " ' x ' + CAST(sZ AS VARCHAR) +"

            strSqlDetail &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE1,0) AS VARCHAR) + "
            strSqlDetail &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE2,0) AS VARCHAR) + "
            strSqlDetail &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE3,0) AS VARCHAR) + "
            strSqlDetail &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE4,0) AS VARCHAR)  "

            strSqlDetail &= " as [GROUP2],"


            ' Colour, Code and Material are plain display columns here; colour and material
            ' already appear inside the key.
            strSqlDetail &= " s3COLOURS.cNAME AS Colour, "

            strSqlDetail &= " s3STOCKDESCRIPTION.sOURCODE as Code, "

            strSqlDetail &= " s3MATERIALTYPE.sDESCRIPTION as Material, "
            ' QTY is the single row's own quantity, unlike the SUM in the group query.
            strSqlDetail &= " s3SAWLIST.QTY, "
            strSqlDetail &= "       CASE WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' and s3STOCKSTRUCTURE.sEDGE3= 'True') THEN (s3STOCKSTRUCTURE.sX + 6)  "
            strSqlDetail &= " WHEN(s3STOCKSTRUCTURE.sEDGE1 = 'True' and s3STOCKSTRUCTURE.sEDGE3= 'False') or (s3STOCKSTRUCTURE.sEDGE1 = 'False' "
            strSqlDetail &= " and s3STOCKSTRUCTURE.sEDGE3= 'True') THEN (s3STOCKSTRUCTURE.sX + 3) "
            strSqlDetail &= " ELSE s3STOCKSTRUCTURE.sX"
            strSqlDetail &= " END as X ,"
            strSqlDetail &= " CASE WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' and s3STOCKSTRUCTURE.sEDGE4= 'True') THEN (s3STOCKSTRUCTURE.sY + 6)  "
            strSqlDetail &= " WHEN(s3STOCKSTRUCTURE.sEDGE2 = 'True' and s3STOCKSTRUCTURE.sEDGE4= 'False') or (s3STOCKSTRUCTURE.sEDGE2 = 'False' "
            strSqlDetail &= " and s3STOCKSTRUCTURE.sEDGE4= 'True') THEN (s3STOCKSTRUCTURE.sY + 3) "
            strSqlDetail &= " ELSE s3STOCKSTRUCTURE.sY"
            strSqlDetail &= " END as Y ,"
            strSqlDetail &= " s3STOCKSTRUCTURE.sZ as Z, "
            strSqlDetail &= " s3SAWLIST.BATCHNO AS Batch, "
            strSqlDetail &= " s3SAWLIST.BATCHSEQ as Seq, "
            strSqlDetail &= " s3COLOURS.SYSID AS mCOL, "
            strSqlDetail &= " s3COLOURS.cCOLOR, "
            ' mSYSID carries the saw-list row's own id, which tells apart detail rows that share
            ' every other value.
            strSqlDetail &= " s3SAWLIST.SYSID AS mSYSID, "
            strSqlDetail &= " s3SAWLIST.CUTstatus, "
            strSqlDetail &= " s3STOCKDESCRIPTION.sSTOCKID, "
            strSqlDetail &= " s3STOCKSTRUCTURE.sEDGE1, "
            strSqlDetail &= " s3STOCKSTRUCTURE.sEDGE2, "
            strSqlDetail &= " s3STOCKSTRUCTURE.sEDGE3, "
            strSqlDetail &= " s3STOCKSTRUCTURE.sEDGE4, "
            strSqlDetail &= " s3SAWLIST.MISSING "
            ' Stock structure is inner-joined to its description, and material is left-joined onto
            ' that, before the whole block is left-joined to the saw list on PART. A saw-list row
            ' therefore stays even when its part has no structure; X, Y, Z and material then come
            ' back NULL. The right join from colours likewise keeps rows with no colour.
            strSqlDetail &= " FROM s3COLOURS RIGHT OUTER JOIN" & _
                     " s3SAWLIST ON s3COLOURS.SYSID = s3SAWLIST.COLOUR LEFT OUTER JOIN" & _
                     " s3STOCKSTRUCTURE INNER JOIN" & _
                     " s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN" & _
                     " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID ON s3SAWLIST.PART = s3STOCKDESCRIPTION.sSTOCKID WHERE ((s3SAWLIST.CUTDATE=?)OR (s3SAWLIST.CUTDATE is null)) AND " & _
                     " s3SAWLIST.SAW=?" & _
                     "  AND (s3SAWLIST.CUTstatus < 3)" & _
                     " ORDER BY s3SAWLIST.BATCHSEQ, s3materialtype.sysid ,s3COLOURS.SYSID,"

            ' These are the same three sort choices as the group query, and the two must stay in
            ' step.
            If gbSORT = "X" Then strSqlDetail &= " s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sY DESC, s3STOCKSTRUCTURE.sZ DESC"
            If gbSORT = "Y" Then strSqlDetail &= " s3STOCKSTRUCTURE.sY DESC, s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sZ DESC"
            If gbSORT = "Z" Then strSqlDetail &= " s3STOCKSTRUCTURE.sZ DESC, s3STOCKSTRUCTURE.sY DESC , s3STOCKSTRUCTURE.sX DESC"
        ElseIf globGroupdispType = "Range" Then
            ' Range mode puts the range name in front of the Colour-mode key, so equal parts from
            ' different ranges fall into separate groups. An extra Range column is returned first.
            strSqlGroup = "SELECT  s3RANGES.rRANGENAME as 'Range', isnull(s3RANGES.rRANGENAME,'')+'..'+isnull(cNAME,'') +'..' + isnull(CAST(s3SAWLIST.MISSING AS VARCHAR),'') + '..' + isnull(CAST(s3SAWLIST.BATCHNO AS VARCHAR),'') + '..' + CAST(BATCHSEQ as VARCHAR)+ s3MATERIALTYPE.sDESCRIPTION + "
            strSqlGroup &= " CAST(CASE WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' AND s3STOCKSTRUCTURE.sEDGE3 = 'True') THEN (s3STOCKSTRUCTURE.sX + 6) "
            strSqlGroup &= "    WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' AND s3STOCKSTRUCTURE.sEDGE3 = 'False') OR"
            strSqlGroup &= "  (s3STOCKSTRUCTURE.sEDGE1 = 'False' AND s3STOCKSTRUCTURE.sEDGE3 = 'True') THEN (s3STOCKSTRUCTURE.sX + 3) ELSE s3STOCKSTRUCTURE.sX END AS VARCHAR)"
            strSqlGroup &= " + ' x ' + CAST(CASE WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' AND s3STOCKSTRUCTURE.sEDGE4 = 'True') THEN (s3STOCKSTRUCTURE.sY + 6) "
            strSqlGroup &= "   WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' AND s3STOCKSTRUCTURE.sEDGE4 = 'False') OR"
            strSqlGroup &= "   (s3STOCKSTRUCTURE.sEDGE2 = 'False' AND s3STOCKSTRUCTURE.sEDGE4 = 'True') THEN (s3STOCKSTRUCTURE.sY + 3) ELSE s3STOCKSTRUCTURE.sY END AS VARCHAR) + "
            strSqlGroup &= " ' x ' + CAST(sZ AS VARCHAR) +"

            strSqlGroup &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE1,0) AS VARCHAR) + "
            strSqlGroup &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE2,0) AS VARCHAR) + "
            strSqlGroup &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE3,0) AS VARCHAR) + "
            strSqlGroup &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE4,0) AS VARCHAR)  "

            strSqlGroup &= " as [GROUP1], cNAME as [Colour],s3MATERIALTYPE.sDESCRIPTION as [Material] , " & _
                            "  CASE WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' and s3STOCKSTRUCTURE.sEDGE3= 'True') THEN (s3STOCKSTRUCTURE.sX + 6) " & _
                            "WHEN(s3STOCKSTRUCTURE.sEDGE1 = 'True' and s3STOCKSTRUCTURE.sEDGE3= 'False') or (s3STOCKSTRUCTURE.sEDGE1 = 'False'  and s3STOCKSTRUCTURE.sEDGE3= 'True') THEN (s3STOCKSTRUCTURE.sX + 3)  ELSE s3STOCKSTRUCTURE.sX END as X , " & _
                            "CASE WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' and s3STOCKSTRUCTURE.sEDGE4= 'True') THEN (s3STOCKSTRUCTURE.sY + 6)  " & _
                            "  WHEN(s3STOCKSTRUCTURE.sEDGE2 = 'True' and s3STOCKSTRUCTURE.sEDGE4= 'False') or (s3STOCKSTRUCTURE.sEDGE2 = 'False'  and s3STOCKSTRUCTURE.sEDGE4= 'True') THEN (s3STOCKSTRUCTURE.sY + 3)  ELSE s3STOCKSTRUCTURE.sY END as Y , " & _
                            "sZ as [Z], sum(s3SAWLIST.QTY) as [QTY],cCOLOR, MISSING , BATCHNO as Batch,  s3STOCKSTRUCTURE.sEDGE1,  s3STOCKSTRUCTURE.sEDGE2, s3STOCKSTRUCTURE.sEDGE3, s3STOCKSTRUCTURE.sEDGE4 "
            ' The right join keeps saw-list rows with no range. Their range name is NULL, and an
            ' empty name stands in for it in the key.
            strSqlGroup &= " FROM   s3RANGES RIGHT OUTER JOIN"
            ' Colours are left-joined here from the saw list, rather than right-joined into it as
            ' in Colour mode; both forms keep every saw-list row.
            strSqlGroup &= "   s3SAWLIST ON s3RANGES.SYSID = s3SAWLIST.RANGEID LEFT OUTER JOIN"
            strSqlGroup &= " s3COLOURS ON s3SAWLIST.COLOUR = s3COLOURS.SYSID LEFT OUTER JOIN"
            strSqlGroup &= " s3STOCKSTRUCTURE INNER JOIN"
            strSqlGroup &= " s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN"
            strSqlGroup &= " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID ON s3SAWLIST.PART = s3STOCKDESCRIPTION.sSTOCKID"
            ' Rows with no cut date pass the date test, so uncut rows appear on every date. Only
            ' rows whose CUTstatus is below 3 are listed.
            strSqlGroup &= " WHERE  (s3SAWLIST.CUTDATE = ? OR"
            strSqlGroup &= " s3SAWLIST.CUTDATE IS NULL) AND (s3SAWLIST.SAW = ?) AND (s3SAWLIST.CUTstatus < 3)"
            ' The range name is grouped, last in the list, because it is both selected and part of
            ' the key.
            strSqlGroup &= " GROUP BY s3COLOURS.cNAME + '..' + CAST(s3SAWLIST.BATCHSEQ AS VARCHAR) + s3MATERIALTYPE.sDESCRIPTION + CAST(s3STOCKSTRUCTURE.sX AS VARCHAR) "
            strSqlGroup &= " + ' x ' + CAST(s3STOCKSTRUCTURE.sY AS VARCHAR) + ' x ' + CAST(s3STOCKSTRUCTURE.sZ AS VARCHAR), s3SAWLIST.MISSING, s3SAWLIST.BATCHSEQ, "
            strSqlGroup &= "   s3MATERIALTYPE.SYSID, s3MATERIALTYPE.sDESCRIPTION, s3COLOURS.SYSID, s3COLOURS.cCOLOR, s3COLOURS.cNAME, s3STOCKSTRUCTURE.sX, "
            strSqlGroup &= "   s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3SAWLIST.MISSING, s3SAWLIST.BATCHNO, s3STOCKSTRUCTURE.sEDGE1, s3STOCKSTRUCTURE.sEDGE2, "
            strSqlGroup &= "   s3STOCKSTRUCTURE.sEDGE3, s3STOCKSTRUCTURE.sEDGE4, s3RANGES.rRANGENAME"
            strSqlGroup &= "   ORDER BY s3SAWLIST.BATCHSEQ, s3MATERIALTYPE.SYSID, s3COLOURS.SYSID, "
            If gbSORT = "X" Then strSqlGroup &= " s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sY DESC, s3STOCKSTRUCTURE.sZ DESC"
            If gbSORT = "Y" Then strSqlGroup &= " s3STOCKSTRUCTURE.sY DESC, s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sZ DESC"
            If gbSORT = "Z" Then strSqlGroup &= " s3STOCKSTRUCTURE.sZ DESC, s3STOCKSTRUCTURE.sY DESC , s3STOCKSTRUCTURE.sX DESC"

            ' As in Colour mode, this key must match GROUP1 above character for character, range
            ' prefix included.
            strSqlDetail = "SELECT s3RANGES.rRANGENAME as 'Range' ,   isnull(s3RANGES.rRANGENAME,'')+'..'+isnull(cNAME,'')+'..' + isnull(CAST(s3SAWLIST.MISSING AS VARCHAR),'') + '..' + isnull(CAST(s3SAWLIST.BATCHNO AS VARCHAR),'') + '..' + CAST(BATCHSEQ as VARCHAR) + s3MATERIALTYPE.sDESCRIPTION +"
            strSqlDetail &= " CAST(CASE WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' AND s3STOCKSTRUCTURE.sEDGE3 = 'True') THEN (s3STOCKSTRUCTURE.sX + 6) "
            strSqlDetail &= "    WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' AND s3STOCKSTRUCTURE.sEDGE3 = 'False') OR"
            strSqlDetail &= "  (s3STOCKSTRUCTURE.sEDGE1 = 'False' AND s3STOCKSTRUCTURE.sEDGE3 = 'True') THEN (s3STOCKSTRUCTURE.sX + 3) ELSE s3STOCKSTRUCTURE.sX END AS VARCHAR)"
            strSqlDetail &= " + ' x ' + CAST(CASE WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' AND s3STOCKSTRUCTURE.sEDGE4 = 'True') THEN (s3STOCKSTRUCTURE.sY + 6) "
            strSqlDetail &= "   WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' AND s3STOCKSTRUCTURE.sEDGE4 = 'False') OR"
            strSqlDetail &= "   (s3STOCKSTRUCTURE.sEDGE2 = 'False' AND s3STOCKSTRUCTURE.sEDGE4 = 'True') THEN (s3STOCKSTRUCTURE.sY + 3) ELSE s3STOCKSTRUCTURE.sY END AS VARCHAR) + "
            strSqlDetail &= " ' x ' + CAST(sZ AS VARCHAR) +"

            strSqlDetail &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE1,0) AS VARCHAR) + "
            strSqlDetail &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE2,0) AS VARCHAR) + "
            strSqlDetail &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE3,0) AS VARCHAR) + "
            strSqlDetail &= " CAST(isnull(s3STOCKSTRUCTURE.sEDGE4,0) AS VARCHAR)  "

            strSqlDetail &= " as [GROUP2],"


            strSqlDetail &= " s3COLOURS.cNAME AS Colour, "

            strSqlDetail &= " s3STOCKDESCRIPTION.sOURCODE as Code, "

            strSqlDetail &= " s3MATERIALTYPE.sDESCRIPTION as Material, "
            strSqlDetail &= " s3SAWLIST.QTY, "
            strSqlDetail &= "       CASE WHEN (s3STOCKSTRUCTURE.sEDGE1 = 'True' and s3STOCKSTRUCTURE.sEDGE3= 'True') THEN (s3STOCKSTRUCTURE.sX + 6)  "
            strSqlDetail &= " WHEN(s3STOCKSTRUCTURE.sEDGE1 = 'True' and s3STOCKSTRUCTURE.sEDGE3= 'False') or (s3STOCKSTRUCTURE.sEDGE1 = 'False' "
            strSqlDetail &= " and s3STOCKSTRUCTURE.sEDGE3= 'True') THEN (s3STOCKSTRUCTURE.sX + 3) "
            strSqlDetail &= " ELSE s3STOCKSTRUCTURE.sX"
            strSqlDetail &= " END as X ,"
            strSqlDetail &= " CASE WHEN (s3STOCKSTRUCTURE.sEDGE2 = 'True' and s3STOCKSTRUCTURE.sEDGE4= 'True') THEN (s3STOCKSTRUCTURE.sY + 6)  "
            strSqlDetail &= " WHEN(s3STOCKSTRUCTURE.sEDGE2 = 'True' and s3STOCKSTRUCTURE.sEDGE4= 'False') or (s3STOCKSTRUCTURE.sEDGE2 = 'False' "
            strSqlDetail &= " and s3STOCKSTRUCTURE.sEDGE4= 'True') THEN (s3STOCKSTRUCTURE.sY + 3) "
            strSqlDetail &= " ELSE s3STOCKSTRUCTURE.sY"
            strSqlDetail &= " END as Y ,"
            strSqlDetail &= " s3STOCKSTRUCTURE.sZ as Z, "
            strSqlDetail &= " s3SAWLIST.BATCHNO AS Batch, "
            strSqlDetail &= " s3SAWLIST.BATCHSEQ as Seq, "
            strSqlDetail &= " s3COLOURS.SYSID AS mCOL, "
            strSqlDetail &= " s3COLOURS.cCOLOR, "
            strSqlDetail &= " s3SAWLIST.SYSID AS mSYSID, "
            strSqlDetail &= " s3SAWLIST.CUTstatus, "
            strSqlDetail &= " s3STOCKDESCRIPTION.sSTOCKID, "
            strSqlDetail &= " s3STOCKSTRUCTURE.sEDGE1, "
            strSqlDetail &= " s3STOCKSTRUCTURE.sEDGE2, "
            strSqlDetail &= " s3STOCKSTRUCTURE.sEDGE3, "
            strSqlDetail &= " s3STOCKSTRUCTURE.sEDGE4, "
            strSqlDetail &= " s3SAWLIST.MISSING "
            strSqlDetail &= " FROM   s3RANGES RIGHT OUTER JOIN"
            strSqlDetail &= "   s3SAWLIST ON s3RANGES.SYSID = s3SAWLIST.RANGEID LEFT OUTER JOIN"
            strSqlDetail &= " s3COLOURS ON s3SAWLIST.COLOUR = s3COLOURS.SYSID LEFT OUTER JOIN"
            strSqlDetail &= " s3STOCKSTRUCTURE INNER JOIN s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN  s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID ON s3SAWLIST.PART = s3STOCKDESCRIPTION.sSTOCKID " & _
                         " WHERE ((s3SAWLIST.CUTDATE=?)OR (s3SAWLIST.CUTDATE is null)) AND  s3SAWLIST.SAW= ?" & _
                     "  AND (s3SAWLIST.CUTstatus < 3) ORDER BY s3SAWLIST.BATCHSEQ, s3materialtype.sysid ,s3COLOURS.SYSID, "

            If gbSORT = "X" Then strSqlDetail &= " s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sY DESC, s3STOCKSTRUCTURE.sZ DESC"
            If gbSORT = "Y" Then strSqlDetail &= " s3STOCKSTRUCTURE.sY DESC, s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sZ DESC"
            If gbSORT = "Z" Then strSqlDetail &= " s3STOCKSTRUCTURE.sZ DESC, s3STOCKSTRUCTURE.sY DESC , s3STOCKSTRUCTURE.sX DESC"
        Else
            ' Any other display type stops here. The clears at the top have already run, and no
            ' new tables are built.
            s3GBCode.cMsgBoxOK("Ok", "Error populating group display type", "Error", False, False)
            Exit Sub
        End If

        ' The table names must stay "GROUP" and "DETAIL", because the teardown at the top finds
        ' them by these names on the next call.
        Dim mygrptable As New DataTable("GROUP")
        Dim mydetTable As New DataTable("DETAIL")

        ' Both adapters use the shared connection. Fill opens it if it is closed and then returns
        ' it to its prior state.
        Dim da As New System.Data.OleDb.OleDbDataAdapter(strSqlGroup, myDad.myOleConnection)
        Dim dd As New System.Data.OleDb.OleDbDataAdapter(strSqlDetail, myDad.myOleConnection)

        ' OleDb binds ? markers by position, not by name. The date must be added before the saw in
        ' both commands. The date goes as yyyyMMdd text, which the server reads the same under
        ' any date language.
        da.SelectCommand.Parameters.AddWithValue("@CUTDATE", Format(lbDate.Tag, "yyyyMMdd"))
        ' Both queries get the same saw and date, so the two tables are drawn from the same
        ' saw-list rows.
        da.SelectCommand.Parameters.AddWithValue("@SAW", Saw)
        ' The detail command gets the same two values in the same order, since position is all
        ' that binds them.
        dd.SelectCommand.Parameters.AddWithValue("@CUTDATE", Format(lbDate.Tag, "yyyyMMdd"))
        dd.SelectCommand.Parameters.AddWithValue("@SAW", Saw)

        ' The checkbox column is added before Fill, so Fill appends the query columns after it and
        ' CHECK stays first. DefaultValue False gives each filled row False instead of DBNull.
        Dim raobj2 As New DataColumn("CHECK")
        raobj2.DataType = GetType(System.Boolean)
        raobj2.DefaultValue = False
        mygrptable.Columns.Add(raobj2)

        ' The detail table gets its own flag, CHECK2, set up the same way.
        Dim raobj1 As New DataColumn("CHECK2")
        raobj1.DataType = GetType(System.Boolean)
        raobj1.DefaultValue = False
        mydetTable.Columns.Add(raobj1)

        ' Both tables must be filled before the relation is added, because the relation checks
        ' existing rows when it is created.
        da.Fill(mygrptable)
        dd.Fill(mydetTable)

        myDataSet.Tables.Add(mygrptable)
        myDataSet.Tables.Add(mydetTable)

        ' By default this relation also adds a unique constraint on GROUP1 and a foreign key on
        ' GROUP2. Duplicate GROUP1 values, or a non-null GROUP2 with no matching GROUP1, make Add
        ' throw, and nothing here catches it.
        myDataSet.Relations.Add(New DataRelation("grouping", _
            myDataSet.Tables("GROUP").Columns("GROUP1"), _
            myDataSet.Tables("DETAIL").Columns("GROUP2")))

        ' Only the group table is bound; the detail rows are linked to it through the "grouping"
        ' relation in the same dataset.
        Me.GridControl2.DataSource = mygrptable
        ' These columns exist only because binding created them. Each name must match a query
        ' alias or raw column name, or the lookup returns nothing and the line throws. GROUP1
        ' serves only as the join key, and the edge flags only feed the key.
        Me.GridView2.Columns("cCOLOR").Visible = False
        Me.GridView2.Columns("GROUP1").Visible = False
        Me.GridView2.Columns("MISSING").Visible = False
        Me.GridView2.Columns("sEDGE1").Visible = False
        Me.GridView2.Columns("sEDGE2").Visible = False
        Me.GridView2.Columns("sEDGE3").Visible = False
        Me.GridView2.Columns("sEDGE4").Visible = False
        Me.GridView2.Columns("CHECK").Width = 20

        Me.StatusLbl.Text = "Current Machine: " & machineDropDown.Text

        ' rightPanel and CalcRemain run last, after the new tables are bound, so they work on this
        ' load's data.
        rightPanel()
        Me.CalcRemain()
    End Sub
#End Region

End Class
