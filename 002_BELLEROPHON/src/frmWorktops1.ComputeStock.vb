' Builds an on-screen cutting plan that places the worktop pieces listed in lvData onto unused
' stock offcuts. ComputeStock reads the offcuts through ADODB and adds one panel per offcut to
' flpanel1. Each panel holds a coloured ListBox whose Tag records the colour, the part and the
' usable length. The method then best-fits each lvData entry into the matching ListBoxes and
' removes placed entries from lvData. Finally it labels each used offcut with its orders' earliest
' date and type, appends the leftover length with a keep-or-discard decision, and disposes panels
' that received nothing.
Imports ADODB
Partial Public Class frmWorktops1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception after the recordset is created is swallowed by the outer Catch, such as a
    ''' failed query or non-numeric waste text. Panels already built stay in place.
    ''' </summary>
    Private Sub ComputeStock()
        Dim myPanel As Panel, myProdList As ListBox
        Dim d As Double = 0
        Dim w As Double = 0
        Dim OffSum As Double = 0
        Dim theOCuts As Recordset
        Dim theQRY As String
        Dim counter As Integer
        ' Selects offcuts marked USED='FALSE' of stock type code 14, costed with the default
        ' supplier under the range named NOT REQUIRED. Rows are ordered by colour name and then
        ' longest first.
        theQRY = "SELECT s3COLOURS.cCOLOR,s3WORKOFFCUTS.*," & _
         "s3STOCKSTRUCTURE.sZ, " & _
         "s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME, " & _
         "s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE, " & _
         " s3STOCKSUPPLIERS.sSUPPLIERID, s3STOCKSUPPLIERS.sSUPPDESC, s3STOCKSUPPLIERS.sRETAILCOST, " & _
         " s3STOCKRANGECOSTING.SYSID AS RANGECOSTID " & _
         "FROM s3WORKOFFCUTS INNER JOIN s3STOCKDESCRIPTION " & _
         "ON s3WORKOFFCUTS.PART = s3STOCKDESCRIPTION.sSTOCKID " & _
         "INNER JOIN s3STOCKTYPES " & _
         "ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
         "INNER JOIN s3COLOURS " & _
         "ON s3WORKOFFCUTS.COLOUR = s3COLOURS.SYSID " & _
         "INNER JOIN s3STOCKCOLMATMATCHES " & _
         "ON s3WORKOFFCUTS.COLOUR = s3STOCKCOLMATMATCHES.cCOLOURID " & _
         "INNER JOIN s3STOCKSTRUCTURE " & _
         "ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
         " s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE " & _
         "INNER JOIN s3STOCKRANGECOSTING " & _
         "ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND " & _
         " (SELECT SYSID from s3RANGES WHERE rRANGENAME='NOT REQUIRED') = s3STOCKRANGECOSTING.sRANGEID " & _
         "INNER JOIN s3STOCKSUPPS " & _
         "ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
         " s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID " & _
         "INNER JOIN s3STOCKSUPPLIERS " & _
         "ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
         " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
         "WHERE (s3STOCKTYPES.sTYPECODE = 14) AND " & _
         "(s3STOCKSUPPS.sDEFAULT = 1) AND " & _
         "(s3WORKOFFCUTS.USED='FALSE') " & _
         "ORDER BY s3COLOURS.cNAME, s3WORKOFFCUTS.LENGTH DESC"

        theOCuts = New Recordset
        theOCuts.ActiveConnection = myDad.myConnection

        Try

            theOCuts.Open(theQRY)
            theOCuts.MoveFirst()
            Dim i As Short = 0
            Do Until theOCuts.EOF

                myPanel = New Panel
                myProdList = New ListBox
                Dim bt2 As New myBox
                ' The counter makes each panel name unique. The ListBox name omits it, so all
                ' offcuts sharing sZ and supplier code get one name and Controls.Find returns them
                ' together.
                myPanel.Name = "PO" & theOCuts.Fields("sZ").Value.ToString & theOCuts.Fields("sSUPPCODE").Value.ToString & i.ToString
                i = i + 1
                myProdList.BorderStyle = BorderStyle.FixedSingle
                bt2.myCol = theOCuts.Fields("COLOUR").Value
                bt2.myProd = theOCuts.Fields("PART").Value
                ' Usable length is the recorded length less the waste allowance, e.g. 3000 with
                ' waste 10 gives 2990; fitting works against this value.
                bt2.myLen = theOCuts.Fields("LENGTH").Value - CDbl(tbWaste.Text)

                myProdList.Tag = bt2
                'end of tag assignment

                myProdList.ContextMenuStrip = cmWorktop
                myProdList.SelectionMode = SelectionMode.None
                AddHandler myProdList.MouseDown, AddressOf myListRightClick

                Try
                    ' cCOLOR is read as a packed ARGB integer; if it cannot be converted, the
                    ' default background stays.
                    myProdList.BackColor = Color.FromArgb(theOCuts.Fields("cCOLOR").Value)
                Catch exi As Exception

                End Try



                Dim bitcnew As Color
                bitcnew = myProdList.BackColor
                ' Backgrounds with brightness above 0.25 get black text and darker ones get white,
                ' so the bold text stays readable.
                If bitcnew.GetBrightness > 0.25 Then
                    myProdList.ForeColor = Color.Black
                Else
                    myProdList.ForeColor = Color.White
                End If


                myProdList.Name = "O" & theOCuts.Fields("sZ").Value.ToString & theOCuts.Fields("sSUPPCODE").Value.ToString
                myProdList.Font = New Font(lvData.Font, FontStyle.Bold)

                Dim myLabel As New Label
                myLabel.Font = New Font(lFontSmall.Font, FontStyle.Bold)
                myLabel.Text = "Offcut No. " & theOCuts.Fields("SYSID").Value.ToString & "  " & theOCuts.Fields("cNAME").Value.ToString
                myLabel.Dock = DockStyle.Top

                ' The fixed names LL and L2 are how the labelling pass finds these labels inside
                ' each panel.
                myLabel.Name = "LL"
                myLabel.AutoSize = False

                myLabel.Height = 30
                myLabel.BackColor = Color.White

                myLabel.BorderStyle = BorderStyle.FixedSingle

                myProdList.Dock = DockStyle.Fill
                Dim myDateLabel As New Label
                myDateLabel.Font = New Font(lFontSmall.Font.FontFamily, LabSize, FontStyle.Bold, GraphicsUnit.Point)
                ' Placeholder text, replaced with the date and order type once the offcut receives
                ' pieces.
                myDateLabel.Text = "TESTETSTTEST"
                myDateLabel.Dock = DockStyle.Top
                myDateLabel.Name = "L2"
                myDateLabel.BorderStyle = BorderStyle.FixedSingle
                myDateLabel.AutoSize = False
                myDateLabel.BackColor = Color.White
                myDateLabel.Height = 14
                myPanel.Controls.Add(myLabel)
                myPanel.Controls.Add(myProdList)
                myPanel.Controls.Add(myDateLabel)

                ' Docked controls are laid out from back to front. Bringing the Fill ListBox to
                ' the front lets both Top labels claim their space first, and the list takes the
                ' rest.
                myProdList.SendToBack()
                myPanel.Width = 140
                myPanel.Height = 140
                myProdList.BringToFront()

                flpanel1.Controls.Add(myPanel)
                theOCuts.MoveNext()
            Loop

            'end of iterating through offcuts


            theOCuts.MoveFirst()

            ' The whole fitting pass repeats once per offcut row. Placed pieces are removed from
            ' lvData, so later passes only retry the leftovers.
            Do Until theOCuts.EOF
                Dim sum As Double = 0
                For counter = 0 To lvData.Items.Count - 1
                    sum = sum + CDbl(lvData.Items(counter).SubItems.Item(0).Text)
                Next
                Dim itemNo As Integer = 1
                For Each itm As ListViewItem In lvData.Items
                    Dim listItem As Double = CDbl(itm.SubItems.Item(0).Text)
                    Dim best As ListBox = Nothing
                    Dim bestDiff As Double = 99999
                    Dim diff As Double = 0
                    ' The target ListBox name comes from two subitems cut at the first space, so
                    ' only offcuts with that code are candidates.
                    Dim Cname As String = itm.SubItems(10).Text & itm.SubItems(5).Text
                    Cname = StripCodeAfterSpace(Cname)
                    For Each ctl As ListBox In _
                            flpanel1.Controls.Find("O" & Cname, True)
                        Dim castAs As Double = ctl.Tag.myLen
                        Dim filled As Double = 0
                        ' Sums the lengths already placed, each taken from before the colon of a
                        ' placement line; the Off Cut summary line is skipped by its Off prefix.
                        For cntr As Integer = 0 To ctl.Items.Count - 1
                            If InStr(ctl.Items(cntr), ":") > 0 And _
                                Mid(ctl.Items(cntr), 1, 3) <> "Off" Then
                                filled = filled + CDbl(Mid(ctl.Items(cntr), 1, InStr(ctl.Items(cntr), ":") - 1))
                            End If
                        Next

                        ' Picks the smallest non-negative leftover, with a tiny tolerance for
                        ' rounding. For a 600 piece, a 2990 offcut holding 1200 gives 1190, an
                        ' empty 900 offcut gives 300 and wins, and one holding 2500 gives -110 and
                        ' is rejected. The strict less-than keeps the first candidate on a tie.
                        diff = castAs - (filled + listItem)
                        If diff > -0.00000001 And diff < bestDiff Then
                            best = ctl
                            bestDiff = diff
                        End If
                    Next

                    ' When no offcut can take the piece, it stays in lvData for the next pass.
                    If best Is Nothing Then GoTo allFull
                    ' The placement line has the shape "612.50 :<subitem 8> SO<subitem 2>     |
                    ' <item name>". Later steps parse it by the colon, the SO marker and the bar.
                    best.Items.Add(Format(listItem, "0.00") & " :" & itm.SubItems(8).Text & " SO" & itm.SubItems(2).Text & "     | " & itm.Name.ToString)
                    itm.Remove()

