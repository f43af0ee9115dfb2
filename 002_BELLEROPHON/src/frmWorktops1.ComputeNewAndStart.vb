' Packs the worktop pieces listed in lvData onto stock lengths, drawing each length as a list box
' in flpanel1 and choosing lengths by best fit. It then marks each length with its off cut,
' whether that off cut is discarded or added to stock, and the order date and type, and totals the
' waste. The compute button clears the previous run's panels and then calls ComputeStock,
' ComputeNew and RefreshOffCuts in that order. The list boxes hold the shared state: each item's
' text encodes the length, the "SO" number and a name after "|", and later steps parse that text
' back. Closing the form clears a flag on myMum and removes the user-screen record.
Imports ADODB
Imports System.Drawing
Imports BELLEROPHON.s3GBCode
Partial Public Class frmWorktops1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes over the same list boxes. First it packs every lvData row into a length,
    ''' then for each query row it finds the lengths with the matching name, adds the off cut lines
    ''' and writes a summary row to lvTopList. The second pass must come after the first, because it
    ''' finds the lists by name and reads back their text.
    ''' </summary>
    Private Sub ComputeNew()
        ' Usable length of one stock length is the typed length less the waste allowance, so 3000
        ' and 20 give 2980. Text that is not a number in either box makes CDbl throw here, before
        ' anything is drawn.
        Dim countOff = (CDbl(tbLength.Text) - CDbl(tbWaste.Text))
        Dim SQL As String
        Dim SQLNew As String
        ' Sum of all piece lengths; it is the denominator of both percentages at the end.
        Dim myTotLine As Double = 0
        For srti = 0 To lvData.Items.Count - 1
            myTotLine = myTotLine + CDbl(lvData.Items(srti).SubItems(0).Text)
        Next
        Dim myCnt = 1
        Dim myCopy As Double
        Dim myWasteLine As Double
        For Each flv As ListViewItem In lvData.Items
            Dim myOffCut = CDbl(flv.SubItems(0).Text)
            Dim PickedCont As ListBox = Nothing
            ' Starts above any realistic remainder, so the first list that fits is taken; a
            ' remainder of 99999 or more is never picked.
            Dim PickedValue As Double = 99999
            ' Best fit: of the open lists with this key, take the one that would have the least
            ' room left. A piece that exactly fills a length leaves 0, which passes the ">= 0" test,
            ' so it goes on that length. For example, 2980 usable, 2000 used and a 980 piece.
            For Each myCont As ListBox In Me.flpanel1.Controls.Find(flv.SubItems(10).Text & flv.SubItems(5).Text, True)
                myCopy = 0
                myWasteLine = 0
                For ft = 0 To myCont.Items.Count - 1
                    ' Used length so far is read back from the text before each item's colon, so
                    ' "2000.00 :..." gives 2000. Only piece lines exist at this point, because the
                    ' off cut lines are added in the second pass. A line without a colon would
                    ' make Mid get a negative length and throw.
                    myWasteLine += CDbl(Mid(CStr(myCont.Items(ft)), 1, InStr(CStr(myCont.Items(ft)), ":") - 1))
                Next
                myCopy = (countOff) - (myWasteLine + CDbl(flv.SubItems(0).Text))
                If myCopy >= 0 And myCopy < PickedValue Then
                    PickedCont = myCont
                    PickedValue = myCopy
                End If
            Next
            ' Nothing fits, or no list has this key yet, so a new length is started with this
            ' piece as its first line.
            If PickedCont Is Nothing Then
                Dim MyPanel As New Panel
                Dim mylist As New ListBox
                mylist.BorderStyle = BorderStyle.FixedSingle
                mylist.SelectionMode = SelectionMode.None
                Dim myBox As New myBox
                myBox.myCol = CLng(Val(flv.SubItems(7).Text))
                myBox.myProd = CLng(Val(flv.SubItems(6).Text))
                ' The tag carries the row's subitems 6 and 7 as numbers; Val turns blank or
                ' non-numeric text into 0.
                mylist.Tag = myBox
                Try
                    ' Subitem 3 is read as a packed ARGB integer. If the conversion fails, the
                    ' exception is swallowed and the list keeps its default background.
                    mylist.BackColor = Color.FromArgb(CInt(Val(flv.SubItems(3).Text)))
                Catch ex As Exception

                End Try
                Dim mycolor As Color = mylist.BackColor

                ' Dark backgrounds, with brightness 0.25 or less, get white text so the lines stay
                ' readable.
                If mycolor.GetBrightness > 0.25 Then
                    mylist.ForeColor = Color.Black
                Else
                    mylist.ForeColor = Color.White
                End If

                ' This name is the key that both the best-fit search and the second pass use with
                ' Controls.Find, so all pieces with the same subitems 10 and 5 share lists.
                mylist.Name = flv.SubItems(10).Text & flv.SubItems(5).Text
                mylist.Font = New Font(lvData.Font, Drawing.FontStyle.Bold) 'New List items

                ' Later steps parse this text: the length with two decimals, " :", subitem 8, "
                ' SO" and the order number, then "|" and the row's name. Parsing relies on the
                ' first colon and the first "SO" in the line.
                mylist.Items.Add(Format(myOffCut, "0.00") & " :" & flv.SubItems(8).Text & " SO" & flv.SubItems(2).Text & "     | " & flv.Name.ToString)   ' Single WorkTop
                mylist.ContextMenuStrip = cmWorktop
                AddHandler mylist.MouseDown, AddressOf myListRightClick
                Dim mylabel1 As New Label
                mylabel1.Text = flv.SubItems(1).Text & " " & flv.SubItems(4).Text
                mylabel1.Text = flv.SubItems(1).Text & " " & flv.SubItems(4).Text
                mylabel1.Name = "LL"
                mylabel1.Dock = DockStyle.Top
                mylabel1.BorderStyle = BorderStyle.FixedSingle
                mylabel1.BackColor = Color.White
                mylabel1.AutoSize = False
                mylabel1.Height = 30
                Dim mylabel2 As New Label
                mylabel2.Font = New Font(Me.lFontSmall.Font.FontFamily, CSng(LabSize), Drawing.FontStyle.Bold, GraphicsUnit.Point)
                ' The second pass overwrites this text with the order date and type, so it remains
                ' only on lists that no query row matches by name.
                mylabel2.Text = "*Date Outside Batch*"
                mylabel2.Dock = DockStyle.Top
                mylabel2.Name = "L2"
                mylabel2.BorderStyle = BorderStyle.FixedSingle
                mylabel2.AutoSize = False
                mylabel2.Height = 14
                mylabel2.BackColor = Color.White
                mylist.Dock = DockStyle.Fill
                MyPanel.Controls.Add(mylabel1)
                MyPanel.Controls.Add(mylist)
                MyPanel.Controls.Add(mylabel2)
                mylist.SendToBack()
                MyPanel.Width = 140
                MyPanel.Height = 140
                ' Putting the Fill list at the front of the z-order makes it laid out last, so it
                ' takes only the space left by the two Top labels.
                mylist.BringToFront()
                Me.flpanel1.Controls.Add(MyPanel)
            Else
                ' Best fit found: the piece joins that length, using the same text format as a new
                ' list.
                PickedCont.Items.Add(Format(myOffCut, "0.00") & " :" & flv.SubItems(8).Text & " SO" & flv.SubItems(2).Text & "     | " & flv.Name.ToString)
            End If
            myCnt += 1
        Next
        SQL = "SELECT DISTINCT s3STOCKSTRUCTURE.sz,s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE," &
        "s3STOCKSUPPLIERS.SYSID, s3STOCKSUPPLIERS.sSUPPLIERID, s3STOCKSUPPLIERS.sSUPPDESC, s3STOCKSUPPLIERS.sRETAILCOST, " &
        "s3STOCKRANGECOSTING.SYSID AS RANGECOSTID " &
        "FROM         s3ORDERDETAIL INNER JOIN " &
        "s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID INNER JOIN " &
        "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " &
        "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN " &
        "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN " &
        "s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN " &
        "s3STOCKCOLMATMATCHES ON s3ORDERDETAIL.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID INNER JOIN " &
        "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " &
        " s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN " &
        "s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND " &
        " s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN " &
        "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " &
        " s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN " &
        "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " &
        " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " &
        "WHERE     (s3ORDERDETAIL.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND (s3ORDERINFO.sACTDATE >= '" & Format(Me.dtFrom.Value, "MM/dd/yyyy") & "') AND  " &
        "(s3ORDERINFO.sACTDATE <= '" & Format(Me.dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & cnstLIVEORDER & ") AND (s3ORDERS.ORDPROGRESS >= " & cnstAMENDOVER & ") AND  " &
        "(s3STOCKSUPPS.sDEFAULT = 1) ORDER BY s3COLOURS.cNAME"

        ' Only SQLNew is opened. It returns one row per colour, supplier and costing combination
        ' for live orders in the date range that use the default supplier. Rows are ordered by
        ' myORD descending, then colour name and supplier code, where myORD counts order detail
        ' rows with the same sCARCASS. Dates go into the text as MM/dd/yyyy.
        SQLNew = "SELECT DISTINCT (SELECT COUNT(sCARCASS) FROM " & _
   " s3ORDERDETAIL INNER JOIN s3ORDERINFO on" & _
   " s3ORDERDETAIL.sORDERID= s3ORDERINFO.sORDERID where " & _
   " sCARCASS=a.sCARCASS AND (a.sLENGTH > 0) And (s3STOCKTYPES.sTYPECODE = 14) And (s3ORDERINFO.sACTDATE >= '" & Format(Me.dtFrom.Value, "MM/dd/yyyy") & "')" & _
   " AND (s3ORDERINFO.sACTDATE <= '" & Format(Me.dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & cnstLIVEORDER & ") AND  (s3ORDERS.ORDPROGRESS >= " & cnstAMENDOVER & ")" & _
   " AND (s3STOCKSUPPS.sDEFAULT = 1)) as myORD," & _
   " s3STOCKSTRUCTURE.sZ,  s3COLOURS.cNAME, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE," & _
   " s3STOCKSUPPLIERS.SYSID, s3STOCKSUPPLIERS.sSUPPLIERID, s3STOCKSUPPLIERS.sSUPPDESC," & _
   " s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKRANGECOSTING.SYSID AS RANGECOSTID" & _
  " FROM s3ORDERDETAIL a  INNER JOIN s3ORDERINFO ON a.sORDERID = s3ORDERINFO.sORDERID INNER JOIN s3STOCKDESCRIPTION" & _
  " ON a.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID" & _
  " INNER JOIN s3COLOURS ON a.sCARCASS = s3COLOURS.SYSID INNER JOIN s3ORDERS ON a.sORDERID = s3ORDERS.SYSID" & _
  " INNER JOIN s3STOCKCOLMATMATCHES ON a.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID INNER JOIN s3STOCKSTRUCTURE" & _
  " ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND  s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE" & _
  " INNER JOIN s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND  a.sRANGE = s3STOCKRANGECOSTING.sRANGEID" & _
  " INNER JOIN s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND  s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID" & _
  " INNER JOIN s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND          s3STOCKRANGECOSTING.SYSID = " & _
       "s3STOCKSUPPLIERS.sRANGECOSTID " & _
  "WHERE     (a.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND (s3ORDERINFO.sACTDATE >= '" & Format(Me.dtFrom.Value, "MM/dd/yyyy") & "') AND  " & _
       "(s3ORDERINFO.sACTDATE <= '" & Format(Me.dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & cnstLIVEORDER & ") AND (s3ORDERS.ORDPROGRESS >= " & cnstAMENDOVER & ") AND " & _
     "                       (s3STOCKSUPPS.sDEFAULT = 1) ORDER BY myORD DESC,cNAME, s3STOCKSUPPLIERS.sSUPPCODE"

        Dim rst As New ADODB.Recordset
        rst.ActiveConnection = myDad.myConnection
        Dim myTotOffCut As Double = 0
        Dim myWasteQty As Double = 0
        Dim myAddOff As Double = 0
        Try
            rst.Open(SQLNew)
            ' An empty recordset makes MoveFirst throw; that is swallowed, and the EOF loop below
            ' then does nothing.
            Try
                rst.MoveFirst()
            Catch
            End Try
            lvTopList.Items.Clear()
            Do While Not rst.EOF
                Dim pcount As Integer = 0
                ' Lists whose name equals sZ followed by sSUPPCODE belong to this row; pcount
                ' counts them.
                For Each myCont As ListBox In Me.flpanel1.Controls.Find(rst.Fields("sZ").Value.ToString & rst.Fields("sSUPPCODE").Value.ToString, True)
                    Dim cCopy As Double = 0
                    Dim cWaste As Double = 0
                    Dim ccSo As String = ""
                    For ft = 0 To myCont.Items.Count - 1
                        ' Only piece lines qualify. "Off Cut:" has a colon but starts with "Off", and
                        ' the blank, "Discard" and "Add to Stock" lines have no colon.
                        If InStr(CStr(myCont.Items(ft)), ":") > 0 _
                        And Mid(CStr(myCont.Items(ft)), 1, 3) <> "Off" Then
                            ' Takes the text between "SO" and "|", trimmed. For "500.00 :A SO77
                            ' | k", "SO" is at 11 and "|" at 20, so Mid starts at 13 for 6
                            ' characters and gives "77". The numbers are joined with commas.
                            ccSo = ccSo & Trim(Mid(CStr(myCont.Items(ft)), InStr(CStr(myCont.Items(ft)), "SO") + 2, InStr(CStr(myCont.Items(ft)), "|") - (InStr(CStr(myCont.Items(ft)), "SO") + 3))) & ","
                            ' Here the length is cut at " :" rather than ":"; both give the same
                            ' number for piece lines.
                            cWaste += CDbl(Mid(CStr(myCont.Items(ft)), 1, InStr(CStr(myCont.Items(ft)), " :") - 1))
                        End If
                    Next
                    If ccSo.Length > 0 Then
                        ' Drops the trailing comma before the list of order numbers goes to
                        ' GetEarlyDate and GetOrderType.
                        ccSo = Mid(ccSo, 1, ccSo.Length - 1)
                        Dim myeEarly = GetEarlyDate(ccSo)
                        Dim myType = GetOrderType(ccSo)
                        Dim myPan As Panel = CType(myCont.Parent, Panel)
                        ' Find returns an array, and (0) is the L2 label made with this list; a
                        ' panel without one would throw and land in the Catch below.
                        myPan.Controls.Find("L2", True)(0).Text = myeEarly & " - " & myType
                        If myType = "NORMAL" Then
                            myPan.Controls.Find("L2", True)(0).BackColor = Color.Honeydew
                        Else
                            myPan.Controls.Find("L2", True)(0).BackColor = Color.MistyRose
                        End If
                    End If
                    ' The off cut is the usable length minus all pieces on it, so 2980 with 2000
                    ' and 980 on it gives 0.00.
                    cCopy = countOff - cWaste
                    myTotOffCut += cCopy
                    myCont.Items.Add(" ")
                    myCont.Items.Add("Off Cut: " & Format(cCopy, "0.00").ToString)
                    ' Off cuts below the keep threshold count as waste and the rest are reused.
                    ' With tbKeep at 300, an off cut of 450 goes to stock and one of 120 is
                    ' discarded.
                    If cCopy < CDbl(tbKeep.Text) Then
                        myCont.Items.Add("Discard")
                        myWasteQty += cCopy
                    Else
                        myAddOff += cCopy
                        ' Each reused off cut gets a new number from GetNewSeed, written after
                        ' "|".
                        myCont.Items.Add("Add to Stock                    |" & GetNewSeed(myDad).ToString)
                    End If
                    pcount += 1
                Next
                If pcount > 0 Then
                    ' Summary row: the count of lengths, colour, supplier code, a blank column,
                    ' sZ, the supplier ids and description, unit cost, count times cost, and the
                    ' range costing id. Null costs go through FixNullDbl.
                    Dim lvit As New ListViewItem(pcount.ToString)
                    lvit.SubItems.Add(rst.Fields("cNAME").Value.ToString)
                    lvit.SubItems.Add(rst.Fields("sSUPPCODE").Value.ToString)
                    lvit.SubItems.Add("")
                    lvit.SubItems.Add(rst.Fields("sZ").Value.ToString)
                    lvit.SubItems.Add(rst.Fields("SYSID").Value.ToString)
                    lvit.SubItems.Add(rst.Fields("sSUPPLIERID").Value.ToString)
                    lvit.SubItems.Add(rst.Fields("sSUPPDESC").Value.ToString)
                    lvit.SubItems.Add(FixNullDbl(rst.Fields("sRETAILCOST").Value).ToString)
                    lvit.SubItems.Add(CStr(pcount * FixNullDbl(rst.Fields("sRETAILCOST").Value))).ToString()
                    lvit.SubItems.Add(rst.Fields("RANGECOSTID").Value.ToString)
                    Me.lvTopList.Items.Add(lvit)
                End If
                rst.MoveNext()
            Loop
            rst.Close()
        Catch
            ' Any failure in the query or the pass lands here: the recordset is closed if still
            ' open and a message is shown. The totals below are still written from whatever was
            ' summed so far.
            If rst.State = CInt(ObjectStateEnum.adStateOpen) Then rst.Close()
            cMsgBoxOK("OK", "Error Contact support quote 0X9243573346", "Error Populating List", True, True)
        End Try

        ' Both ratios are against the total piece length, so 4000 of pieces, 500 of off cut and
        ' 200 discarded give 12.5% and 5.0%. With no rows, myTotLine is 0, and Double division
        ' gives NaN or infinity instead of throwing.
        Dim myStockPer As Double = myTotOffCut / myTotLine
        Dim myNetPerc As Double = myWasteQty / myTotLine
        tbTotOff.Text = Format(myTotOffCut, "0.00").ToString
        tbTotWaste.Text = Format(myWasteQty, "0.00").ToString
        tbTotReuse.Text = Format(myAddOff, "0.00").ToString
        tbWastePerc.Text = Format(myStockPer, "0.0%").ToString
        tbNetWaste.Text = Format(myNetPerc, "0.0%").ToString

    End Sub

    ''' <summary>
    ''' Runs a full recompute: ComputeStock, then the packing in ComputeNew, then RefreshOffCuts.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCompute.Click
        ' Old lists must go first, or Find would match lists from the previous run.
        ' Only the panels a run made are disposed; the designer's barcodes and label stay.
        For Each old As Panel In Me.flpanel1.Controls.OfType(Of Panel)().ToList()
            old.Dispose()
        Next
        ' Clear then detaches whatever is left in the panel without disposing it.
        Me.flpanel1.Controls.Clear()
        ComputeStock()
        ComputeNew()
        RefreshOffCuts()
    End Sub
    Private Sub frmWorktops_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Skin is applied again each time the form becomes active.
        Skin(Me)
    End Sub

    Private Sub frmWorktops_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each cleanup step has its own Try, so a failure in one, such as CLng on a non-numeric
        ' Tag, does not skip the other.
        Try
            myMum.bmyWtops1 = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Public entry point that only refreshes the off cuts; it does not recompute the layout.
    ''' </summary>
    Public Sub frmStart()
        RefreshOffCuts()
    End Sub

End Class
