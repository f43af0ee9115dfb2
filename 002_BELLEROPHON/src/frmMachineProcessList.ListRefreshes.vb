' Fills three grids from the database and totals piece counts and areas per colour into the form's
' text boxes. RefreshCutList and RefreshMissingList each load a query into their grid and then
' call RefreshCount. RefreshCutList then sums QTY into a label and, unless cbhold is checked,
' calls RefreshCustList, which reloads the orders grid and then calls RefreshMATList2. The shared
' loadin flag guards each reload: it is set while a load runs, so a nested call skips the database
' work. RefreshCount matches colours against the Tag of six tbmon boxes and, when bExtraSlots is
' set, against arrACT/arrM2 entries from index 7 upward.
Partial Public Class frmMachineProcessList
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Adds up counts and areas from two sources in turn: the rows now in GVcutlist, then a grouped
    ''' saw-list query. Six fixed buckets are keyed by the Tag of tbmon1..tbmon6. Select Case takes
    ''' only the first matching Case, so if two tags hold the same colour, only the earlier bucket
    ''' receives the rows.
    ''' </summary>
    Private Sub RefreshCount()
        Dim CNT As Long
        Dim cCOL As String
        Dim tot1 As Long = 0
        Dim tot2 As Long = 0
        Dim tot3 As Long = 0
        Dim tot4 As Long = 0
        Dim tot5 As Long = 0
        Dim tot6 As Long = 0
        Dim tot7 As Long = 0
        ' Area totals are X times Y times QTY. For example, a 600 by 400 row with QTY 3 adds
        ' 720000, which is shown later as 0.72 after scaling by 0.000001.
        Dim mtot1 As Long = 0
        Dim mtot2 As Long = 0
        Dim mtot3 As Long = 0
        Dim mtot4 As Long = 0
        Dim mtot5 As Long = 0
        Dim mtot6 As Long = 0
        Dim col1 As String = CStr(tbmon1.Tag)
        Dim col2 As String = CStr(tbmon2.Tag)
        Dim col3 As String = CStr(tbmon3.Tag)
        Dim col4 As String = CStr(tbmon4.Tag)
        Dim col5 As String = CStr(tbmon5.Tag)
        Dim col6 As String = CStr(tbmon6.Tag)
        Dim i As Long
        Dim k As Short
        Dim RS As ADODB.Recordset
        k = 0
        Dim NumRows As Integer = 0
        ' arrACT and arrM2 outlive this call, so the extra slots from index 7 upward are zeroed
        ' here. The six fixed buckets are locals and already start at zero.
        If bExtraSlots = True Then
            For k = 7 To arrACT.GetUpperBound(0)
                arrACT(k).TOT = 0
                arrM2(k).TOT = 0
            Next
        End If

        'Following updating the labels
        For i = 0 To GVcutlist.RowCount - 1
            ' Each QTY, X and Y cell must convert to a number. Nothing catches a conversion error
            ' in this loop, so one bad cell ends the method before any box is written.
            cCOL = GVcutlist.GetRowCellValue(i, "COLORID").ToString
            Select Case cCOL
                Case col1
                    tot1 = tot1 + CInt(GVcutlist.GetRowCellValue(i, "QTY").ToString)
                    mtot1 = mtot1 + (CLng(GVcutlist.GetRowCellValue(i, "X").ToString) * CLng(GVcutlist.GetRowCellValue(i, "Y").ToString) * CLng(GVcutlist.GetRowCellValue(i, "QTY").ToString))
                Case col2
                    tot2 = tot2 + CInt(GVcutlist.GetRowCellValue(i, "QTY").ToString)
                    mtot2 = mtot2 + (CLng(GVcutlist.GetRowCellValue(i, "X").ToString) * CLng(GVcutlist.GetRowCellValue(i, "Y").ToString) * CLng(GVcutlist.GetRowCellValue(i, "QTY").ToString))
                Case col3
                    tot3 = tot3 + CInt(GVcutlist.GetRowCellValue(i, "QTY").ToString)
                    mtot3 = mtot3 + (CLng(GVcutlist.GetRowCellValue(i, "X").ToString) * CLng(GVcutlist.GetRowCellValue(i, "Y").ToString) * CLng(GVcutlist.GetRowCellValue(i, "QTY").ToString))
                Case col4
                    tot4 = tot4 + CInt(GVcutlist.GetRowCellValue(i, "QTY").ToString)
                    mtot4 = mtot4 + (CLng(GVcutlist.GetRowCellValue(i, "X").ToString) * CLng(GVcutlist.GetRowCellValue(i, "Y").ToString) * CLng(GVcutlist.GetRowCellValue(i, "QTY").ToString))
                Case col5
                    tot5 = tot5 + CInt(GVcutlist.GetRowCellValue(i, "QTY").ToString)
                    mtot5 = mtot5 + (CLng(GVcutlist.GetRowCellValue(i, "X").ToString) * CLng(GVcutlist.GetRowCellValue(i, "Y").ToString) * CLng(GVcutlist.GetRowCellValue(i, "QTY").ToString))
                Case col6
                    tot6 = tot6 + CInt(GVcutlist.GetRowCellValue(i, "QTY").ToString)
                    mtot6 = mtot6 + (CLng(GVcutlist.GetRowCellValue(i, "X").ToString) * CLng(GVcutlist.GetRowCellValue(i, "Y").ToString) * CLng(GVcutlist.GetRowCellValue(i, "QTY").ToString))
            End Select
            ' Extra slots are checked separately from the Select Case, so a colour can add to a
            ' fixed bucket and to one or more slots. NumRows adds the quantity once for each
            ' matching slot.
            If bExtraSlots = True Then
                For k = 7 To arrACT.GetUpperBound(0)
                    If arrACT(k).COL = cCOL Then       'found their colcode
                        arrACT(k).TOT = arrACT(k).TOT + CInt(GVcutlist.GetRowCellValue(i, "QTY"))
                        NumRows += CInt(GVcutlist.GetRowCellValue(i, "QTY"))
                    End If
                    If arrM2(k).COL = cCOL Then arrM2(k).TOT = arrM2(k).TOT + (CLng(GVcutlist.GetRowCellValue(i, "X").ToString) * CLng(GVcutlist.GetRowCellValue(i, "Y").ToString) * CLng(GVcutlist.GetRowCellValue(i, "QTY").ToString))
                Next
            End If
        Next i
        'based on saw group ID and the part they are interested in
        Dim sql As String
        ' Sums quantity and area per colour for saw-list parts of this saw whose CUTSTATUS is
        ' below 3. Val turns blank or non-numeric text into 0, which gives SAW = 0.
        sql = "SELECT SUM (QTY) as QTY, SUM ((sx*sy*QTY)* 1.0) as AREA, Colour " & _
                 "FROM s3SAWLIST l INNER JOIN s3STOCKSTRUCTURE s ON l.PART=s.sSTOCKID " & _
                 "WHERE (SAW = " & CLng(Val(HiddenPlanForSawList.Text)).ToString & " And CUTSTATUS < 3) " & _
                 "GROUP BY COLOUR"

        RS = New ADODB.Recordset
        RS.ActiveConnection = myDad.myConnection

        Try
            RS.Open(sql)
            ' MoveFirst on an empty result raises an error, and the empty Catch swallows it, so
            ' the totals keep only the grid figures. An error partway through leaves the rows
            ' already added in place.
            RS.MoveFirst()
            Do While Not RS.EOF
                Select Case RS.Fields("COLOUR").Value
                    Case col1
                        tot1 = tot1 + RS.Fields("QTY").Value
                        mtot1 = mtot1 + RS.Fields("AREA").Value
                    Case col2
                        tot2 = tot2 + RS.Fields("QTY").Value
                        mtot2 = mtot2 + RS.Fields("AREA").Value
                    Case col3
                        tot3 = tot3 + RS.Fields("QTY").Value
                        mtot3 = mtot3 + RS.Fields("AREA").Value
                    Case col4
                        tot4 = tot4 + RS.Fields("QTY").Value
                        mtot4 = mtot4 + RS.Fields("AREA").Value
                    Case col5
                        tot5 = tot5 + RS.Fields("QTY").Value
                        mtot5 = mtot5 + RS.Fields("AREA").Value
                    Case col6
                        tot6 = tot6 + RS.Fields("QTY").Value
                        mtot6 = mtot6 + RS.Fields("AREA").Value
                    ' Colours that match none of the six tags are collected only here, from the
                    ' saw list; the grid loop has no such case. tot7 is never displayed and only
                    ' decides the back colour below.
                    Case Else
                        tot7 = tot7 + RS.Fields("QTY").Value
                End Select
                If bExtraSlots = True Then
                    For k = 7 To arrACT.GetUpperBound(0)
                        If arrACT(k).COL = RS.Fields("COLOUR").Value Then
                            arrACT(k).TOT = arrACT(k).TOT + RS.Fields("QTY").Value
                            NumRows = NumRows + RS.Fields("QTY").Value
                        End If
                        If arrM2(k).COL = RS.Fields("COLOUR").Value Then arrM2(k).TOT = arrM2(k).TOT + RS.Fields("AREA").Value
                    Next
                End If
                RS.MoveNext()
            Loop
        Catch ex As Exception
        Finally
            ' Runs whether or not the loop failed, so the recordset is closed on both paths.
            If RS.State = ADODB.ObjectStateEnum.adStateOpen Then RS.Close()
        End Try
        'End of colour sort
        tbGT1.Text = tot1.ToString
        tbGT2.Text = tot2.ToString
        tbGT3.Text = tot3.ToString
        tbGT4.Text = tot4.ToString
        tbGT5.Text = tot5.ToString
        tbGT6.Text = tot6.ToString
        ' Wheat shows that the saw list holds colours outside the six fixed ones; MistyRose shows
        ' that it does not.
        If tot7 > 0 Then
            tbTotalListSize.BackColor = Color.Wheat
        Else
            tbTotalListSize.BackColor = Color.MistyRose
        End If
        ' The list size is the six bucket counts plus the extra-slot counts. tot7 is left out, and
        ' a colour counted in both a bucket and a slot appears twice.
        tbTotalListSize.Text = (tot1 + tot2 + tot3 + tot4 + tot5 + tot6 + CNT + NumRows).ToString
        tbcv1.Text = Format(mtot1 * 0.000001, "0.00")
        tbcv2.Text = Format(mtot2 * 0.000001, "0.00")
        tbcv3.Text = Format(mtot3 * 0.000001, "0.00")
        tbcv4.Text = Format(mtot4 * 0.000001, "0.00")
        tbcv5.Text = Format(mtot5 * 0.000001, "0.00")
        tbcv6.Text = Format(mtot6 * 0.000001, "0.00")
        If bExtraSlots = True Then
            For k = 7 To arrACT.GetUpperBound(0)
                Try
                    ' FindObj looks up the control named in the slot and sets its text late-bound.
                    ' A failure for one slot is swallowed, so the remaining slots still update.
                    Dim ob As Object = FindObj(arrACT(k).OBJNAME)
                    If Not ob Is Nothing Then
                        ob.text = arrACT(k).TOT
                    End If
                    ob = FindObj(arrM2(k).OBJNAME)
                    If Not ob Is Nothing Then
                        ob.text = Format(arrM2(k).TOT * 0.000001, "0.00")
                    End If
                Catch ex As Exception

                End Try
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reloads the cut-list grid only when loadin is false. A nested call made during a reload
    ''' skips the load but still recomputes the parts label and can reach RefreshCustList.
    ''' </summary>
    Private Sub RefreshCutList()
        Cursor.Current = Cursors.WaitCursor
        Dim i, ii, jj As Integer
        i = 0
        ii = 0
        i = GVcutlist.RowCount

        If loadin = False Then
            loadin = True

            ' Reads the group's display type. If the lookup raises, the catch falls back to
            ' "Colour", and only "Ranges" changes which columns are hidden.
            Dim myACMD As New OleDb.OleDbCommand
            Dim sql As String = "select sDISPTYPE from " & _
                                "agmachinegroups " & _
                                "where ssysmachinegroups = ?"

            myACMD.Connection = myDad.myOleConnection
            myACMD.CommandText = sql
            myACMD.Parameters.AddWithValue("?", HiddenGroupIDlist.Text)
            Try
                globGroupdispType = CStr(myACMD.ExecuteScalar)      'Ranges or Colours.
            Catch ex As Exception
                globGroupdispType = "Colour"                        'Default to Colour.
            End Try

            Dim RSCNT As ADODB.Recordset
            RSCNT = New ADODB.Recordset

            Try

                Dim str1, str2 As String
                str1 = ""
                str2 = ""
                ' The cutoff date is MyDate plus (ReturnWeeks() + 1) weeks, written month first.
                ' For example, ReturnWeeks() = 2 gives 21 days later.
                str2 = Format((MyDate.AddDays(((ReturnWeeks() + 1) * 7))), "MM/dd/yyyy")
                Dim ReportType As String
                ReportType = UCase(cbtype.Text)
                ' Any cbtype text other than these three leaves str1 empty. The Open below then
                ' fails, the catch skips the rebind, and the grid keeps its old rows.
                If ReportType = "SERVICE" Then
                    str1 = ReturnSQL(str2, getColours, getMaterialType, getKBBType, s3GBCode.cnstSERVICE, cbbatchall.Checked)
                ElseIf ReportType = "NORMAL" Then
                    str1 = ReturnSQL(str2, getColours, getMaterialType, getKBBType, s3GBCode.cnstNORMAL, cbbatchall.Checked)
                ElseIf ReportType = "INTERNAL" Then
                    str1 = ReturnSQL(str2, getColours, getMaterialType, getKBBType, s3GBCode.cnstINTERNAL, cbbatchall.Checked)
                End If

                ' The same SQL runs twice: ADO here only to read RecordCount, and OleDb below to
                ' fill the grid's table.
                RSCNT.Open(str1, myDad.myConnection)
                ii = RSCNT.RecordCount

                Dim dad As New OleDb.OleDbDataAdapter(str1, myDad.myOleConnection)
                Dim dt As New DataTable("cutlist")
                dad.Fill(dt)
                GCcutlist.DataSource = dt
                GVcutlist.Columns("cCOL").Visible = False
                GVcutlist.Columns("PARTID").Visible = False
                GVcutlist.Columns("COLORID").Visible = False
                GVcutlist.Columns("MATID").Visible = False

                ' For a "Ranges" group, both range columns are hidden after binding, in addition
                ' to the four id columns above.
                If globGroupdispType = "Ranges" Then
                    GVcutlist.Columns("Range").Visible = False
                    GVcutlist.Columns("sRANGE").Visible = False
                End If

                ii = RSCNT.RecordCount
                i = GVcutlist.RowCount
                RSCNT.Close()
            Catch ex As Exception

            End Try
            ' Runs even when the load failed, so the totals are rebuilt from whatever the grid
            ' holds.
            RefreshCount()
            loadin = False
        End If
        Dim LTot As Integer
        LTot = 0
        i = GVcutlist.RowCount
        ' Val turns a blank or non-numeric QTY into 0 here, whereas the CInt in RefreshCount
        ' raises.
        For jj = 0 To GVcutlist.RowCount - 1
            LTot = LTot + Val(GVcutlist.GetRowCellValue(jj, "QTY").ToString)
        Next
        label24.Text = "Total Parts on List = " & LTot.ToString

        ' This call comes after loadin is cleared, so RefreshCustList can pass its own guard.
        If cbhold.Checked = False Then RefreshCustList()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Loads missing-order parts grouped by colour, part, size, material and range into GVmissing,
    ''' using the same loadin guard as the cut list.
    ''' </summary>
    Private Sub RefreshMissingList()
        Cursor.Current = Cursors.WaitCursor
        If loadin = False Then
            loadin = True

            Dim RSCNT As ADODB.Recordset
            RSCNT = New ADODB.Recordset
            Try

                Dim str1, str2 As String
                str1 = ""
                str2 = ""
                str2 = Format((MyDate.AddDays(((ReturnWeeks() + 1) * 7))), "MM/dd/yyyy")

                str1 = "SELECT     s3COLOURS.SYSID AS 'COLORID', s3COLOURS.cNAME AS 'Colour', s3COLOURS.cCOLOR AS 'cCOL', s3STOCKDESCRIPTION.sOURCODE AS 'Code', "
                str1 = str1 + " s3MATERIALTYPE.sDESCRIPTION AS 'Material', SUM(s3ORDERMISSING.QTY) AS 'QTY', s3STOCKSTRUCTURE.sX AS 'X', s3STOCKSTRUCTURE.sY AS 'Y', "
                str1 = str1 + " s3STOCKSTRUCTURE.sZ AS 'Z', ISNULL(s3STOCKDESCRIPTION.sSTOCKID, 0) AS 'PARTID', s3MATERIALTYPE.SYSID AS 'MATID', s3RANGES.rRANGENAME AS 'Range',s3RANGES.SYSID AS 'RANGEID'"
                str1 = str1 + " FROM         s3ORDERMISSING LEFT OUTER JOIN"
                str1 = str1 + " s3RANGES ON s3ORDERMISSING.RANGEID = s3RANGES.SYSID LEFT OUTER JOIN"
                str1 = str1 + " s3COLOURS ON s3ORDERMISSING.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN"
                str1 = str1 + " s3STOCKDESCRIPTION ON s3ORDERMISSING.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN"
                str1 = str1 + " s3STOCKSTRUCTURE ON s3ORDERMISSING.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN"
                str1 = str1 + " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID"
                str1 = str1 + " GROUP BY s3COLOURS.SYSID, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                str1 = str1 + " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID, s3RANGES.rRANGENAME, s3RANGES.SYSID"
                str1 = str1 + " ORDER BY 'COLORID', 'X' DESC, 'Y' DESC, 'Z' DESC"

                RSCNT.Open(str1, myDad.myConnection)

                Dim dad As New OleDb.OleDbDataAdapter(str1, myDad.myOleConnection)
                Dim dc As DataColumn
                Dim dt As New DataTable("missing")
                ' The CHECK column is added before Fill, so it comes first, and every loaded row
                ' starts unchecked from its default.
                dc = New DataColumn("CHECK") : dc.DataType = GetType(Boolean)
                dc.DefaultValue = False
                dt.Columns.Add(dc)
                dad.Fill(dt)
                GCmissing.DataSource = dt

                GVmissing.Columns("COLORID").Visible = False
                GVmissing.Columns("RANGEID").Visible = False
                GVmissing.Columns("cCOL").Visible = False
                GVmissing.Columns("PARTID").Visible = False
                GVmissing.Columns("MATID").Visible = False
                GVmissing.Columns("CHECK").Width = 15
                ' Places Range third among the visible columns.
                GVmissing.Columns("Range").VisibleIndex = 2

                RSCNT.Close()
            Catch ex As Exception
            End Try
            ' RefreshCount reads GVcutlist rather than this grid, so the colour totals still
            ' reflect the cut list.
            RefreshCount()
            loadin = False
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Clears the orders grid and binds an empty table before filling, so if the fill raises, the
    ''' grid is left empty rather than showing the previous orders.
    ''' </summary>
    Private Sub RefreshCustList()
        Cursor.Current = Cursors.WaitCursor

        If loadin = False Then
            loadin = True
            GVorders.Columns.Clear()
            Dim dad As OleDb.OleDbDataAdapter
            Dim dt As DataTable
            Dim dt1 As New DataTable("Clear")
            GCorders.DataSource = dt1
            Dim str1, str2 As String
            str1 = ""
            str2 = ""
            str2 = Format((MyDate.AddDays(((ReturnWeeks() + 1) * 7))), "MM/dd/yyyy").ToString
            ' The orders query gets the same week-based cutoff date as the cut list.
            str1 = ReturnSQL2(str2)
            dad = New OleDb.OleDbDataAdapter(str1, myDad.myOleConnection)
            dt = New DataTable("Customer Orders")

            Try

                dad.Fill(dt)
                GCorders.DataSource = dt

                GVorders.Columns("CARCCODE").Visible = False
                GVorders.Columns("cCOL").Visible = False

                GVorders.Columns("Customer Name").Width = 100
                GVorders.Columns("Colour").Width = 100

            Catch ex As Exception
            End Try
            loadin = False
        End If
        ' Runs whether or not the guard allowed the orders reload.
        RefreshMATList2()

        Cursor.Current = Cursors.Default
    End Sub
End Class
