' Packs the worktop pieces listed in lvData into boxes (panels holding a ListBox) in flpanel1 by
' best fit against the usable length, tbLength minus tbWaste. It then reads stock and supplier
' rows from the database for the dtFrom to dtTo range and finds each row's boxes by name. For each
' box it sums the pieces, works out the off cut and marks it as discard or stock against tbKeep.
' The results go into lvTopList and the total text boxes. Boxes are linked only by name (subitems
' 4 and 5 joined, matched later by sOURCODE and sSUPPCODE joined) and by the entry text "length :x
' SOorder     | name", which the second pass parses back by the positions of " :", "SO" and "|".
' The Compute button clears flpanel1, then runs ComputeStock, ComputeNew and RefreshOffCuts in
' that order.
Partial Public Class frmWorktops
    Inherits System.Windows.Forms.Form

    Private Sub ComputeNew()
        Dim OffCut As Double
        ' The two texts are converted implicitly to Double, so a non-numeric entry in either box
        ' throws here before anything is packed. With a length of 3000 and waste of 50, each box
        ' holds 2950.
        OffCut = tbLength.Text - tbWaste.Text


        Dim IQ As Integer
        Dim myItem As ListViewItem
        Dim myList As ListBox
        Dim ItemCount As Double
        Dim RecSet As ADODB.Recordset
        Dim selectString, mainSelect As String
        Dim myTotal As Double = 0

        ' myTotal is the summed length of every piece and is the denominator for both percentages
        ' at the end.
        For l As Integer = 0 To lvData.Items.Count - 1 Step 1
            myTotal += CDbl(lvData.Items(l).SubItems(0).Text)
        Next
        IQ = 1
        For Each myItem In lvData.Items
            Dim myLength As Double
            Dim LenTotal As Double
            myLength = CDbl(myItem.SubItems(0).Text)
            Dim myTarget As ListBox = Nothing
            ' The starting value works as a ceiling: a box whose remainder is 99999 or more is
            ' never chosen.
            Dim mySmall As Double = 99999
            ' Candidate boxes are those whose name equals subitems 4 and 5 joined, so pieces only
            ' share a box when both values match.
            For Each myList In flpanel1.Controls.Find(myItem.SubItems(4).Text & myItem.SubItems(5).Text, True)
                LenTotal = 0 : ItemCount = 0
                For jlk As Integer = 0 To myList.Items.Count - 1 Step 1
                    ' Each entry begins with the length written before " :", so the text up to the
                    ' first colon is the length already used in this box.
                    ItemCount += CDbl(Mid(myList.Items(jlk), 1, (InStr(myList.Items(jlk), ":") - 1)))

                Next
                ' Best fit: the piece goes to the box that would be left with the smallest
                ' remainder. With 2950 usable, 2000 used and a 900 piece, 50 is left. A piece
                ' that exactly fills a box (remainder 0) goes in that box.
                LenTotal = OffCut - (ItemCount + myLength)
                If LenTotal >= 0 And LenTotal < mySmall Then
                    myTarget = myList
                    mySmall = LenTotal
                End If
            Next
            ' No existing box has room, so a new box is built holding this piece as its first
            ' entry.
            If myTarget Is Nothing Then
                Dim myPanel As New Panel
                Dim myCol As New ListBox
                Dim myBoxData As New myBox
                myCol.BorderStyle = BorderStyle.FixedSingle
                myCol.SelectionMode = SelectionMode.None
                myBoxData.myCol = Val(myItem.SubItems(7).Text)
                myBoxData.myProd = Val(myItem.SubItems(6).Text)
                ' The Tag carries the values from subitems 7 and 6 with the box for code that
                ' reads it later.
                myCol.Tag = myBoxData
                Try
                    ' A bad or empty colour value is swallowed, and the list keeps its default
                    ' back colour.
                    myCol.BackColor = Color.FromArgb(Val(myItem.SubItems(3).Text))
                Catch ex As Exception
                End Try
                ' Text is black on lighter colours and white on darker ones so it stays readable.
                If myCol.BackColor.GetBrightness > 0.25 Then
                    myCol.ForeColor = Color.Black
                Else
                    myCol.ForeColor = Color.White
                End If
                myCol.Name = myItem.SubItems(4).Text & myItem.SubItems(5).Text
                myCol.Font = New Font(lvData.Font, FontStyle.Bold)
                ' Entry layout is "length :subitem8 SOsubitem2     | name", and the second pass
                ' depends on it. For example, "900.00 :A SO1234     | k" later yields the length
                ' 900.00 and the order 1234.
                myCol.Items.Add(Format(myLength, "0.00") & " :" & myItem.SubItems(8).Text & " SO" & myItem.SubItems(2).Text & "     | " & myItem.Name.ToString)
                myCol.ContextMenuStrip = cmWorktop
                AddHandler myCol.MouseDown, AddressOf myListRightClick

                Dim L1 As New Label
                L1.Text = myItem.SubItems(1).Text & " " & myItem.SubItems(4).Text
                L1.Text = myItem.SubItems(1).Text & " " & myItem.SubItems(4).Text
                L1.Name = "LL"
                L1.Dock = DockStyle.Top
                L1.BorderStyle = BorderStyle.FixedSingle
                L1.BackColor = Color.White
                L1.AutoSize = False
                L1.Height = 30

                Dim L2 As New Label
                L2.Font = New Font(lFontSmall.Font.FontFamily, LabSize, FontStyle.Bold, GraphicsUnit.Point)
                L2.Text = "*Date Outside Batch*"
                L2.Dock = DockStyle.Top
                L2.Name = "L2"
                ' Named "L2" so the second pass can find it with Controls.Find and overwrite the
                ' placeholder text with the earliest date and the order type.
                L2.BorderStyle = BorderStyle.FixedSingle
                L2.AutoSize = False
                L2.Height = 14
                L2.BackColor = Color.White
                myCol.Dock = DockStyle.Fill

                myPanel.Controls.Add(L1)
                myPanel.Controls.Add(myCol)
                myPanel.Controls.Add(L2)
                myCol.SendToBack()
                myPanel.Width = 140
                myPanel.Height = 140
                ' In WinForms the control at the front of the z-order is docked last, so the Fill
                ' list takes only the space left below the two Top labels.
                myCol.BringToFront()
                flpanel1.Controls.Add(myPanel)

            Else
                myTarget.Items.Add(Format(myLength, "0.00") & " :" & myItem.SubItems(8).Text & " SO" & myItem.SubItems(2).Text & "     | " & myItem.Name.ToString)
            End If
            IQ = IQ + 1
        Next


        mainSelect = "SELECT DISTINCT s3STOCKSTRUCTURE.sz,s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME, " & _
