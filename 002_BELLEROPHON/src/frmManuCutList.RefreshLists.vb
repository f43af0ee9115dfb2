' Rebuilds the manufacturing cut-list form's cut list, missing-parts list and customer-orders grid
' from the database, then totals part counts and cut areas for six colour slots. RefreshCutList
' fills lvCutList from the SQL that ReturnSQL builds for the chosen order type and a saw date some
' weeks ahead. It then calls RefreshCount and, unless cbHold is checked, RefreshCustList, which
' ends in RefreshMATList2. RefreshMissingList fills lvMissing from a fixed query. The shared
' loadin flag keeps one load from starting while another is running, and a read error ends a load
' with whatever rows were already added.
Imports ADODB
Partial Public Class frmManuCutList
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills tbGT1-6 with part quantities and tbCV1-6 with areas for the colour ids in tbMon1-6. It
    ''' adds up the rows now in lvCutList, then the uncut saw-list rows for the saw number in
    ''' HiddenPlanForSawList.
    ''' </summary>
    Private Sub RefreshCount()
        'tbGT is the CutList (i.e. what is available at the moment)
        'tbCV is the Plan for Saw List (shows the total area that is to be cut for the selected date FROM THE LIST
        Dim GT1, GT2, GT3, GT4, GT5, GT6, Tot As Long
        Dim CV1, CV2, CV3, CV4, CV5, CV6 As Long
        Dim ms As ListViewItem

        ' If two slot tags hold the same id, Select Case takes the first matching Case, so only
        ' the earlier slot gets that colour's totals.
        Dim myS1 As String = tbMon1.Tag
        Dim myS2 As String = tbMon2.Tag
        Dim myS3 As String = tbMon3.Tag
        Dim myS4 As String = tbMon4.Tag
        Dim myS5 As String = tbMon5.Tag
        Dim myS6 As String = tbMon6.Tag


        'SO you need to populate tbGT1 to 6 with the number of parts
        'available for each colour cut stock
        GT1 = 0
        GT2 = 0
        GT3 = 0
        GT4 = 0
        GT5 = 0
        GT6 = 0
        CV1 = 0
        CV2 = 0
        CV3 = 0
        CV4 = 0
        CV5 = 0
        CV6 = 0
        ' Sub-item 0's Tag holds the colour id that RefreshCutList stores. Non-numeric quantity or
        ' size text makes CInt or CLng throw, and that exception leaves this method.
        For Each ms In Me.lvCutList.Items
            Dim myWD As String = ms.SubItems(0).Tag
            Select Case myWD
                Case myS1
                    GT1 += CInt(ms.SubItems(3).Text)
                    ' The area is width × length × qty, done in Long. For example, 2440 × 1220 ×
                    ' 1000 = 2,976,800,000, which is above the Integer maximum but fits in a Long.
                    CV1 += CLng(ms.SubItems(4).Text) * CLng(ms.SubItems(5).Text) * CLng(ms.SubItems(3).Text)
                Case myS2
                    GT2 += CInt(ms.SubItems(3).Text)
                    CV2 += CLng(ms.SubItems(4).Text) * CLng(ms.SubItems(5).Text) * CLng(ms.SubItems(3).Text)
                Case myS3
                    GT3 += CInt(ms.SubItems(3).Text)
                    CV3 += CLng(ms.SubItems(4).Text) * CLng(ms.SubItems(5).Text) * CLng(ms.SubItems(3).Text)
                Case myS4
                    GT4 += CInt(ms.SubItems(3).Text)
                    CV4 += CLng(ms.SubItems(4).Text) * CLng(ms.SubItems(5).Text) * CLng(ms.SubItems(3).Text)
                Case myS5
                    GT5 += CInt(ms.SubItems(3).Text)
                    CV5 += CLng(ms.SubItems(4).Text) * CLng(ms.SubItems(5).Text) * CLng(ms.SubItems(3).Text)
                Case myS6
                    GT6 += CInt(ms.SubItems(3).Text)
                    CV6 += CLng(ms.SubItems(4).Text) * CLng(ms.SubItems(5).Text) * CLng(ms.SubItems(3).Text)
            End Select
        Next
        Dim cm1 As String

        ' Sums quantity and area per colour for saw-list rows on this saw with CUTSTATUS below 3.
        ' Val turns the hidden text into a number (non-numeric text gives 0), and InvariantCulture
        ' keeps the SQL literal in a culture-neutral numeric form.
        cm1 = "SELECT SUM (QTY) as QTY, SUM (sx*sy*QTY) as AREA, Colour FROM s3SAWLIST l INNER JOIN s3STOCKSTRUCTURE s ON l.PART=s.sSTOCKID WHERE (SAW = " & Val(HiddenPlanForSawList.Text.ToString).ToString(System.Globalization.CultureInfo.InvariantCulture) & " And CUTSTATUS < 3) GROUP BY COLOUR"
        Dim rsm1 As New Recordset
        rsm1.ActiveConnection = myDad.myConnection
        Dim ColourID As Object

        Try
            rsm1.Open(cm1)
            ' With ADO, MoveFirst on an empty result raises an error. The empty Catch absorbs it,
            ' so the totals from the list loop are still shown.
            rsm1.MoveFirst()
            While Not rsm1.EOF
                ColourID = rsm1.Fields("COLOUR").Value
                ' Colours outside the six slots add only their quantity, to Tot. Their area is not
                ' shown anywhere.
                Select Case ColourID
                    Case myS1
                        GT1 = GT1 + rsm1.Fields("QTY").Value
                        CV1 = CV1 + rsm1.Fields("AREA").Value
                    Case myS2
                        GT2 = GT2 + rsm1.Fields("QTY").Value
                        CV2 = CV2 + rsm1.Fields("AREA").Value
                    Case myS3
                        GT3 = GT3 + rsm1.Fields("QTY").Value
                        CV3 = CV3 + rsm1.Fields("AREA").Value
                    Case myS4
                        GT4 = GT4 + rsm1.Fields("QTY").Value
                        CV4 = CV4 + rsm1.Fields("AREA").Value
                    Case myS5
                        GT5 = GT5 + rsm1.Fields("QTY").Value
                        CV5 = CV5 + rsm1.Fields("AREA").Value
                    Case myS6
                        GT6 = GT6 + rsm1.Fields("QTY").Value
                        CV6 = CV6 + rsm1.Fields("AREA").Value
                    Case Else
                        Tot = Tot + rsm1.Fields("QTY").Value
                End Select
                rsm1.MoveNext()
            End While
        Catch ex As Exception
        Finally
            ' Close is called only when the recordset is open, so a failed Open does not raise a
            ' second error here.
            If rsm1.State = ObjectStateEnum.adStateOpen Then rsm1.Close()
        End Try

        tbGT1.Text = GT1.ToString
        tbGT2.Text = GT2.ToString
        tbGT3.Text = GT3.ToString
        tbGT4.Text = GT4.ToString
        tbGT5.Text = GT5.ToString
        tbGT6.Text = GT6.ToString


        ' Wheat flags that the saw list holds parts in colours outside the six slots. MistyRose
        ' means it holds none.
        If Tot > 0 Then
            tbTotalListSize.BackColor = Color.Wheat
        Else
            tbTotalListSize.BackColor = Color.MistyRose
        End If


        ' The grand total counts list rows and saw-list rows for the six slots plus all other
        ' saw-list colours.
        tbTotalListSize.Text = (GT1 + GT2 + GT3 + GT4 + GT5 + GT6 + Tot).ToString

        ' Areas are scaled by 0.000001 and shown with two decimals. For example, a row with qty 3
        ' at 600 × 400 gives 720000, which shows as 0.72.
        tbCV1.Text = Format(CV1 * 0.000001, "0.00")
        tbCV2.Text = Format(CV2 * 0.000001, "0.00")
        tbCV3.Text = Format(CV3 * 0.000001, "0.00")
        tbCV4.Text = Format(CV4 * 0.000001, "0.00")
        tbCV5.Text = Format(CV5 * 0.000001, "0.00")
        tbCV6.Text = Format(CV6 * 0.000001, "0.00")


    End Sub
    ''' <summary>
    ''' Reloads lvCutList, shows the total part count, refreshes the customer orders unless held,
    ''' and sets the width of range column 7 for the group's display type.
    ''' </summary>
    Private Sub RefreshCutList()
        Dim SQL As String
        Dim rs As Recordset

        ' While another load holds loadin, the list reload is skipped, but the total label,
        ' customer refresh and column width below still run.
        If Not (loadin) Then
            loadin = True
            Dim myCommand As New System.Data.OleDb.OleDbCommand
            Dim mySQL As String
            ' Reads the display type of the machine group in HiddenGroupIDlist. If the query
            ' throws, "Colour" is used.
            mySQL = "select sDISPTYPE from agmachinegroups where ssysmachinegroups = ?"
            myCommand.Connection = myDad.myOleConnection
            myCommand.CommandText = mySQL
            myCommand.Parameters.AddWithValue("@ssysmachinegroups", HiddenGroupIDlist.Text)
            Try
                globGroupdispType = myCommand.ExecuteScalar()
            Catch ex As Exception
                globGroupdispType = "Colour"
            End Try

            rs = New Recordset
            Try
                Dim ls As ListViewItem
                Dim NewSAWdat As String
                lvCutList.Items.Clear()
                SQL = ""
                NewSAWdat = ""
                ' The saw date is MyDate plus (ReturnWeeks() + 1) weeks. For example,
                ' ReturnWeeks() = 1 gives MyDate + 14 days, formatted as MM/dd/yyyy.
                NewSAWdat = Format(MyDate.AddDays((ReturnWeeks() + 1) * 7), "MM/dd/yyyy")

                ' cbType is matched case-insensitively. Any other text leaves SQL empty, so Open
                ' fails and the list stays cleared.
                Select Case UCase(Me.cbType.Text)
                    Case "SERVICE"
                        SQL = ReturnSQL(NewSAWdat, getColours, getMaterialType, getKBBType, cnstSERVICE, cbBatchAll.Checked)
                    Case "NORMAL"
                        SQL = ReturnSQL(NewSAWdat, getColours, getMaterialType, getKBBType, cnstNORMAL, cbBatchAll.Checked)
                    Case "INTERNAL"
                        SQL = ReturnSQL(NewSAWdat, getColours, getMaterialType, getKBBType, cnstINTERNAL, cbBatchAll.Checked)
                End Select

                rs.Open(SQL, Me.myDad.myConnection)
                rs.MoveFirst()

                While Not rs.EOF
                    ls = New ListViewItem
                    ' Column layout: 0 colour (tag = id), 1 part code (tag = id), 2 material (tag
                    ' = id), 3 qty, 4 X, 5 Y, 6 Z, 7 range. RefreshCount depends on the column 0
                    ' tag and on columns 3 to 5.
                    ls.SubItems(0).Tag = rs.Fields("COLORID").Value.ToString
                    ls.SubItems(0).Text = rs.Fields("COLORNAME").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(1).Text = rs.Fields("PARTCODE").Value.ToString
                    ls.SubItems(1).Tag = rs.Fields("PARTID").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(2).Text = rs.Fields("MATDESC").Value.ToString
                    ls.SubItems(2).Tag = rs.Fields("MATID").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(3).Text = rs.Fields("PARTQTY").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(4).Text = rs.Fields("PARTX").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(5).Text = rs.Fields("PARTY").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(6).Text = rs.Fields("PARTZ").Value.ToString

                    ' Column 7 is added for every row, so each row has eight sub-items. It is
                    ' filled only when the display type is "Range", and only then are RANGEID and
                    ' rRANGENAME read.
                    ls.SubItems.Add("")
                    If globGroupdispType = "Range" Then
                        ls.SubItems(7).Tag = rs.Fields("RANGEID").Value.ToString
                        ls.SubItems(7).Text = rs.Fields("rRANGENAME").Value.ToString
                    End If

                    lvCutList.Items.Add(ls)
                    rs.MoveNext()
                End While
                rs.Close()
            Catch ex As Exception
            Finally
                If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            End Try
            ' Finally clears loadin even if RefreshCount throws on bad numeric text, so later
            ' refreshes are not blocked.
            Try
                RefreshCount()
            Finally
                loadin = False
            End Try
        End If

        ' Val turns non-numeric quantity text into 0, so this total never throws, unlike the CInt
        ' calls in RefreshCount.
        Dim i As Integer
        Dim THTQTY As Integer = 0
        For i = 0 To lvCutList.Items.Count - 1
            THTQTY += Val(lvCutList.Items.Item(i).SubItems(3).Text)
        Next
        Label24.Text = "Total Parts on List = " & THTQTY.ToString

        ' loadin has already been cleared at this point. Without that, RefreshCustList's own guard
        ' would skip its reload.
        If Not Me.cbHold.Checked Then
            RefreshCustList()
        End If


        ' Column 7 is hidden for colour grouping. Any display type other than "Colour" or "Range"
        ' leaves its width as it was.
        If globGroupdispType = "Colour" Then
            lvCutList.Columns.Item(7).Width = 0
        Else
            If globGroupdispType = "Range" Then
                lvCutList.Columns.Item(7).Width = 90
            End If
        End If


    End Sub
    ''' <summary>
    ''' Fills lvMissing with summed missing quantities per colour, part, material and range, ordered
    ''' by colour and then by largest X, Y and Z. It uses the same column layout as the cut list.
    ''' </summary>
    Private Sub RefreshMissingList()
        Dim SQL As String
        Dim rs As Recordset

        If Not (loadin) Then
            loadin = True
            rs = New Recordset
            Try
                Dim ls As ListViewItem
                Dim NewSAWdat As String
                lvMissing.Items.Clear()
                SQL = ""
                NewSAWdat = ""
                NewSAWdat = Format(MyDate.AddDays((ReturnWeeks() + 1) * 7), "MM/dd/yyyy")

                ' The LEFT JOINs keep missing-order rows even when no colour, stock, material or
                ' range row matches.
                SQL = "SELECT s3COLOURS.SYSID AS COLORID, s3COLOURS.cNAME AS COLORNAME, s3STOCKDESCRIPTION.sOURCODE AS PARTCODE, Sum(s3ORDERMISSING.QTY) AS PARTQTY, s3STOCKDESCRIPTION.sSTOCKID AS PARTID, s3STOCKSTRUCTURE.sX AS PARTX, s3STOCKSTRUCTURE.sY AS PARTY, s3STOCKSTRUCTURE.sZ AS PARTZ, s3MATERIALTYPE.sDESCRIPTION AS MATDESC, s3MATERIALTYPE.SYSID AS MATID, s3RANGES.RRANGENAME AS RANGENAME, s3RANGES.SYSID AS RANGEID FROM ((((s3ORDERMISSING LEFT JOIN s3COLOURS ON s3ORDERMISSING.COLORID = s3COLOURS.SYSID) LEFT JOIN s3STOCKDESCRIPTION ON s3ORDERMISSING.PARTID = s3STOCKDESCRIPTION.sSTOCKID) LEFT JOIN s3STOCKSTRUCTURE ON s3ORDERMISSING.PARTID = s3STOCKSTRUCTURE.sSTOCKID) LEFT JOIN s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID)LEFT JOIN s3RANGES ON s3ORDERMISSING.RANGEID = s3RANGES.SYSID GROUP BY s3COLOURS.SYSID, s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID, s3RANGES.RRANGENAME,s3RANGES.SYSID ORDER BY s3COLOURS.SYSID, s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sY DESC , s3STOCKSTRUCTURE.sZ DESC; "
                rs.Open(SQL, Me.myDad.myConnection)
                rs.MoveFirst()

                While Not rs.EOF
                    ls = New ListViewItem
                    ls.SubItems(0).Tag = rs.Fields("COLORID").Value.ToString
                    ls.SubItems(0).Text = rs.Fields("COLORNAME").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(1).Text = rs.Fields("PARTCODE").Value.ToString
                    ls.SubItems(1).Tag = rs.Fields("PARTID").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(2).Text = rs.Fields("MATDESC").Value.ToString
                    ls.SubItems(2).Tag = rs.Fields("MATID").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(3).Text = rs.Fields("PARTQTY").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(4).Text = rs.Fields("PARTX").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(5).Text = rs.Fields("PARTY").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(6).Text = rs.Fields("PARTZ").Value.ToString

                    ls.SubItems.Add("")
                    ls.SubItems(7).Tag = rs.Fields("RANGEID").Value.ToString
                    ls.SubItems(7).Text = rs.Fields("RANGENAME").Value.ToString

                    lvMissing.Items.Add(ls)
                    rs.MoveNext()
                End While
                rs.Close()
            Catch ex As Exception
            Finally
                If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            End Try
            ' RefreshCount reads only lvCutList, so the missing parts loaded here do not change
            ' the totals. It runs while loadin is still set.
            RefreshCount()
            loadin = False
        End If
    End Sub
    ''' <summary>
    ''' Loads customer orders for the same saw date, using ReturnSQL2, into the lvOrders grid
    ''' through its DataSource.
    ''' </summary>
    Private Sub RefreshCustList()
        If Not (loadin) Then
            loadin = True
            Dim mySQL As String
            Dim NewSAWdat As String
            mySQL = ""
            NewSAWdat = ""
            NewSAWdat = Format(MyDate.AddDays((ReturnWeeks() + 1) * 7), "MM/dd/yyyy").ToString

            mySQL = ReturnSQL2(NewSAWdat)
            Dim da As New System.Data.OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
            Dim ds As New System.Data.DataTable("Customer Orders")

            Try
                da.Fill(ds)
                lvOrders.DataSource = ds
                ' Column 3 is hidden. The custom format "SO#" shows a numeric value of 123 in
                ' column 2 as "SO123". If the result has fewer than four columns, the indexer
                ' throws and the grid keeps the data without these settings.
                lvOrders.Columns.Item(3).Visible = False
                lvOrders.Columns(2).DefaultCellStyle.Format = "SO#"
            Catch ex As Exception
            End Try
            loadin = False

        End If
        ' RefreshMATList2 runs even when loadin made this method skip the order reload.
        RefreshMATList2()
    End Sub
End Class
