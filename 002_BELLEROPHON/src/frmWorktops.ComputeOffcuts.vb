' Allocates pending worktop pieces from the lvDataOff list onto used offcuts loaded from the
' database, then shows each offcut as a coloured tile with what is left over. A single routine
' does this in four passes: build a panel per offcut, best-fit each listed piece into a matching
' offcut, total each offcut and decide whether its remainder is kept or discarded, then drop tiles
' that received nothing. The passes share state only through the controls in flpanel1, whose names
' and list item text carry the material codes, lengths and order numbers between passes.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Partial Public Class frmWorktops
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region
    ''' <summary>
    ''' Needs myDad.myConnection to be usable and lvDataOff filled beforehand, with column 0 the
    ''' length, columns 4 and 5 the codes naming the target offcut, column 2 the order number and
    ''' column 8 a short label.
    ''' </summary>
    Private Sub ComputeOFF()
        'Take the root LENGTH and substract the dimensions of the offcut in order to obtain the remaining length.
        Dim MyRst As ADODB.Recordset, myFetchSql As String
        Dim dblQ As Double = 0
        Dim dblBK As Double = 0
        Dim dblOffsum As Double = 0
        ' Limits rows to offcuts marked USED with stock type code 14, the default supplier and the
        ' 'NOT REQUIRED' range costing. Rows are ordered by colour name and then longest first, so
        ' tiles appear grouped by colour.
        myFetchSql = "SELECT " & _
            "s3COLOURS.cCOLOR," & _
            "s3WORKOFFCUTS.*," & _
            "s3STOCKSTRUCTURE.sZ, " & _
            "s3STOCKDESCRIPTION.sOURCODE, " & _
            "s3COLOURS.cNAME, " & _
            "s3STOCKSUPPS.sSUPPID, " & _
            "s3STOCKSUPPLIERS.sSUPPCODE, " & _
            " s3STOCKSUPPLIERS.sSUPPLIERID, " & _
            "s3STOCKSUPPLIERS.sSUPPDESC, " & _
            "s3STOCKSUPPLIERS.sRETAILCOST, " & _
            " s3STOCKRANGECOSTING.SYSID AS RANGECOSTID" & _
            " FROM s3WORKOFFCUTS" & _
            " INNER JOIN s3STOCKDESCRIPTION ON s3WORKOFFCUTS.PART = s3STOCKDESCRIPTION.sSTOCKID" & _
            " INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID" & _
            " INNER JOIN s3COLOURS ON s3WORKOFFCUTS.COLOUR = s3COLOURS.SYSID" & _
            " INNER JOIN s3STOCKCOLMATMATCHES ON s3WORKOFFCUTS.COLOUR = s3STOCKCOLMATMATCHES.cCOLOURID " & _
            "INNER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
            " s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE" & _
            " INNER JOIN s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND " & _
            " (SELECT SYSID from s3RANGES WHERE rRANGENAME='NOT REQUIRED') = s3STOCKRANGECOSTING.sRANGEID" & _
            " INNER JOIN s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
            " s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID" & _
            " INNER JOIN s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
            " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID" & _
            " WHERE (s3STOCKTYPES.sTYPECODE = 14) AND (s3STOCKSUPPS.sDEFAULT = 1) AND (s3WORKOFFCUTS.USED='TRUE') ORDER BY s3COLOURS.cNAME, s3WORKOFFCUTS.LENGTH DESC"

        MyRst = New ADODB.Recordset
        With MyRst
            .ActiveConnection = myDad.myConnection
            Try
                .Open(myFetchSql)
                ' Any failure here, including MoveFirst on an empty result, is swallowed by the
                ' outer Catch, so no tiles are built and no pieces are allocated.
                .MoveFirst()
                ' Counter appended to the panel name so each panel name is unique; the removal
                ' pass later finds panels by this name.
                Dim thisRef As Short = 0
                Do While Not .EOF
                    Dim myPanel As New Panel
                    Dim hPicto As New ListBox
                    Dim [myClass] As New myBox
                    myPanel.Name = "PO" & .Fields("sOURCODE").Value.ToString & .Fields("sSUPPCODE").Value.ToString & thisRef.ToString
                    thisRef += 1
                    hPicto.BorderStyle = BorderStyle.FixedSingle


                    [myClass].myCol = .Fields("COLOUR").Value
                    [myClass].myProd = .Fields("PART").Value
                    ' Usable length is the stored length minus the waste allowance typed in
                    ' tbWaste. For example, 1200 with waste 5 gives 1195. Non-numeric waste text
                    ' throws and ends the whole routine.
                    [myClass].myLen = .Fields("LENGTH").Value - CDbl(tbWaste.Text)
                    hPicto.Tag = [myClass]
                    hPicto.ContextMenuStrip = cmWorktop
                    hPicto.SelectionMode = SelectionMode.None
                    AddHandler hPicto.MouseDown, AddressOf myListRightClick
                    Try
                        ' If the stored colour cannot be converted, the list keeps its default
                        ' back colour.
                        hPicto.BackColor = Color.FromArgb(.Fields("cCOLOR").Value)
                    Catch myExcept As Exception
                    End Try
                    With hPicto.BackColor

                        ' GetBrightness is in the range 0 to 1, so tiles brighter than 0.25 get
                        ' black text and darker ones get white.
                        If .GetBrightness > 100 / 400 Then ' 0.25
                            hPicto.ForeColor = Color.Black
                        Else
                            hPicto.ForeColor = Color.White
                        End If
                    End With

                    ' Unlike the panel, this name is shared by every offcut of the same stock and
                    ' supplier codes. The fit pass relies on that to collect all candidate offcuts
                    ' for a piece with one Find call.
                    hPicto.Name = "O" & .Fields("sOURCODE").Value.ToString & .Fields("sSUPPCODE").Value.ToString
                    hPicto.Font = New Font(lvDataOff.Font, FontStyle.Bold)
                    Dim hLabel As Label
                    hLabel = New Label
                    hLabel.Font = New Font(lFontSmall.Font, FontStyle.Bold)
                    hLabel.Text = "Offcut No. " & .Fields("SYSID").Value.ToString & "  " & .Fields("cNAME").Value.ToString
                    hLabel.Dock = DockStyle.Top
                    hLabel.Name = "LL"
                    hLabel.BorderStyle = BorderStyle.FixedSingle
                    hLabel.BackColor = Color.White
                    hLabel.AutoSize = False
                    hLabel.Height = 30
                    Dim hLabelMachine As Label
                    hLabelMachine = New Label
                    hLabelMachine.Font = New Font(lFontSmall.Font.FontFamily, LabSize, FontStyle.Bold, GraphicsUnit.Point)
                    ' Placeholder only; the totals pass overwrites it with date and order type for
                    ' offcuts that receive pieces.
                    hLabelMachine.Text = "TESTETSTTEST OFF"
                    hLabelMachine.Dock = DockStyle.Top
                    hLabelMachine.Name = "L2"
                    hLabelMachine.BorderStyle = BorderStyle.FixedSingle
                    hLabelMachine.AutoSize = False
                    hLabelMachine.Height = 14
                    hLabelMachine.BackColor = Color.White
                    hPicto.Dock = DockStyle.Fill
                    myPanel.Controls.Add(hLabel)
                    myPanel.Controls.Add(hPicto)
                    myPanel.Controls.Add(hLabelMachine)
                    hPicto.SendToBack()

                    myPanel.Width = 140
                    myPanel.Height = 140
                    ' Docked controls are laid out from the back of the z-order forward, so
                    ' bringing the Fill list to the front makes it take the space left under the
                    ' two top-docked labels.
                    hPicto.BringToFront()
                    flpanel1.Controls.Add(myPanel)
                    .MoveNext()
                Loop
                '======================================================================================================
                'Do the Rest
                '======================================================================================================
                .MoveFirst()
                ' The fit pass runs once per offcut record, and each run only sees pieces still
                ' left in lvDataOff.
                Do While Not .EOF

                    Dim idx As Double = 0
                    For clx As Integer = 0 To lvDataOff.Items.Count - 1
                        idx += lvDataOff.Items(clx).SubItems(0).Text
                    Next
                    Dim dblThisOffcutQty As Integer = 1
                    ' Each piece goes to the matching offcut whose free length would be smallest
                    ' after the cut (best fit).
                    For Each item As ListViewItem In lvDataOff.Items
                        Dim curMat As Double = item.SubItems(0).Text
                        Dim WKPic As ListBox
                        Dim BestLB As ListBox = Nothing
                        Dim BestOfail As Double = 99999
                        Dim Fail As Double = 0
                        Dim ControlName As String = "O" & item.SubItems(4).Text & item.SubItems(5).Text
                        Dim controlsx As Control() = flpanel1.Controls.Find(ControlName, True)
                        For Each myctrl In controlsx
                            WKPic = myctrl
                            Dim LenOff As Double = WKPic.Tag.myLen
                            Dim dblBF As Double = 0
                            ' Allocated lines look like "600.00 :label SO1234 | name". Only lines
                            ' with a colon that do not start with "Off" are counted, which
                            ' excludes the "Off Cut:" summary line.
                            For ix As Integer = 0 To WKPic.Items.Count - 1
                                If InStr(WKPic.Items(ix), ":") > 0 And Mid(WKPic.Items(ix), 1, 3) <> "Off" Then
                                    dblBF += Mid(WKPic.Items(ix), 1, InStr(WKPic.Items(ix), ":") - 1)
                                End If
                            Next
                            ' Remaining length after the cut. With 1195 usable, 600 already placed
                            ' and a 500 piece, Fail is 95. An offcut that would leave 20 wins over
                            ' that one.
                            Fail = LenOff - (dblBF + curMat)
                            ' The tiny negative tolerance lets an exact fit count despite
                            ' floating-point rounding.
                            If Fail > -0.00000001 And Fail < BestOfail Then
                                BestLB = WKPic
                                BestOfail = Fail
                            End If
                        Next
                        If BestLB Is Nothing Then

                        Else
                            ' The text layout here is what the totals pass parses: the length
                            ' before " :", and the order number between "SO" and "|".
                            BestLB.Items.Add(Format(curMat, "0.00") & " :" & item.SubItems(8).Text & " SO" & item.SubItems(2).Text & "     | " & item.Name.ToString)
                            item.Remove()
                        End If

                        dblThisOffcutQty += 1
                    Next
                    .MoveNext()
                Loop
                Dim myRemove As New ListBox
                For Each myPanel In flpanel1.Controls
                    For Each myBIt In myPanel.Controls
                        ' Only the offcut lists have names starting with "O"; the labels are "LL"
                        ' and "L2".
                        If Mid(myBIt.name, 1, 1) = "O" Then
                            Dim LenOff As Double = myBIt.Tag.myLen
                            Dim Ftotal As Double = 0
                            Dim Rtotal As Double = 0
                            Dim LStg As String = ""
                            For ix As Integer = 0 To myBIt.Items.Count - 1
                                If InStr(myBIt.Items(ix), ":") > 0 And Mid(myBIt.Items(ix), 1, 3) <> "Off" Then
                                    ' Extracts the order number between "SO" and "|". For "600.00
                                    ' :X SO1234     | n1", "SO" is at 11 and "|" at 22, so Mid(…,
                                    ' 13, 8) trimmed gives "1234". The numbers are joined with
                                    ' commas.
                                    LStg = LStg & Trim(Mid(myBIt.Items(ix), InStr(myBIt.Items(ix), "SO") + 2, InStr(myBIt.Items(ix), "|") _
                                                          - (InStr(myBIt.Items(ix), "SO") + 3))) & ","
                                    Rtotal = Rtotal + Mid(myBIt.Items(ix), 1, InStr(myBIt.Items(ix), " :") - 1)

                                End If
                            Next
                            If LStg.Length > 0 Then
                                LStg = Mid(LStg, 1, LStg.Length - 1)
                                ' The comma list of order numbers feeds both lookups, and the
                                ' result labels the tile: Honeydew for NORMAL orders, MistyRose
                                ' otherwise.
                                Dim EarlyDate As String = GetEarlyDate(LStg)
                                Dim OrderType As String = GetOrderType(LStg)
                                Dim myParent As Panel = myBIt.parent
                                myParent.Controls.Find("L2", True)(0).Text = EarlyDate & " - " & OrderType
                                If OrderType = "NORMAL" Then
                                    myParent.Controls.Find("L2", True)(0).BackColor = Color.Honeydew

                                Else
                                    myParent.Controls.Find("L2", True)(0).BackColor = Color.MistyRose
                                End If
                            End If
                            ' Tiles with no allocated length are only queued here; they are
                            ' disposed after the loop so flpanel1.Controls is not changed while it
                            ' is being enumerated.
                            If Rtotal = 0 Then
                                Dim pntemp As Panel = myPanel
                                myRemove.Items.Add(pntemp.Name)
                            Else
                                ' Leftover is usable length minus allocated total. For example,
                                ' 1195 − 1100 leaves 95.
                                Ftotal = LenOff - Rtotal
                                myBIt.Items.Add(" ")
                                myBIt.Items.Add("Off Cut: " & Format(Ftotal, "0.00").ToString())
                                ' A leftover below the keep threshold in tbKeep is marked Discard;
                                ' otherwise it is marked for stock with a new code from GetNewSeed
                                ' after the "|".
                                If Ftotal < tbKeep.Text Then
                                    myBIt.Items.Add("Discard")
                                Else
                                    dblOffsum += Ftotal
                                    myBIt.Items.Add("Add to Stock                    |" & s3GBCode.GetNewSeed(myDad).ToString)

                                End If

                            End If
                        End If
                    Next
                Next
                ' Uses the queued panel names, which are unique thanks to the counter, to find and
                ' dispose each empty tile.
                For q As Short = 0 To myRemove.Items.Count - 1
                    Dim tempLabel As Panel
                    tempLabel = flpanel1.Controls.Find(myRemove.Items(q), True)(0)
                    If tempLabel Is Nothing Then
                    Else
                        tempLabel.Dispose()
                    End If
                Next


            Catch myExcept As Exception
            End Try

            ' Closes the recordset whether or not the passes above threw.
            If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
        End With
    End Sub

End Class