"s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE,s3STOCKSUPPLIERS.SYSID, s3STOCKSUPPLIERS.sSUPPLIERID, s3STOCKSUPPLIERS.sSUPPDESC, " & _
"s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKRANGECOSTING.SYSID AS RANGECOSTID FROM         s3ORDERDETAIL INNER JOIN s3ORDERINFO ON " & _
"s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
"s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN " & _
"s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN s3STOCKCOLMATMATCHES ON s3ORDERDETAIL.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID INNER JOIN " & _
"s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
" s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN " & _
"s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND " & _
" s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
" s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
" s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE     " & _
"(s3ORDERDETAIL.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND " & _
"(s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND " & _
 " (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND " & _
"(s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER & ") AND " & _
"(s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & ") AND " & _
 " (s3STOCKSUPPS.sDEFAULT = 1) " & _
 "ORDER BY s3COLOURS.cNAME"


        ' Counts detail rows per carcass colour (myORD) under the same filters as the outer query:
        ' length above zero, type code 14, action date inside the picker range, live orders at or
        ' past the amend stage, and the default supplier. Rows are then sorted by that count,
        ' largest first.
        selectString = "SELECT DISTINCT (SELECT COUNT(sCARCASS) FROM " & _
" s3ORDERDETAIL INNER JOIN s3ORDERINFO on s3ORDERDETAIL.sORDERID= s3ORDERINFO.sORDERID where " & _
" sCARCASS=a.sCARCASS AND (a.sLENGTH > 0) And (s3STOCKTYPES.sTYPECODE = 14) And (s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND" & _
" (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER & ") AND " & _
" (s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & ") AND (s3STOCKSUPPS.sDEFAULT = 1)) as myORD, s3STOCKSTRUCTURE.sZ,  s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME, " & _
"s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.SYSID, s3STOCKSUPPLIERS.sSUPPLIERID, s3STOCKSUPPLIERS.sSUPPDESC, " & _
"s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKRANGECOSTING.SYSID AS RANGECOSTID FROM s3ORDERDETAIL a " & _
" INNER JOIN s3ORDERINFO ON a.sORDERID = s3ORDERINFO.sORDERID INNER JOIN s3STOCKDESCRIPTION ON a.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
"s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3COLOURS ON a.sCARCASS = s3COLOURS.SYSID INNER JOIN " & _
"s3ORDERS ON a.sORDERID = s3ORDERS.SYSID INNER JOIN s3STOCKCOLMATMATCHES ON a.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID INNER JOIN " & _
"s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
" s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN " & _
"s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND " & _
" a.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
" s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
"         s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE     " & _
"(a.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND " & _
"(s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND " & _
" (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND " & _
"(s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER & ") AND " & _
"(s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & ") AND " & _
"                       (s3STOCKSUPPS.sDEFAULT = 1) " & _
"ORDER BY myORD DESC,cNAME, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSUPPLIERS.sSUPPCODE"


        RecSet = New ADODB.Recordset
        RecSet.ActiveConnection = myDad.myConnection
        Dim myAmt As Double
        Dim discard As Double
        Dim Leftover As Double

        myAmt = 0 : discard = 0 : Leftover = 0

        Try
            RecSet.Open(selectString)
            ' On an empty result, ADO raises an error at MoveFirst, so control goes to the Catch
            ' message and lvTopList is left as it was.
            RecSet.MoveFirst()
            lvTopList.Items.Clear()
            Do Until RecSet.EOF
                Dim cnt As Integer = 0
                ' Each row finds the boxes the packing step named with the same code and supplier
                ' code joined.
                For Each myList In flpanel1.Controls.Find(RecSet.Fields.Item("sOURCODE").Value.ToString & RecSet.Fields.Item("sSUPPCODE").Value.ToString, True)
                    Dim owWidth, myDisc As Double

                    myDisc = 0 : owWidth = 0
                    Dim ARSo As String = ""

                    For jlk As Integer = 0 To myList.Items.Count - 1 Step 1
                        ' Only piece entries are read here. Blank lines, "Discard" and "Add to
                        ' Stock" have no colon, and lines starting with "Off" are the off-cut
                        ' lines.
                        If InStr(myList.Items(jlk), ":") > 0 And Mid(myList.Items(jlk), 1, 3) <> "Off" Then
                            ' Takes the text between "SO" and the "|", trimmed, and collects the
                            ' order numbers as a comma list for the date and type lookups.
                            ARSo = ARSo & Trim(Mid(myList.Items(jlk), InStr(myList.Items(jlk), "SO") + 2, InStr(myList.Items(jlk), "|") - (InStr(myList.Items(jlk), "SO") + 3))) & ","
                            owWidth += Mid(myList.Items(jlk), 1, InStr(myList.Items(jlk), " :") - 1)
                        End If

                    Next
                    If ARSo.Length > 0 Then
                        ' Drops the trailing comma, e.g. "1234,5678," becomes "1234,5678".
                        ARSo = Mid(ARSo, 1, ARSo.Length - 1)
                        Dim EarlyDate As String = GetEarlyDate(ARSo)
                        Dim OrderType As String = GetOrderType(ARSo)
                        Dim myPanel As Panel = myList.Parent
                        myPanel.Controls.Find("L2", True)(0).Text = EarlyDate & " - " & OrderType
                        If OrderType = "NORMAL" Then
                            myPanel.Controls.Find("L2", True)(0).BackColor = Color.Honeydew
                        Else
                            myPanel.Controls.Find("L2", True)(0).BackColor = Color.MistyRose
                        End If


                    End If

                    ' With 2950 usable and pieces of 2000 and 900, the off cut is 50. With tbKeep
                    ' at 300 it is discarded; an off cut of 400 would go to stock instead.
                    myDisc = OffCut - owWidth
                    myAmt = myAmt + myDisc
                    myList.Items.Add(" ")
                    myList.Items.Add("Off Cut: " & Format(myDisc, "0.00").ToString)
                    ' tbKeep.Text is converted implicitly for the comparison; an off cut equal to
                    ' tbKeep counts as stock.
                    If myDisc < tbKeep.Text Then
                        myList.Items.Add("Discard")
                        discard = discard + myDisc

                    Else


                        Leftover = Leftover + myDisc
                        ' Each kept off cut gets a new number from GetNewSeed after the "|".
                        myList.Items.Add("Add to Stock                    |" & s3GBCode.GetNewSeed(myDad).ToString)
                    End If
                    cnt = cnt + 1
                Next
                ' A row is listed only when at least one box matched it. The first column is the
                ' box count, and the cost column is that count times the retail cost (a null cost
                ' is treated through FixNullDbl).
                If cnt > 0 Then
                    myItem = New ListViewItem(cnt.ToString)
                    myItem.SubItems.Add(RecSet.Fields.Item("cNAME").Value.ToString)
                    myItem.SubItems.Add(RecSet.Fields.Item("sSUPPCODE").Value.ToString)
                    myItem.SubItems.Add(RecSet.Fields.Item("sOURCODE").Value.ToString)
                    myItem.SubItems.Add(RecSet.Fields.Item("sZ").Value.ToString)
                    myItem.SubItems.Add(RecSet.Fields.Item("SYSID").Value.ToString)
                    myItem.SubItems.Add(RecSet.Fields.Item("sSUPPLIERID").Value.ToString)
                    myItem.SubItems.Add(RecSet.Fields.Item("sSUPPDESC").Value.ToString)
                    myItem.SubItems.Add(s3GBCode.FixNullDbl(RecSet.Fields.Item("sRETAILCOST").Value).ToString)
                    myItem.SubItems.Add((cnt * CDbl(s3GBCode.FixNullDbl(RecSet.Fields.Item("sRETAILCOST").Value)))).ToString()
                    myItem.SubItems.Add(RecSet.Fields.Item("RANGECOSTID").Value.ToString)
                    lvTopList.Items.Add(myItem)
                End If

                RecSet.MoveNext()
            Loop
            RecSet.Close()
        Catch
            s3GBCode.cMsgBoxOK("OK", "Error Contact support quote 0X9243573346", "Error Populating List", True, True)

        Finally
            ' Closes the recordset on every exit, including after an error part way through the
            ' loop.
            If (RecSet.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RecSet.Close()
        End Try
        Dim perNetWaste, perWaste As Double
        ' Format "0.0%" multiplies by 100, so an off cut total of 100 over 5800 of pieces shows
        ' 1.7%. When there are no pieces, the Double division gives NaN or Infinity rather than
        ' throwing.
        perNetWaste = myAmt / myTotal
        perWaste = discard / myTotal
        tbTotOff.Text = Format(myAmt, "0.00").ToString
        tbTotWaste.Text = Format(discard, "0.00").ToString
        tbTotReuse.Text = Format(Leftover, "0.00").ToString
        ' The total off-cut ratio goes to tbWastePerc, and the discard-only ratio goes to
        ' tbNetWaste.
        tbWastePerc.Text = Format(perNetWaste, "0.0%").ToString
        tbNetWaste.Text = Format(perWaste, "0.0%").ToString
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCompute.Click
        ' Clears the old boxes, otherwise Find would also pick up boxes from the previous run. Any
        ' box already in flpanel1 with a matching name is a candidate when pieces are packed.
        ' Only the panels a run made are disposed; the designer's barcodes and label stay.
        For Each old As Panel In flpanel1.Controls.OfType(Of Panel)().ToList()
            old.Dispose()
        Next
        ' Removes the remaining controls from flpanel1 so the packing step starts with no leftover
        ' boxes.
        flpanel1.Controls.Clear()
        ComputeStock()
        ' Runs after ComputeStock, so any box with a matching name already in flpanel1 by then can
        ' take pieces; RefreshOffCuts runs last.
        ComputeNew()
        RefreshOffCuts()

    End Sub


    Private Sub frmWorktops_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The skin is applied again each time the form is activated.
        s3GBCode.Skin(Me)

    End Sub

    Private Sub frmWorktops_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Each clean-up step has its own Try, so a failure clearing the flag still lets the
        ' user-screen record be deleted.
        Try

            myMum.bmyWTops = False
        Catch
        End Try
        Try
            s3GBCode.DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch

        End Try


    End Sub
    ''' <summary>
    ''' Only refreshes the off cuts; no packing or database totals are run.
    ''' </summary>
    Public Sub frmStart()
        RefreshOffCuts()
    End Sub
End Class