allFull:
                    itemNo = itemNo + 1
                Next
                theOCuts.MoveNext()
            Loop

            Dim aListBox As New ListBox
            Dim _
            ctl3 As Object
            For Each ctl3 In flpanel1.Controls

                For Each ctl4 In ctl3.Controls
                    ' Only the ListBox name starts with O; the labels are named LL and L2.
                    If Mid(ctl4.name, 1, 1) = "O" Then

                        Dim imlen As Double = ctl4.Tag.myLen
                        Dim OffCut As Double = 0
                        Dim OffVal As Double = 0

                        Dim listObj As String = ""

                        For j As Integer = 0 To ctl4.Items.Count - 1

                            If InStr(ctl4.Items(j), ":") > 0 And Mid(ctl4.Items(j), 1, 3) <> "Off" Then
                                ' Takes the trimmed text between SO and the bar as the order
                                ' number, e.g. "SO4417     |" yields 4417, and collects the
                                ' numbers comma-separated.
                                listObj = listObj & Trim(Mid(ctl4.Items(j), InStr(ctl4.Items(j), "SO") + 2, (InStr(ctl4.Items(j), "|") - (InStr(ctl4.Items(j), "SO") + 3)))) & ","
                                OffVal = OffVal + CDbl(Mid(ctl4.Items(j), 1, InStr(ctl4.Items(j), " :") - 1))
                            End If


                        Next
                        If listObj.Length > 0 Then
                            ' Drops the trailing comma before the list goes to GetEarlyDate and
                            ' GetOrderType.
                            listObj = Mid(listObj, 1, listObj.Length - 1)
                            Dim myDT As String = GetEarlyDate(listObj)
                            Dim myType As String = GetOrderType(listObj)
                            Dim parent As Panel = ctl4.parent
                            parent.Controls.Find("L2", True)(0).Text = myDT & " - " & myType
                            ' NORMAL orders get a green-tinted date label; any other type gets a
                            ' pink one.
                            If myType = "NORMAL" Then
                                parent.Controls.Find("L2", True)(0).BackColor = Color.Honeydew
                            Else

                                parent.Controls.Find("L2", True)(0).BackColor = Color.MistyRose
                            End If
                        End If
                        ' An offcut that received nothing is only recorded here by its panel name.
                        ' It is disposed after the loops, because disposing it now would change
                        ' flpanel1.Controls while it is being enumerated.
                        If OffVal = 0 Then
                            Dim parent As Panel = ctl3
                            aListBox.Items.Add(parent.Name)
                            GoTo EndNow
                        End If

                        ' Leftover length, e.g. 2990 usable less 2400 placed leaves 590.
                        OffCut = imlen - OffVal

                        ctl4.Items.Add(" ")
                        ctl4.Items.Add("Off Cut: " & Format(OffCut, "0.00").ToString)

                        ' Leftovers shorter than the tbKeep value are marked Discard. Longer ones
                        ' are added to OffSum and tagged after the bar with a new seed from
                        ' s3GBCode.
                        If OffCut < tbKeep.Text Then
                            ctl4.Items.Add("Discard")
                        Else
                            OffSum = OffSum + OffCut
                            ctl4.Items.Add("Add to Stock                    |" & s3GBCode.GetNewSeed(myDad).ToString)

                        End If


                    End If
EndNow:
                Next
            Next
            For s As Short = 0 To aListBox.Items.Count - 1

                ' Find returns the panel by its name, which the counter made unique.
                Dim ctl5 As Panel = flpanel1.Controls.Find(CStr(aListBox.Items(s)), True)(0)
                If ctl5 Is Nothing Then GoTo safeAdd

                ctl5.Dispose()
safeAdd:
            Next


        Catch ex1 As Exception

        End Try
        ' Closes only when open, since Open itself may have failed before reaching the Catch.
        If (theOCuts.State And ObjectStateEnum.adStateOpen) <> 0 Then theOCuts.Close()
    End Sub

    ''' <summary>
    ''' Returns the text before the first space, or the whole string when it has none, e.g. "WH12
    ''' GLOSS" gives "WH12".
    ''' </summary>
    Private Function StripCodeAfterSpace(ByVal myStr As String) As String
        Dim sBeforeSpace As String = ""
        Dim iSpacePos As Short = 0
        iSpacePos = InStr(myStr, " ", CompareMethod.Text)
        If iSpacePos <> 0 Then
            sBeforeSpace = Mid(myStr, 1, iSpacePos - 1)
        Else
            sBeforeSpace = myStr
        End If
        Return sBeforeSpace
    End Function


End Class
