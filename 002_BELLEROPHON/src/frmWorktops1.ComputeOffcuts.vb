' Lays out the offcuts recorded for one worktop batch as panels and fits that batch's worktop
' pieces into them. The batch's used offcuts are read in a single ADODB query, and each row
' becomes a panel holding two labels and a ListBox. Pieces listed in lvDataOff are then matched to
' a ListBox by name, choosing the tightest fit. Finally each ListBox's remaining length is
' totalled and labelled Discard or Add to Stock, and panels that received nothing are disposed.
' All of this runs inside one Try with an empty Catch, so any failure stops the work silently.
Imports ADODB
Imports ADODB.DataTypeEnum

Partial Public Class frmWorktops1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The four stages depend on each other in order: panels must exist before pieces are fitted,
    ''' and fitting must finish before the remaining lengths are totalled.
    ''' </summary>
    Private Sub ComputeOFF(ByVal myBatchNo As String)
        Dim OCS As Double
        Dim LL As Double
        Dim OUT As Double
        Dim TotOFFLen As Double
        Dim Waste As Double
        Dim FLCtrl As Object
        Dim ctrl As Object

        Dim ExtractOff As Double
        Dim rs As Recordset
        Dim cmd As Command
        Dim SQLString As String
        Dim Totaloff As Double
        Dim DiscardOff As Double
        Dim ercode As String
        Dim NO As Short

        OCS = 0
        LL = 0
        TotOFFLen = 0

        ' Returns only used offcuts of stock type code 14 that have a default supplier under the
        ' 'NOT REQUIRED' range. Each offcut's batch is taken from its first s3WORKTOPBATCH row,
        ' which must equal the parameter. Rows are sorted by colour name and then longest first,
        ' so panels appear in that order.
        SQLString = "SELECT s3COLOURS.cCOLOR,s3WORKOFFCUTS.*,s3STOCKSTRUCTURE.sZ, s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME, " & _
                    "s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE, " & _
                    " s3STOCKSUPPLIERS.sSUPPLIERID, s3STOCKSUPPLIERS.sSUPPDESC, s3STOCKSUPPLIERS.sRETAILCOST, " & _
                    " s3STOCKRANGECOSTING.SYSID AS RANGECOSTID " & _
                    "FROM s3WORKOFFCUTS INNER JOIN s3STOCKDESCRIPTION ON s3WORKOFFCUTS.PART = s3STOCKDESCRIPTION.sSTOCKID " & _
                    "INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN " & _
                    "s3COLOURS ON s3WORKOFFCUTS.COLOUR = s3COLOURS.SYSID INNER JOIN " & _
                    "s3STOCKCOLMATMATCHES ON s3WORKOFFCUTS.COLOUR = s3STOCKCOLMATMATCHES.cCOLOURID INNER JOIN " & _
                    "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
                    " s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN " & _
                    "s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND " & _
                    " (SELECT SYSID from s3RANGES WHERE rRANGENAME='NOT REQUIRED') = s3STOCKRANGECOSTING.sRANGEID INNER JOIN " & _
                    "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
                    " s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN " & _
                    "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
                    " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                    "WHERE (s3STOCKTYPES.sTYPECODE = 14) AND (s3STOCKSUPPS.sDEFAULT = 1) AND (s3WORKOFFCUTS.USED='TRUE') " & _
                    "AND ((SELECT TOP (1) wBATCH FROM s3WORKTOPBATCH AS s3WORKTOPBATCH_1 WHERE (wOFF = s3WORKOFFCUTS.SYSID)) = ?) " & _
                    "ORDER BY s3COLOURS.cNAME, s3WORKOFFCUTS.LENGTH DESC"

        cmd = New Command
        cmd.ActiveConnection = myDad.myConnection
        cmd.CommandText = SQLString
        ' A Nothing batch number is sent as an empty string, and the parameter size is kept at
        ' least 1 so an empty value still gets a valid size.
        cmd.Parameters.Append(cmd.CreateParameter("BatchNo", adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(myBatchNo)), If(myBatchNo, "")))
        rs = New Recordset
        Try
            rs.Open(cmd)
            ' On an empty recordset MoveFirst throws, which jumps to the empty Catch, so no panels
            ' are built.
            rs.MoveFirst()
            NO = 0
            Do While Not rs.EOF

                ' Rows returned by the query are filtered again through IsForBatch before a panel
                ' is built.
                If IsForBatch(rs.Fields("SYSID").Value.ToString, myBatchNo) = True Then
                    'Create bigger flowLayout Container Control
                    Dim ContainerPanel As New Panel
                    Dim OffCutControl As New ListBox
                    Dim mytag As myBox = New myBox()
                    ' The counter keeps panel names unique, which matters because panels are later
                    ' found and disposed by name.
                    ContainerPanel.Name = "PO" & rs.Fields("sZ").Value.ToString & rs.Fields("sSUPPCODE").Value.ToString & NO.ToString
                    NO += 1
                    OffCutControl.BorderStyle = BorderStyle.FixedSingle
                    mytag.myCol = rs.Fields("COLOUR").Value
                    mytag.myProd = rs.Fields("PART").Value
                    ' The usable length is the offcut length minus the waste allowance in tbWaste.
                    ' For example, 1000 with a waste of 10 leaves 990.
                    mytag.myLen = rs.Fields("LENGTH").Value - CDbl(tbWaste.Text)
                    OffCutControl.Tag = mytag
                    OffCutControl.ContextMenuStrip = cmWorktop
                    OffCutControl.SelectionMode = SelectionMode.None
                    AddHandler OffCutControl.MouseDown, AddressOf myListRightClick
                    'Assign Background and ForeColor of OffControl
                    Try
                        ' cCOLOR is read as an ARGB integer. If the conversion fails, the ListBox
                        ' keeps its default colour.
                        OffCutControl.BackColor = Color.FromArgb(rs.Fields("cCOLOR").Value)
                    Catch ex As Exception

                    End Try

                    ' GetBrightness runs from 0 to 1, so only very dark backgrounds get white
                    ' text.
                    If OffCutControl.BackColor.GetBrightness > 0.25 Then
                        OffCutControl.ForeColor = Color.Black
                    Else
                        OffCutControl.ForeColor = Color.White
                    End If
                    ' This name has no counter, so offcuts sharing the same sZ and supplier code
                    ' get identical ListBox names. The fitting stage relies on this to find all of
                    ' them at once.
                    OffCutControl.Name = "O" & rs.Fields("sZ").Value.ToString() & rs.Fields("sSUPPCODE").Value.ToString
                    OffCutControl.Font = New Font(lvDataOff.Font, FontStyle.Bold)
                    'Label part of ContainerPanel
                    Dim FLLabel As New Label
                    FLLabel.Font = New Font(lFontSmall.Font, FontStyle.Bold)
                    FLLabel.Text = "Offcut No. " & rs.Fields("SYSID").Value.ToString & "  " & rs.Fields("cNAME").Value.ToString
                    FLLabel.Dock = DockStyle.Top
                    FLLabel.Name = "LL"
                    FLLabel.BorderStyle = BorderStyle.FixedSingle
                    FLLabel.BackColor = Color.White
                    FLLabel.AutoSize = False
                    FLLabel.Height = 30
                    'Label 2 part of ContainerPanel
                    Dim FLLabel2 As New Label
                    ' L2 starts with placeholder text, which the totalling stage replaces once job
                    ' codes are known.
                    FLLabel2.Font = New Font(lFontSmall.Font.FontFamily, LabSize, FontStyle.Bold, GraphicsUnit.Point)
                    FLLabel2.Text = "TESTETSTTEST OFF"
                    FLLabel2.Dock = DockStyle.Top
                    FLLabel2.Name = "L2"
                    FLLabel2.BorderStyle = BorderStyle.FixedSingle
                    FLLabel2.AutoSize = False
                    FLLabel2.Height = 14
                    FLLabel2.BackColor = Color.White

                    'Adding the two labels to the FlowLayoutContainer
                    'Message-- Be carefull of the order
                    'Orders here : TOP  ---> DOWN
                    OffCutControl.Dock = DockStyle.Fill
                    ContainerPanel.Controls.Add(FLLabel)
                    ContainerPanel.Controls.Add(OffCutControl)
                    ContainerPanel.Controls.Add(FLLabel2)
                    OffCutControl.SendToBack()
                    ContainerPanel.Width = 140
                    ContainerPanel.Height = 140
                    ' Bringing the Fill-docked ListBox to the front makes it dock last, so it
                    ' takes only the space the two top-docked labels leave.
                    OffCutControl.BringToFront()
                    flpanel1.Controls.Add(ContainerPanel)
                End If
                rs.MoveNext()
            Loop
            'Computing the amount of the offcuts for every part 
            rs.MoveFirst()
            ' The whole fitting pass is repeated once for each row of the recordset.
            While Not (rs.EOF)

                TotOFFLen = 0
                Dim ii As Integer
                For ii = 0 To lvDataOff.Items.Count - 1
                    TotOFFLen = TotOFFLen + lvDataOff.Items.Item(ii).SubItems(0).Text()
                Next
                Dim ii2 As Integer
                ii2 = 1
                For Each lItemOff As ListViewItem In lvDataOff.Items

                    ExtractOff = lItemOff.SubItems(0).Text()

                    Dim offbest As ListBox = Nothing
                    Dim minwaste As Double = 99999

                    Waste = 0
                    Dim WorktopName As String
                    ' Subitems 10 and 5 are combined to rebuild the same key that the ListBox
                    ' names were built from.
                    WorktopName = lItemOff.SubItems(10).Text + lItemOff.SubItems(5).Text
                    WorktopName = StripCodeAfterSpace(WorktopName)
                    'Print the offcuts in the respective panels
                    Dim myar() As Control = flpanel1.Controls.Find("O" & WorktopName, True)
                    Dim i As Integer
                    For i = 0 To myar.Length - 1

                        Dim myoffcutcontrol As ListBox = CType(myar(i), ListBox)
                        'Compute waste for every time
                        Dim myoff As Double = myoffcutcontrol.Tag.myLen
                        Dim existOF As Double = 0
                        Dim j As Integer
                        For j = 0 To myoffcutcontrol.Items.Count - 1

                            ' Lines of the form "length :..." count as pieces already placed.
                            ' Lines starting with "Off" are the summary lines added later and are
                            ' skipped.
                            If InStr(myoffcutcontrol.Items(j), ":", CompareMethod.Binary) > 0 And Mid(myoffcutcontrol.Items(j), 1, 3) <> "Off" Then
                                existOF = existOF + Mid(myoffcutcontrol.Items(j), 1, InStr(myoffcutcontrol.Items(j), ":", CompareMethod.Binary) - 1)
                            End If
                        Next
                        Waste = myoff - (existOF + ExtractOff)
                        ' This is a best-fit choice, picking the offcut that would be left with
                        ' the least spare length. The tiny negative tolerance lets an exact fit
                        ' through despite floating-point error. For example, with 990 available,
                        ' 600 already placed and a 390 piece, the waste is 0 and that offcut is
                        ' chosen.
                        If Waste > -0.00000001 And Waste < minwaste Then
                            offbest = myoffcutcontrol
                            minwaste = Waste
                        End If

                    Next

                    If offbest Is Nothing Then
                    Else
                        ' The line format (length, " :", subitem 8, " SO", order code, "| ", item
                        ' name) is what the totalling stage parses. A placed piece is removed from
                        ' the list, so it is not fitted twice.
                        offbest.Items.Add(Strings.Format(ExtractOff, "0.00") & " :" & lItemOff.SubItems(8).Text & " SO" & lItemOff.SubItems(2).Text & "     " & "| " & lItemOff.Name.ToString)
                        lItemOff.Remove()
                    End If
                    ii2 = ii2 + 1
                Next


                rs.MoveNext()
            End While

            Dim lstres As New ListBox
            For Each ctrl In flpanel1.Controls

                For Each FLCtrl In ctrl.Controls
                    ' Within each panel, only the ListBox has a name starting with "O"; the labels
                    ' are named LL and L2.
                    If Mid(FLCtrl.name, 1, 1) = "O" Then

                        Totaloff = FLCtrl.Tag.myLen
                        Waste = 0
                        DiscardOff = 0
                        ercode = ""
                        Dim I As Integer
                        For I = 0 To FLCtrl.Items.Count - 1
                            If InStr(FLCtrl.Items(I), ":") > 0 And Mid(FLCtrl.Items(I), 1, 3) <> "Off" Then
                                'This is the code for LIstbox testingied with workoff cut code
                                ercode &= Trim(Mid(FLCtrl.Items(I), InStr(FLCtrl.Items(I), "SO", CompareMethod.Binary) + 2, InStr(FLCtrl.Items(I), "|", CompareMethod.Binary) - (InStr(FLCtrl.Items(I), "SO", CompareMethod.Binary) + 3))) & ","

                                ' Despite its name, Waste here adds up the lengths already placed
                                ' in this offcut.
                                Waste = Waste + Mid(FLCtrl.Items(I), 1, InStr(FLCtrl.Items(I), " :", CompareMethod.Binary) - 1)
                            End If

                        Next

                        ' The trailing comma is dropped before the list is passed on. L2 turns
                        ' Honeydew for a NORMAL order type and MistyRose for any other.
                        If ercode.Length > 0 Then
                            ercode = Mid(ercode, 1, ercode.Length - 1)
                            Dim jobNo As String = GetEarlyDate(ercode)
                            Dim OrderType As String = GetOrderType(ercode)
                            Dim stw As Panel = CType(FLCtrl.parent, Panel)
                            stw.Controls.Find("L2", True)(0).Text = jobNo & " - " & OrderType
                            If OrderType = "NORMAL" Then
                                stw.Controls.Find("L2", True)(0).BackColor = Color.Honeydew
                            Else
                                stw.Controls.Find("L2", True)(0).BackColor = Color.MistyRose
                            End If
                        End If
                        ' An offcut with nothing placed in it is listed so its panel can be
                        ' disposed after the loop, which avoids changing flpanel1.Controls while
                        ' iterating over it.
                        If Waste = 0 Then
                            Dim mypanel As Panel = CType(ctrl, Panel)

                            lstres.Items.Add(mypanel.Name)

                        Else
                            ' The remainder is usable length minus placed length. For example, 990
                            ' − 700 = 290; with tbKeep set to 300 that remainder is marked
                            ' Discard.
                            OUT = Totaloff - Waste
                            FLCtrl.Items.Add(" ")
                            FLCtrl.Items.Add("Off Cut: " & Strings.Format(OUT, "0.00").ToString())
                            If OUT < tbKeep.Text Then
                                FLCtrl.Items.Add("Discard")
                                DiscardOff = OUT
                            Else
                                OCS = OCS + OUT
                                ' Only kept remainders add to the running total, and each one gets
                                ' a new number from GetNewSeed.
                                FLCtrl.Items.Add("Add to Stock                    |" & GetNewSeed(myDad).ToString())
                            End If

                        End If
                    End If
                Next
            Next
            For I As Short = 0 To lstres.Items.Count - 1
                Dim stwrem As Panel
                ' Find returns an empty array if no panel has this name, and indexing it throws
                ' into the empty Catch, which ends the method.
                stwrem = CType(flpanel1.Controls.Find(CType(lstres.Items(I), String), True)(0), Panel)
                If stwrem Is Nothing Then
                Else
                    stwrem.Dispose()
                End If
            Next
        Catch ex As Exception

        End Try
        ' The recordset is closed outside the Try, so it is closed even after a silent failure,
        ' but only if it actually opened.
        If (rs.State And ObjectStateEnum.adStateOpen) = ObjectStateEnum.adStateOpen Then rs.Close()
    End Sub
End Class
