' Lays out unused worktop offcuts from the stock tables as one coloured panel per offcut, and
' assigns the lengths listed in lvData to them by best fit. ComputeStock first reads the offcut
' query and builds a Panel for each row, holding a header label, a ListBox tagged with a myBox of
' colour, part and usable length, and a status label, all placed in flpanel1. It then matches each
' lvData row to the ListBoxes whose name carries the same code pair, appending an allocation line
' and removing the matched row from lvData. A final pass parses those lines to total the used
' length, label each panel and either dispose of empty panels or report the leftover off cut. The
' ListBox item text is the only state the passes share, so its line formats must stay in step with
' the parsing code.
Imports IDAutomation.LinearBarCode
Imports ADODB

Partial Public Class frmWorktops
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub ComputeStock()


        Dim builder As String
        Dim mysql As String
        ' Running total of the off cut lengths routed to "Add to Stock"; lengths below tbKeep are
        ' not counted.
        Dim discount As Double = 0
        Dim rec As ADODB.Recordset
        Dim baglen As Double = 0
        Dim offlen As Double = 0
        Dim tlen As Double
        Dim keeplen As Double
        Dim foundit As System.Windows.Forms.ListBox
        Dim listpanel As System.Windows.Forms.Panel
        Dim bestdiff As Double
        Dim offc As Double
        Dim endstock As Double
        Dim y As Integer
        Dim ordertyp As String
        Dim midpoint As String


        ' Selects offcuts not yet used, of stock type code 14, priced through the default supplier
        ' of the 'NOT REQUIRED' range costing, sorted by colour name and then longest first.
        mysql = "SELECT s3COLOURS.cCOLOR,s3WORKOFFCUTS.*,s3STOCKSTRUCTURE.sZ, s3STOCKDESCRIPTION.sOURCODE, " & _
                            "s3COLOURS.cNAME, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE, " & _
                            " s3STOCKSUPPLIERS.sSUPPLIERID, s3STOCKSUPPLIERS.sSUPPDESC, s3STOCKSUPPLIERS.sRETAILCOST, " & _
                            " s3STOCKRANGECOSTING.SYSID AS RANGECOSTID FROM s3WORKOFFCUTS INNER JOIN " & _
                            "s3STOCKDESCRIPTION ON s3WORKOFFCUTS.PART = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                            "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN " & _
                            "s3COLOURS ON s3WORKOFFCUTS.COLOUR = s3COLOURS.SYSID INNER JOIN " & _
                            "s3STOCKCOLMATMATCHES ON s3WORKOFFCUTS.COLOUR = s3STOCKCOLMATMATCHES.cCOLOURID INNER JOIN " & _
                            "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND  " & _
                            "s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN " & _
                            "s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND  " & _
                            "(SELECT SYSID from s3RANGES WHERE rRANGENAME='NOT REQUIRED') = s3STOCKRANGECOSTING.sRANGEID INNER JOIN " & _
                            "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND  " & _
                            "s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN " & _
                            "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND  " & _
                            "s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                            "WHERE (s3STOCKTYPES.sTYPECODE = 14) AND (s3STOCKSUPPS.sDEFAULT = 1) AND (s3WORKOFFCUTS.USED='FALSE') " & _
                            "ORDER BY s3COLOURS.cNAME, s3WORKOFFCUTS.LENGTH DESC"

        rec = New Recordset


        rec.ActiveConnection = myDad.myConnection

        Try

            Dim i As Int16
            rec.Open(mysql)
            ' On an empty result MoveFirst raises an error, which the outer Catch absorbs, so no
            ' panels are built.
            rec.MoveFirst()


            'Populate form with all pieces of stock
            ' Put this stock in a pane
            ' with all other matches for that colour stock

            i = 0
            While rec.EOF = False

                Dim apanel As New Panel
                Dim alist As New ListBox


                Dim myPart As New myBox

                ' The counter keeps panel names unique, because several offcuts can share the same
                ' code pair.
                apanel.Name = "PO" & rec.Fields("sOURCODE").Value.ToString & rec.Fields("sSUPPCODE").Value.ToString & i.ToString
                i += 1
                alist.BorderStyle = BorderStyle.FixedSingle
                myPart.myCol = rec.Fields("COLOUR").Value
                myPart.myProd = rec.Fields("PART").Value
                ' Usable length is the stored length minus the waste allowance, e.g. 3000 with
                ' tbWaste 5 gives 2995.
                myPart.myLen = rec.Fields("LENGTH").Value - CDbl(tbWaste.Text)

                alist.Tag = myPart
                alist.ContextMenuStrip = cmWorktop
                alist.SelectionMode = SelectionMode.None
                AddHandler alist.MouseDown, AddressOf myListRightClick
                Try
                    ' cCOLOR is read as an ARGB integer; if the conversion fails, the ListBox
                    ' keeps its default back colour.
                    alist.BackColor = System.Drawing.Color.FromArgb(rec.Fields("cCOLOR").Value)
                Catch ex As Exception

                End Try

                Dim acc As Color = alist.BackColor

                ' Picks a readable text colour: a light fill above 0.25 brightness gets black
                ' text, and a dark one gets white.
                If acc.GetBrightness > 0.25 Then alist.ForeColor = Color.Black Else alist.ForeColor = Color.White

                ' Unlike the panel name, this name is deliberately not unique, so that Find later
                ' returns every offcut of one code pair.
                alist.Name = "O" & rec.Fields("sOURCODE").Value.ToString & rec.Fields("sSUPPCODE").Value.ToString
                alist.Font = New Font(lvData.Font, FontStyle.Bold)


                Dim LL As New Label

                LL.Font = New Font(lFontSmall.Font, FontStyle.Bold)
                LL.Text = "Offcut No. " & rec.Fields("SYSID").Value.ToString() & "  " & rec.Fields("cNAME").Value.ToString

                LL.Dock = DockStyle.Top

                LL.Name = "LL"
                LL.AutoSize = False
                LL.Height = 30
                LL.BackColor = Color.White

                LL.BorderStyle = BorderStyle.FixedSingle


                alist.Dock = DockStyle.Fill
                Dim Al As New Label
                Al.Font = New Font(lFontSmall.Font.FontFamily, LabSize, FontStyle.Bold, GraphicsUnit.Point)
                ' Placeholder text; the last pass replaces it with date and order type once the
                ' panel has allocations.
                Al.Text = "TESTETSTTEST"
                Al.Dock = DockStyle.Top
                Al.Name = "L2"
                Al.BorderStyle = BorderStyle.FixedSingle


                Al.AutoSize = False
                Al.BackColor = Color.White
                Al.Height = 14
                apanel.Controls.Add(LL)
                apanel.Controls.Add(alist)

                apanel.Controls.Add(Al)


                ' Docked controls lay out in reverse z-order, so bringing the Fill list to the
                ' front makes it take the space left by the two Top labels.
                alist.SendToBack()

                apanel.Width = 140
                apanel.Height = 140


                alist.BringToFront()

                flpanel1.Controls.Add(apanel)

                rec.MoveNext()
            End While
            ' Rewinds so the matching pass below runs once for each offcut row, each time over
            ' whatever lvData rows are still unmatched.
            rec.MoveFirst()


            ' now match all of the pieces of stock

            While rec.EOF = False

                ' This total is overwritten for each row in the loop below, which uses the row's
                ' own length.
                baglen = 0
                For y = 0 To lvData.Items.Count - 1
                    baglen += CDbl(lvData.Items(y).SubItems(0).Text)
                Next

                Dim qty As Integer = 1

                For Each llitm As ListViewItem In lvData.Items

                    baglen = CDbl(llitm.SubItems(0).Text)

                    foundit = Nothing
                    ' Starts above any real leftover, so the first offcut that fits becomes the
                    ' best one.
                    bestdiff = 99999
                    keeplen = 0
                    ' now match this code



                    For Each fff As ListBox In flpanel1.Controls.Find("O" & llitm.SubItems(4).Text & llitm.SubItems(5).Text, True)

                        ' found a match


                        tlen = CDbl(fff.Tag.myLen)
                        ' Sums the lengths already allocated to this offcut, i.e. the number
                        ' before ":" on each line, skipping "Off Cut:" lines, which also contain a
                        ' colon.
                        offlen = 0



                        For y = 0 To fff.Items.Count - 1
                            If InStr(fff.Items(y), ":") > 0 And Mid(fff.Items(y), 1, 3) <> "Off" Then
                                offlen += CDbl(Mid(fff.Items(y), 1, InStr(fff.Items(y), ":") - 1))
                            End If
                        Next

                        ' Leftover after adding this row: with 2995 usable, 1200 already allocated
                        ' and a 1500 row, it is 295. The smallest non-negative leftover wins, with
                        ' a tiny tolerance for rounding.
                        keeplen = tlen - (offlen + baglen)
                        If keeplen > -0.00000001 And keeplen < bestdiff Then
                            foundit = fff
                            bestdiff = keeplen
                        End If

                    Next

                    If foundit IsNot Nothing Then
                        ' Line format "length :sub8 SOsub2     | name"; the end-of-stock pass
                        ' relies on the " :", "SO" and "|" markers.
                        foundit.Items.Add(Format(baglen, "0.00") & " :" & llitm.SubItems(8).Text & " SO" & llitm.SubItems(2).Text & "     | " & llitm.Name.ToString)
                        llitm.Remove()
                    End If

                    qty += 1

                Next

                rec.MoveNext()

            End While


            ' Collects panel names to dispose after the loop, because disposing inside it would
            ' change flpanel1.Controls while it is being enumerated.
            Dim dellist As New ListBox

            ' populate end of stock



            For Each pane As Object In flpanel1.Controls

                For Each lIST As Object In pane.Controls

                    ' Only the ListBox names start with "O"; the labels are named "LL" and "L2".
                    If Mid(lIST.name, 1, 1) = "O" Then
                        ' Handle offcut here


                        tlen = CDbl(lIST.Tag.myLen)

                        offc = 0
                        endstock = 0
                        builder = ""
                        For y = 0 To lIST.Items.Count - 1


                            If InStr(lIST.Items(y), ":") > 0 And Mid(lIST.Items(y), 1, 3) <> "Off" Then
                                ' Takes the text between "SO" and "|", trimmed, so "SO1234     |
                                ' x" gives "1234", and builds a comma list of order numbers.
                                builder = builder & Trim(Mid(lIST.Items(y), InStr(lIST.Items(y), "SO") + 2, InStr(lIST.Items(y), "|") - (InStr(lIST.Items(y), "SO") + 3))) & ","
                                ' The number before " :" is converted implicitly from text and
                                ' added to the total length allocated.
                                endstock += Mid(lIST.Items(y), 1, InStr(lIST.Items(y), " :") - 1)

                            End If

                        Next

                        If builder.Length > 0 Then

                            ' Drops the trailing comma before the list is passed on.
                            builder = Mid(builder, 1, builder.Length - 1)

                            midpoint = GetEarlyDate(builder)

                            ordertyp = GetOrderType(builder)

                            listpanel = lIST.parent

                            listpanel.Controls.Find("L2", True)(0).Text = midpoint & " - " & ordertyp
                            ' "NORMAL" order types get a green tint on the status label, and all
                            ' others get a pink one.
                            If ordertyp = "NORMAL" Then
                                listpanel.Controls.Find("L2", True)(0).BackColor = Color.Honeydew
                            Else
                                listpanel.Controls.Find("L2", True)(0).BackColor = Color.MistyRose
                            End If
                        End If

                        ' Offcuts that received no allocation are queued for removal from the
                        ' layout.
                        If endstock = 0 Then
                            ' Take out of Bags
                            Dim fpanel As Panel
                            fpanel = pane
                            dellist.Items.Add(fpanel.Name)

                        Else
                            ' Remaining length, e.g. 2995 usable minus 2700 allocated leaves 295.
                            offc = tlen - endstock
                            lIST.Items.Add(" ")
                            lIST.Items.Add("Off Cut: " & Format(offc, "0.00").ToString)

                            ' Off cuts shorter than the keep threshold in tbKeep are marked to
                            ' discard, and longer ones get a new seed number to go back into
                            ' stock.
                            If offc < (CDbl(tbKeep.Text)) Then
                                lIST.Items.Add("Discard")

                            Else

                                discount = discount + offc
                                lIST.Items.Add("Add to Stock                    |" & s3GBCode.GetNewSeed(myDad).ToString)

                            End If

                        End If


                    End If

                Next

            Next


            For dd1 As Int16 = 0 To dellist.Items.Count - 1

                Dim delPanel As System.Windows.Forms.Panel = flpanel1.Controls.Find(dellist.Items(dd1), True)(0)


                ' Find on a name that is not found yields an empty array, so the index above would
                ' throw before this check; the outer Catch then ends the clean-up.
                If delPanel Is Nothing Then Continue For
                delPanel.Dispose()

            Next

        Catch ex As Exception

        End Try


        ' Runs after the Try, so the recordset is closed even when an error was swallowed.
        If rec.State = ADODB.ObjectStateEnum.adStateOpen Then rec.Close()


    End Sub


End Class
