' Loads the lines of the current sales order, or of one stored revision of it, into DevExpress
' grids, and fills the list, discount, VAT and grand-total text boxes for each. The grid loaders
' build one SQL statement and run it through an OLE DB adapter on myDad.myOleConnection with
' positional "?" parameters. The total routines re-read the same detail rows through GetData as
' ADODB recordsets. Shared form state includes iOrdNo, the bVis1/bVis2/bVis4/bVis5 flags and the
' captions of four label controls, which become optional column names. The item counts come from
' the grid row counts, so GetOrderItems must run before GetListPriceTotals, and
' GetRevisionOrderItems before GetRevisionListPriceTotals.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraScheduler.Reporting
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Functions"

    ''' <summary>
    ''' Binds the live order's lines, plus any rows from s3ORDERDETAILERRORS for the same order, to
    ''' both GridOrdItems and GridOrdItemsP, then sets column visibility, formatting and
    ''' editability. Any exception shows one message box, and btnRemoveAll stays as it was.
    ''' </summary>
    Private Sub GetOrderItems()
        Try
            Dim strSQL As String = ""
            ' Label captions become bracketed column aliases, so each "]" is doubled to keep it
            ' inside the brackets; for example a caption "Handle]" becomes [Handle]]].
            Dim sH1 As String = LabelControl42.Text.Replace("]", "]]")
            Dim sH2 As String = LabelControl43.Text.Replace("]", "]]")
            Dim sH3 As String = LabelControl71.Text.Replace("]", "]]")
            Dim sH4 As String = LabelControl72.Text.Replace("]", "]]")

            Dim myComm1 As String = ""
            Dim myComm2 As String = ""
            Dim myComm3 As String = ""
            Dim myComm4 As String = ""

            Dim myHead1 As String = ""
            Dim myHead2 As String = ""
            Dim myHead3 As String = ""
            Dim myHead4 As String = ""

            ' colCt ends as the zero-based position of the ID column. There are 7 fixed columns
            ' before the optional ones (STOCKID to Handing) and 6 after them (Length to PO Nos),
            ' so it is 13 with no optional columns and 17 with all four.
            Dim colCt As Short = 13

            ' Each optional column is added to both halves of the UNION at the same time. The
            ' select lists must stay the same length, so a myComm part must never be added without
            ' its matching myHead part.
            If bVis1 = True Then
                myComm1 = " s3STOCKDESCRIPTION_2.sOURCODE AS [" & sH1 & "], "
                myHead1 = " eHANDLE AS [" & sH1 & "], "
                colCt = colCt + 1
            End If
            If bVis2 = True Then
                myComm2 = " s3STOCKDESCRIPTION.sOURCODE AS [" & sH2 & "], "
                myHead2 = " eHANDLE AS [" & sH2 & "], "
                colCt = colCt + 1
            End If
            If bVis4 = True Then
                myComm3 = " s3ORDERDECOREND.dCODE AS [" & sH3 & "], "
                myHead3 = " '' AS [" & sH3 & "], "
                colCt = colCt + 1
            End If
            If bVis5 = True Then
                myComm4 = " s3ORDERDECORENDHAND.dCODE AS [" & sH4 & "], "
                myHead4 = " '' AS [" & sH4 & "], "
                colCt = colCt + 1
            End If

            ' Item Disc is 0 when sTotalDisc is null or 0, and otherwise List minus sTotalDisc;
            ' Line Tot is Qty times that difference. For example, List 100, sTotalDisc 80 and Qty
            ' 2 give Item Disc 20 and Line Tot 40. Lines with sEXPLODED set are left out, and the
            ' error rows carry STOCKID 0, zero prices and PO Nos '0'.
            strSQL = "SELECT s3ORDERDETAIL.sITEM AS STOCKID, " & _
                "ISNULL(s3ORDERDETAIL.sQTY,0) AS Qty, " & _
                "s3STOCKDESCRIPTION_1.sOURCODE AS Code, " & _
                "s3STOCKDESCRIPTION_1.sSHORTDESC AS Description, " & _
                "s3RANGES.rRANGENAME AS Range, " & _
                "s3COLOURS.cNAME AS Colour, " & _
                "s3ORDERHANDING.hCODE AS Handing, " & _
                myComm1 & myComm2 & myComm3 & myComm4 & _
                "s3ORDERDETAIL.sLENGTH AS Length, " & _
                "s3ORDERDETAIL.sWIDTH as Depth, " & _
                "ISNULL(s3ORDERDETAIL.sLIST,0) as [Item List], " & _
                "CASE ISNULL(s3ORDERDETAIL.sTotalDisc,0) WHEN 0 THEN 0 ELSE " & _
                    "(ISNULL(s3ORDERDETAIL.sLIST,0)-ISNULL(s3ORDERDETAIL.sTotalDisc,0)) END AS [Item Disc], " & _
                "ISNULL(s3ORDERDETAIL.sQTY,0) * " & _
                    "(ISNULL(s3ORDERDETAIL.sLIST,0)-ISNULL(s3ORDERDETAIL.sTotalDisc,0)) AS [Line Tot], " & _
                "CAST(ISNULL(s3ORDERDETAIL.sPONO,'') AS varchar(50)) AS [PO Nos], " & _
                "s3ORDERDETAIL.SYSID AS ID, s3STOCKSTRUCTURE.sX AS WIDTH, " & _
                "s3STOCKSTRUCTURE.sY AS HEIGHT, s3STOCKSTRUCTURE.sZ AS DEPTH, " & _
                "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED, 'False') AS TAGGED, " & _
                "s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, " & _
                "s3ORDERDETAIL.sRANGE AS RANGEID, " & _
                "s3ORDERDETAIL.sCARCASS AS CARCID, " & _
                "s3ORDERDETAIL.sHANDLE AS HANDLEID, " & _
                "s3ORDERDETAIL.sHANDING AS HANDID, " & _
                "s3ORDERDETAIL.sDECOREND AS DECENDID, " & _
                "s3ORDERDETAIL.sDECORHAND AS DECHANDID, s3ORDERDETAIL.sTotalDisc, " & _
                "CAST(ISNULL(s3ORDERDETAIL.sLINENOTES, '') AS varchar(MAX)) AS Notes, s3ORDERDETAIL.sDRAWER AS DRAWERID, " & _
                "s3ORDERDETAIL.sRETURNED AS Returned, " & _
                "ISNULL(s3ORDERDETAIL.sPROMOITEM,'False') AS PROMOITEM, s3COLOURS.cCOLOR AS COLVAL " & _
                "FROM s3ORDERHANDING RIGHT OUTER JOIN s3ORDERDETAIL LEFT OUTER JOIN " & _
                "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sDRAWER = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN " & _
                "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN " & _
                "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN " & _
                "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN " & _
                "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_2 ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION_2.sSTOCKID LEFT OUTER JOIN " & _
                "s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN " & _
                "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID ON " & _
                "s3ORDERHANDING.SYSID = s3ORDERDETAIL.sHANDING LEFT OUTER JOIN " & _
                "s3STOCKTYPES RIGHT OUTER JOIN s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON " & _
                "s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE ON " & _
                "s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID " & _
                "WHERE(s3ORDERDETAIL.sORDERID = ?) " & _
                "AND ISNULL(sEXPLODED,'False')='False' UNION " & _
                "SELECT 0 AS STOCKID, eQTY AS Qty, eOURCODE AS Code, eDESCRIPTION AS Description, eRANGE AS Range, eCARCASS AS Colour, " & _
                "eHANDING AS Handing, " & myHead1 & myHead2 & myHead3 & myHead4 & _
                " eLENGTH AS Length, 0 AS Depth, 0 AS [Item List], 0 AS [Item Disc], 0 AS [Line Tot], " & _
                    "CAST('0' AS varchar(50)) AS [PO Nos], SYSID, 0 AS WIDTH, 0 AS HEIGHT, 0 AS DEPTH, 'False' AS TAGGED, " & _
                    "'False' AS MADEIN, 0 AS TYPECODE, 0 AS RANGEID, 0 AS CARCID, 0 AS HANDLEID, 0 AS HANDID, 0 AS DECENDID, " & _
                    "0 AS DECHANDID, 0 AS sTotalDisc, '' AS Notes, 0 AS DRAWERID, '' AS sRETURNED, 'False' AS PROMOITEM, 0 AS COLVAL " & _
                "FROM s3ORDERDETAILERRORS WHERE(eORDERID = ?) " & _
                "ORDER BY s3ORDERDETAIL.SYSID"

            ' OLE DB binds the "?" markers by position, not by name, so both parameters hold
            ' iOrdNo: one for the detail half of the UNION and one for the error half.
            Dim myDay As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter(strSQL, myDad.myOleConnection)
            myDay.SelectCommand.Parameters.AddWithValue("@OrdNo1", iOrdNo)
            myDay.SelectCommand.Parameters.AddWithValue("@OrdNo2", iOrdNo)
            ' A single DataTable feeds both grids. A cell written through either view changes the
            ' same row in the other.
            Dim DtaTable As System.Data.DataTable = New System.Data.DataTable("Items")
            myDay.Fill(DtaTable)
            With DtaTable
                GridOrdItems.DataSource = DtaTable
                GridOrdItemsP.DataSource = DtaTable

                ' Only the priced view formats the money columns to two decimals; the plain view
                ' hides them below.
                GridViewOrdItemsP.Columns("Item List").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridViewOrdItemsP.Columns("Item List").DisplayFormat.FormatString = "0.00"
                GridViewOrdItemsP.Columns("Item Disc").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridViewOrdItemsP.Columns("Item Disc").DisplayFormat.FormatString = "0.00"
                GridViewOrdItemsP.Columns("Line Tot").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridViewOrdItemsP.Columns("Line Tot").DisplayFormat.FormatString = "0.00"

                ' Columns are hidden here by name; the loop further down hides the rest by
                ' position, starting at ID.
                GridViewOrdItems.Columns("STOCKID").Visible = False
                GridViewOrdItems.Columns("Item List").Visible = False
                GridViewOrdItems.Columns("Item Disc").Visible = False
                GridViewOrdItems.Columns("Line Tot").Visible = False
                GridViewOrdItems.Columns("PO Nos").Visible = False
                GridViewOrdItems.Columns("COLVAL").Visible = False

                GridViewOrdItemsP.Columns("STOCKID").Visible = False
                GridViewOrdItemsP.Columns("COLVAL").Visible = False
            End With
            ' The loop hides every grid column from the ID position to index 34. When the query
            ' returns fewer columns, for example 32 with no optional columns, the missing indexes
            ' throw and the empty Catch blocks ignore them.
            Dim i As Integer = 0
            For i = colCt To 34
                Try
                    GridViewOrdItems.Columns(i).Visible = False
                Catch ex As Exception

                End Try
                Try
                    GridViewOrdItemsP.Columns(i).Visible = False
                Catch ex As Exception

                End Try
            Next
            ' For a returns order the grid becomes editable, but only the column whose Name is
            ' "colReturned" allows edits; every other column gets AllowEdit False.
            If bReturnsOrder = True Then
                GridViewOrdItems.Columns("Returned").Visible = True
                GridViewOrdItems.OptionsBehavior.Editable = True
                For i = 0 To GridViewOrdItems.Columns.Count - 1
                    ' This compares the grid column's Name property, not its field name
                    ' "Returned".
                    If GridViewOrdItems.Columns(i).Name = "colReturned" Then
                        GridViewOrdItems.Columns(i).OptionsColumn.AllowEdit = True
                    Else
                        GridViewOrdItems.Columns(i).OptionsColumn.AllowEdit = False
                    End If
                Next
            Else
                GridViewOrdItems.OptionsBehavior.Editable = False
            End If

            ' Any row still showing PO Nos "0" is looked up through GetPONums by its ID. This
            ' covers every error row from the UNION, plus detail rows whose stored sPONO is "0".
            Try
                Dim sPONum As String = ""
                For i = 0 To GridViewOrdItemsP.RowCount - 1
                    If Convert.ToString(GridViewOrdItemsP.GetRowCellValue(i, "PO Nos")) = "0" Then
                        sPONum = GetPONums(GridViewOrdItemsP.GetRowCellValue(i, "ID"))
                        ' An empty result from GetPONums leaves the "0" in place.
                        If sPONum <> "" Then
                            GridViewOrdItemsP.SetRowCellValue(i, "PO Nos", sPONum)
                        End If
                    End If
                Next
            Catch ex As Exception
                ' On the first failure the loop stops, and only the row being processed at that
                ' moment is marked "Unknown". Later rows keep their values.
                GridViewOrdItemsP.SetRowCellValue(i, "PO Nos", "Unknown")
            End Try
            ' This is reached only when loading and configuring the grids finished without an
            ' exception.
            btnRemoveAll.Enabled = True
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error retrieving the Order Items.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Binds one revision's lines from agREVISIONSORDERDETAIL to gcRevItems. It has the same
    ''' optional columns as the live order but no error-row UNION and no COLVAL column. Failures end
    ''' in a message box.
    ''' </summary>
    Private Sub GetRevisionOrderItems(ByVal myOrdNo As String, ByVal myVer As String)
        Try
            Dim strSQL As String = ""
            Dim sH1 As String = LabelControl42.Text.Replace("]", "]]")
            Dim sH2 As String = LabelControl43.Text.Replace("]", "]]")
            Dim sH3 As String = LabelControl71.Text.Replace("]", "]]")
            Dim sH4 As String = LabelControl72.Text.Replace("]", "]]")
            Dim myComm1 As String = ""
            Dim myComm2 As String = ""
            Dim myComm3 As String = ""
            Dim myComm4 As String = ""
            Dim myHead1 As String = ""
            Dim myHead2 As String = ""
            Dim myHead3 As String = ""
            Dim myHead4 As String = ""

            ' There is no UNION here, so the myHead strings are built but only the myComm parts
            ' reach the SQL.
            If bVis1 = True Then
                myComm1 = " s3STOCKDESCRIPTION_2.sOURCODE AS [" & sH1 & "], "
                myHead1 = " eHANDLE AS [" & sH1 & "], "
            End If
            If bVis2 = True Then
                myComm2 = " s3STOCKDESCRIPTION.sOURCODE AS [" & sH2 & "], "
                myHead2 = " eHANDLE AS [" & sH2 & "], "
            End If
            If bVis4 = True Then
                myComm3 = " s3ORDERDECOREND.dCODE AS [" & sH3 & "], "
                myHead3 = " '' AS [" & sH3 & "], "
            End If
            If bVis5 = True Then
                myComm4 = " s3ORDERDECORENDHAND.dCODE AS [" & sH4 & "], "
                myHead4 = " '' AS [" & sH4 & "], "
            End If

            ' The price columns are derived the same way as for the live order, but each revision
            ' line is also filtered on sREVISIONNO, the second "?".
            strSQL = "SELECT agREVISIONSORDERDETAIL.sITEM AS STOCKID, " & _
                "ISNULL(agREVISIONSORDERDETAIL.sQTY,0) AS Qty, " & _
                "s3STOCKDESCRIPTION_1.sOURCODE AS Code, " & _
                "s3STOCKDESCRIPTION_1.sSHORTDESC AS Description, " & _
                "s3RANGES.rRANGENAME AS Range, " & _
                "s3COLOURS.cNAME AS Colour, " & _
                "s3ORDERHANDING.hCODE AS Handing, " & _
                myComm1 & myComm2 & myComm3 & myComm4 & _
                "agREVISIONSORDERDETAIL.sLENGTH AS Length, " & _
                "agREVISIONSORDERDETAIL.sWIDTH as Depth, " & _
                "ISNULL(agREVISIONSORDERDETAIL.sLIST,0) as [Item List], " & _
                "CASE ISNULL(agREVISIONSORDERDETAIL.sTotalDisc,0) WHEN 0 THEN 0 ELSE " & _
                    "(ISNULL(agREVISIONSORDERDETAIL.sLIST,0)-ISNULL(agREVISIONSORDERDETAIL.sTotalDisc,0)) END AS [Item Disc], " & _
                "ISNULL(agREVISIONSORDERDETAIL.sQTY,0) * " & _
                    "(ISNULL(agREVISIONSORDERDETAIL.sLIST,0)-ISNULL(agREVISIONSORDERDETAIL.sTotalDisc,0)) AS [Line Tot], " & _
                "CAST(ISNULL(agREVISIONSORDERDETAIL.sPONO,'') AS varchar(50)) AS [PO Nos], " & _
                "agREVISIONSORDERDETAIL.SYSID AS ID, s3STOCKSTRUCTURE.sX AS WIDTH, " & _
                "s3STOCKSTRUCTURE.sY AS HEIGHT, s3STOCKSTRUCTURE.sZ AS DEPTH, " & _
                "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED, 'False') AS TAGGED, " & _
                "s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, " & _
                "agREVISIONSORDERDETAIL.sRANGE AS RANGEID, " & _
                "agREVISIONSORDERDETAIL.sCARCASS AS CARCID, " & _
                "agREVISIONSORDERDETAIL.sHANDLE AS HANDLEID, " & _
                "agREVISIONSORDERDETAIL.sHANDING AS HANDID, " & _
                "agREVISIONSORDERDETAIL.sDECOREND AS DECENDID, " & _
                "agREVISIONSORDERDETAIL.sDECORHAND AS DECHANDID, agREVISIONSORDERDETAIL.sTotalDisc, " & _
                "CAST(ISNULL(agREVISIONSORDERDETAIL.sLINENOTES, '') AS varchar(MAX)) AS Notes, " & _
                "agREVISIONSORDERDETAIL.sDRAWER AS DRAWERID, " & _
                "agREVISIONSORDERDETAIL.sRETURNED, " & _
                "ISNULL(agREVISIONSORDERDETAIL.sPROMOITEM,'False') AS PROMOITEM " & _
                "FROM s3ORDERHANDING RIGHT OUTER JOIN agREVISIONSORDERDETAIL LEFT OUTER JOIN " & _
                "s3STOCKDESCRIPTION ON agREVISIONSORDERDETAIL.sDRAWER = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN " & _
                "s3STOCKSTRUCTURE ON agREVISIONSORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN " & _
                "s3COLOURS ON agREVISIONSORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN " & _
                "s3RANGES ON agREVISIONSORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN " & _
                "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_2 ON agREVISIONSORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION_2.sSTOCKID LEFT OUTER JOIN " & _
                "s3ORDERDECORENDHAND ON agREVISIONSORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN " & _
                "s3ORDERDECOREND ON agREVISIONSORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID ON " & _
                "s3ORDERHANDING.SYSID = agREVISIONSORDERDETAIL.sHANDING LEFT OUTER JOIN " & _
                "s3STOCKTYPES RIGHT OUTER JOIN s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON " & _
                "s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE ON " & _
                "agREVISIONSORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID " & _
                "WHERE(agREVISIONSORDERDETAIL.sORDERID = ?) " & _
                "AND (agREVISIONSORDERDETAIL.sREVISIONNO=?) AND ISNULL(sEXPLODED,'False')='False' " & _
                "ORDER BY agREVISIONSORDERDETAIL.SYSID"

            ' The first positional parameter takes the form's iOrdNo, and the second takes myVer
            ' for the revision number.
            Dim myDay As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter(strSQL, myDad.myOleConnection)
            myDay.SelectCommand.Parameters.AddWithValue("@OrdNo", iOrdNo)
            myDay.SelectCommand.Parameters.AddWithValue("@Ver", myVer)
            ' Column 0 of this table is STOCKID, which the next lines hide.
            Dim DtaTable As System.Data.DataTable = New System.Data.DataTable("RevItems")
            myDay.Fill(DtaTable)
            With DtaTable
                gcRevItems.DataSource = DtaTable
                ' PO Nos and ID are found by name, since they shift with the optional columns. The Try
                ' swallows any index past the last column.
                gvRevItems.Columns(0).Visible = False
                gvRevItems.Columns("PO Nos").Visible = False
                Dim i As Integer = 0
                For i = gvRevItems.Columns("ID").AbsoluteIndex To 34
                    Try
                        gvRevItems.Columns(i).Visible = False
                    Catch ex As Exception

                    End Try
                Next
            End With
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error retrieving the Revision Items.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Totals the live order by reading its unexploded s3ORDERDETAIL rows. Each line adds List×Qty
    ''' and TotalDisc×Qty, and VAT uses the line's own sVATRATE. With no rows, every box shows 0.00.
    ''' </summary>
    Private Sub GetListPriceTotals()
        ' The count comes from the priced grid, so it includes any error rows that GetOrderItems
        ' added through the UNION.
        txtNoOfItems.Text = GridViewOrdItemsP.RowCount.ToString

        Dim sSQL As String = ""
        Dim OrdR As ADODB.Recordset = New ADODB.Recordset
        Dim DisVal As Double = 0
        Dim ListVal As Double = 0
        Dim VatVal As Double = 0
        Dim ItDisc As Double = 0
        Dim ItVat As Double = 0
        Dim ItList As Double = 0
        Dim ItemType As Short = 0
        Dim myPack As Double = 0
        Dim myDisc As Double = 0
        Dim myList As Double = 0

        ' The recordset is fetched before the Try. An exception from GetData leaves the method
        ' without any box being updated and without calling Close.
        OrdR = GetData("s3ORDERDETAIL", "*", "sORDERID=" & iOrdNo & "AND ISNULL(sEXPLODED,'False')='False'")
        Try

        If OrdR.RecordCount > 0 Then
            OrdR.MoveFirst()
            Do While Not OrdR.EOF
                ItemType = GetItemType(OrdR.Fields("sITEM").Value.ToString)
                ' With myPack fixed at 1, both branches below produce the same products.
                myPack = 1  'We don't have this info readily available so set to 1
                myList = FixNullDbl(OrdR.Fields("sLIST").Value)
                myDisc = FixNullDbl(OrdR.Fields("sTOTALDISC").Value)
                VatVal = FixNullDbl(OrdR.Fields("sVATRATE").Value)
                ' The bPIECES flag is looked up with the type code in lblITEMTYPEID, so the same
                ' answer applies to every row in the loop. The single quotes are doubled so the
                ' code stays inside its SQL string literal.
                If GetBool("bPIECES", "s3STOCKTYPES", "sTYPECODE='" & lblITEMTYPEID.Text.Replace("'", "''") & "'", myDad) = True Then
                    ItList = myList * FixNullInt(OrdR.Fields("sQTY").Value) * myPack
                    ItDisc = myDisc * FixNullInt(OrdR.Fields("sQTY").Value) * myPack
                    ListVal += ItList
                    DisVal += ItDisc
                Else
                    ItList = FixNullDbl(OrdR.Fields("sLIST").Value) * FixNullInt(OrdR.Fields("sQTY").Value)
                    ItDisc = FixNullDbl(OrdR.Fields("sTOTALDISC").Value) * FixNullInt(OrdR.Fields("sQTY").Value)
                    ListVal += ItList
                    DisVal += ItDisc
                End If
                ' VAT is worked out per line on the net amount. For example, List 50, TotalDisc
                ' 10, Qty 3 and rate 20 give ItList 150, ItDisc 30 and VAT (150−30)/100×20 = 24.
                ItVat += ((ItList - ItDisc) / 100) * VatVal
                OrdR.MoveNext()
            Loop
        End If

        ' These lines sit inside the Try, after the loop, so a failure on any row skips every box
        ' update. Close still runs, and the exception then leaves the method.
        txtTotList.Text = Format(ListVal, "0.00")
        txtTotDisc.Text = Format(DisVal, "0.00")
        txtTotVAT.Text = Format(ItVat, "0.00")
        txtItemTot.Text = Format(ListVal - DisVal, "0.00")
        ' The grand total is rebuilt from the already rounded text values. Continuing the example,
        ' 150.00 − 30.00 + 24.00 gives 144.00.
        txtItemGTot.Text = Format(CDbl(txtTotList.Text) - CDbl(txtTotDisc.Text) + CDbl(txtTotVAT.Text), "0.00")

        Finally
            ' The recordset is closed whether or not anything above threw.
            OrdR.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Totals one revision from agREVISIONSORDERDETAIL the same way as the live order, except that
    ''' VAT is applied once to the rounded net total at cnstVATVALUE rather than per line.
    ''' </summary>
    Private Sub GetRevisionListPriceTotals(ByVal myOrdNo As String, ByVal myVer As String)
        txtRevNoOfItems.Text = gvRevItems.RowCount.ToString
        Dim sSQL As String = ""
        Dim OrdR As ADODB.Recordset = New ADODB.Recordset
        Dim ListVal As Double = 0
        Dim DisVal As Double = 0
        Dim VatVal As Double = 0
        Dim ItDisc As Double = 0
        Dim ItemType As Short = 0
        Dim myPack As Double = 0
        Dim myDisc As Double = 0
        Dim myList As Double = 0

        ' Both identifiers pass through SqlNumber before they are joined into the filter. Text
        ' that does not parse as a number throws here, before the Try, so nothing is shown and no
        ' recordset needs closing.
        OrdR = GetData("agREVISIONSORDERDETAIL", "*", "sORDERID=" & SqlNumber(myOrdNo) & " AND sREVISIONNO=" & SqlNumber(myVer) & " AND ISNULL(sEXPLODED,'False')='False'")
        Try

        If OrdR.RecordCount > 0 Then
            OrdR.MoveFirst()
            Do While Not OrdR.EOF
                ItemType = GetItemType(OrdR.Fields("sITEM").Value.ToString)
                myPack = 1  'We don't have this info readily available so set to 1
                myList = FixNullDbl(OrdR.Fields("sLIST").Value)
                myDisc = FixNullDbl(OrdR.Fields("sTOTALDISC").Value)
                ' As in the live-order totals, the bPIECES lookup uses the label's type code, and
                ' with myPack at 1 both branches add the same amounts.
                If GetBool("bPIECES", "s3STOCKTYPES", "sTYPECODE='" & lblITEMTYPEID.Text.Replace("'", "''") & "'", myDad) = True Then
                    ListVal += myList * FixNullInt(OrdR.Fields("sQTY").Value) * myPack
                    DisVal += myDisc * FixNullInt(OrdR.Fields("sQTY").Value) * myPack
                Else
                    ListVal += FixNullDbl(OrdR.Fields("sLIST").Value) * FixNullInt(OrdR.Fields("sQTY").Value)
                    DisVal += FixNullDbl(OrdR.Fields("sTOTALDISC").Value) * FixNullInt(OrdR.Fields("sQTY").Value)
                End If
                OrdR.MoveNext()
            Loop
        End If

        txtRevTotList.Text = Format(ListVal, "0.00")
        txtRevTotDisc.Text = Format(DisVal, "0.00")
        VatVal = cnstVATVALUE
        ' VAT is taken from the rounded text totals. For example, list 150.00, discount 30.00 and
        ' a rate of 20 give (150.00−30.00)/100×20 = 24.00.
        txtRevTotVAT.Text = Format(((CDbl(txtRevTotList.Text) - CDbl(txtRevTotDisc.Text)) / 100) * VatVal, "0.00")

        txtRevItemTot.Text = Format(ListVal - DisVal, "0.00")
        ' The grand total again sums the formatted values: 150.00 − 30.00 + 24.00 gives 144.00.
        txtRevItemGTot.Text = Format(CDbl(txtRevTotList.Text) - CDbl(txtRevTotDisc.Text) + CDbl(txtRevTotVAT.Text), "0.00")

        Finally
            OrdR.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Parses with the invariant culture and Float style, which allows surrounding spaces, a sign,
    ''' a decimal point and an exponent, but no thousands separators. The result is printed back in
    ''' invariant form, so " 12 " becomes "12", "1e3" becomes "1000" and "1.50" stays "1.50".
    ''' Non-numeric text throws FormatException.
    ''' </summary>
    Private Function SqlNumber(ByVal sValue As String) As String
        Return Decimal.Parse(sValue.Trim(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub PopInvBoxValue(ByVal iItemType As Short, ByVal myList As Double, ByVal myDisc As Double, ByVal myLength As Double)

    End Sub

    ''' <summary>
    ''' Returns the stock type code of one stock item as a Short, reading only the first matching
    ''' record.
    ''' </summary>
    Private Function GetItemType(ByVal myStockID As Long) As Short
        Dim ItemType As Short = 0
        Dim myData As ADODB.Recordset = New ADODB.Recordset
        ' The RIGHT OUTER JOIN keeps stock descriptions that have no matching type. For those,
        ' sTYPECODE comes back null and the function returns 0.
        myData = GetData("s3STOCKTYPES RIGHT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE", "*", "s3STOCKDESCRIPTION.sSTOCKID=" & myStockID.ToString)
        ' Both a missing stock item and a null type code leave ItemType at 0, so a caller cannot
        ' tell these cases apart from a real code of 0.
        If myData.RecordCount > 0 AndAlso Not IsDBNull(myData.Fields("sTYPECODE").Value) Then
            ' The code is converted through its string form. A value that does not fit a Short, or
            ' is not numeric, throws here before the recordset is closed.
            ItemType = CShort(myData.Fields("sTYPECODE").Value.ToString)
        End If
        myData.Close()
        Return ItemType
    End Function
#End Region
End Class
