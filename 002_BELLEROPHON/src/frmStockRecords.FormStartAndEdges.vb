' Sets up the stock record form's access and currency labels, draws a scaled preview of the part's
' edges and grooves, and keeps eight side checkboxes in step with the s3STOCKSTRUCTURE row of the
' current stock item. FormStart runs first and applies the access check before labels and view
' mode. UpdateDrawings sizes two wood pictures from the X and Y dimension labels and lays four
' side strips around each; the checkboxes only toggle those strips' visibility. A checkbox click
' goes through UpdateEdges, which changes the screen and also writes the side's flag, type and,
' for grooves, zeroed dimensions, while GetEdges repeats only the screen part. The mouse handlers
' on the dimension labels share one saved colour field between enter and leave.
Imports System.Data.OleDb
Imports System.Math

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region " Additional Windows Form Designer generated code "

    ''' <summary>
    ''' Start-up order: the access check runs first, so for a user without access the tabs and edit
    ''' controls are already gone before the documents tab is filled, the currency labels are set
    ''' and view mode is applied.
    ''' </summary>
    Sub FormStart()
        If Not CanUserAccessNew(myDad, Me.Name, btnReadOnlyAccess.Name, myDad.UserId.ToString, False, False) Then Call HideControls()

        Call popDocsTab()
        Call SetLabels()
        Call ViewMode()

    End Sub

    ''For testing this function must be visible, otherwise leave it as Private
    Private Sub SetLabels()
        'All apart from the one in ViewRecord

        Try
            ' Puts the default currency symbol into label and column header text. The whole list
            ' sits in one Try, so the first failure, such as a list view with fewer columns than
            ' an index used here, silently skips every later label.
            rbPound.Text = s3GBCode.cnstCurrSymbol
            rbPric.Text = s3GBCode.cnstCurrSymbol

            lxm.Text = "Margin " & s3GBCode.cnstCurrSymbol & "/%:"
            Label84.Text = "Cost " & s3GBCode.cnstCurrSymbol
            ' Column indices 2, 1 and 3 must match the column order defined for these list views.
            lvColours.Columns(2).Text = "Cost " & s3GBCode.cnstCurrSymbol
            lvRanges.Columns(1).Text = "List " & s3GBCode.cnstCurrSymbol
            Label75.Text = "List Price " & s3GBCode.cnstCurrSymbol
            Label128.Text = "Ret Cost " & s3GBCode.cnstCurrSymbol
            Label130.Text = "Com Cost " & s3GBCode.cnstCurrSymbol
            lvRoutes.Columns(3).Text = "Cost " & s3GBCode.cnstCurrSymbol
            Label88.Text = "Annual Labour Cost " & s3GBCode.cnstCurrSymbol
            Label89.Text = "Annual Overheads Cost " & s3GBCode.cnstCurrSymbol
            Label92.Text = "Average Total Labour + Overhead per part " & s3GBCode.cnstCurrSymbol
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Relabels the supplier price captions and columns with the currency of the given supplier
    ''' rather than the default one.
    ''' </summary>
    Private Sub SetSupplierLabels(ByVal mySuppid As String)
        Try
            ' Two lookups: first the supplier's SYSCURRENCIES id from its s3SUPPLIERS row, then
            ' that currency's sSYMBOL from agCURRENCIES.
            Dim intCurrTemp As Long = s3GBCode.GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & mySuppid, myDad)
            Dim strSymbol As String = s3GBCode.GetText("sSYMBOL", "agCURRENCIES", "SYSCURRENCIES=" & intCurrTemp.ToString, myDad)
            ' A supplier with no currency, or a currency with no symbol, falls back to the default
            ' symbol that SetLabels uses.
            If strSymbol = "" Then strSymbol = s3GBCode.cnstCurrSymbol
            Label76.Text = "Ret Cost " & strSymbol
            Label78.Text = "Com Cost " & strSymbol
            lvSupplierPrices.Columns(2).Text = "Ret Cost " & strSymbol
            lvSupplierPrices.Columns(3).Text = "Com Cost " & strSymbol
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Read-only view of the form. The edge and groove checkboxes and side labels are disabled and
    ''' tinted MistyRose, the colour UpdateEdges gives an unselected side, and View and Edit are
    ''' disabled.
    ''' </summary>
    Private Sub HideControls()
        ' Disposing a tab page removes it from its tab control, so these three tabs stay gone for
        ' the life of the form instead of being hidden.
        tpSuppliers.Dispose()
        tpRoute.Dispose()
        tpCosting.Dispose()
        Panel7.Visible = False
        Panel6.Enabled = False
        Panel9.Visible = False
        Panel17.Visible = False

        pDetailsHide.Visible = True
        Panel10.Visible = False
        Panel18.Visible = False

        GroupBox1.Enabled = False

        btLinks.Visible = False
        btAddImage.Visible = False
        btRemoveImage.Visible = False

        cbE1.Enabled = False
        cbE2.Enabled = False
        cbE3.Enabled = False
        cbE4.Enabled = False
        cbG1.Enabled = False
        cbG2.Enabled = False
        cbG3.Enabled = False
        cbG4.Enabled = False
        lbl_EDGE_1.Enabled = False
        lbl_EDGE_1.BackColor = Color.MistyRose
        lbl_EDGE_2.Enabled = False
        lbl_EDGE_2.BackColor = Color.MistyRose
        lbl_EDGE_3.Enabled = False
        lbl_EDGE_3.BackColor = Color.MistyRose
        lbl_EDGE_4.Enabled = False
        lbl_EDGE_4.BackColor = Color.MistyRose
        lbl_GROOVE_1.Enabled = False
        lbl_GROOVE_1.BackColor = Color.MistyRose
        lbl_GROOVE_2.Enabled = False
        lbl_GROOVE_2.BackColor = Color.MistyRose
        lbl_GROOVE_3.Enabled = False
        lbl_GROOVE_3.BackColor = Color.MistyRose
        lbl_GROOVE_4.Enabled = False
        lbl_GROOVE_4.BackColor = Color.MistyRose


        btView.Enabled = False
        btEdit.Enabled = False

    End Sub

    ''' <summary>
    ''' On mouse enter, lightens a dimension label, shows image 1 and makes the text bold. The
    ''' original colour is kept in cSwapForeColour for subColorRestore, so each enter must be
    ''' followed by its leave; a second enter would store the already lightened colour.
    ''' </summary>
    Private Sub subHighlight(ByVal sender As Object, ByVal e As System.EventArgs) Handles lXdim.MouseEnter, lYDim.MouseEnter, lZDim.MouseEnter
        cSwapForeColour = sender.forecolor
        'Lighten colours of selected labels
        Dim colA As Integer
        Dim colR As Integer
        Dim colG As Integer
        Dim colB As Integer


        colA = sender.ForeColor.A
        colR = sender.ForeColor.R
        colG = sender.ForeColor.G
        colB = sender.ForeColor.B

        ' Alpha, red and blue go up by 55 and green is left alone. Example: ARGB (255, 100, 50,
        ' 220) becomes (255, 155, 50, 255) after the clamps below.
        colA = colA + 55
        colR = colR + 55
        colG = colG + 0
        colB = colB + 55

        ' Clamping keeps every channel within the 0 to 255 range Color.FromArgb accepts; without
        ' it an opaque colour's alpha of 310 would throw.
        If colA > 255 Then colA = 255
        If colR > 255 Then colR = 255
        If colG > 255 Then colG = 255
        If colB > 255 Then colB = 255
        sender.forecolor = Color.FromArgb(colA, colR, colG, colB)
        sender.ImageIndex = 1
        Call SwapLabelFont(CType(sender, Label), FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Replaces the label's font with a copy in the given style and frees the old one where that is
    ''' allowed.
    ''' </summary>
    Private Sub SwapLabelFont(ByVal lbl As Label, ByVal style As FontStyle)
        Dim oldFont As Font = lbl.Font
        lbl.Font = New Font(oldFont, style)
        ' A label with no font of its own returns its parent's Font object, so that object is left
        ' undisposed here; disposing it would break the parent and every other control sharing it.
        If lbl.Parent IsNot Nothing AndAlso oldFont IsNot lbl.Parent.Font Then oldFont.Dispose()
    End Sub

    ''' <summary>
    ''' Undoes subHighlight: restores the saved colour, clears the image index and border, and sets
    ''' the text back to regular.
    ''' </summary>
    Private Sub subColorRestore(ByVal sender As Object, ByVal e As System.EventArgs) Handles lXdim.MouseLeave, lYDim.MouseLeave, lZDim.MouseLeave
        'Restore the lightened colour of selected labels
        sender.forecolor = cSwapForeColour
        sender.BorderStyle = BorderStyle.None
        sender.imageindex = -1
        Call SwapLabelFont(CType(sender, Label), FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Scales the part's X and Y dimensions into the pbEdge and pbGroove boxes, centres a wood
    ''' picture in each, then places the four side strips on the wood's borders. Strip visibility is
    ''' left to UpdateEdges and GetEdges.
    ''' </summary>
    Private Sub UpdateDrawings()
        'Re-work drawing pictures
        Dim intWoodLeft As Integer
        Dim intWoodTop As Integer

        'Get the sizes of the groups
        Try
            Dim intEdgeBoxWd As Integer
            Dim intedgeBoxHt As Integer
            Dim intGrooveBoxWd As Integer
            Dim intGrooveBoxHt As Integer
            Dim dblRatio As Double
            Dim dblWidth As Integer
            Dim dblHeight As Integer
            Dim dblXd As Integer
            Dim dblYd As Integer
            With Me
                intEdgeBoxWd = pbEdge.Size.Width
                intedgeBoxHt = pbEdge.Size.Height

                ' The label text is converted to Integer; text that is not a number throws, and
                ' the Catch below leaves every picture where it was.
                dblXd = .lXd.Text
                dblYd = .lyd.Text
                ' The longer side fills 75% of the matching box dimension. Example: box 200 by
                ' 100, X 600, Y 300: X is larger, ratio = 200 * 0.75 / 600 = 0.25, wood 150 by 75.
                ' When X and Y are both 0 the ratio is not a number and the Integer conversion
                ' below throws into the Catch.
                If dblXd > dblYd Then
                    dblRatio = (intEdgeBoxWd * 0.75 / dblXd)
                Else
                    dblRatio = (intedgeBoxHt * 0.75 / dblYd)
                End If

                dblWidth = dblXd * dblRatio
                dblHeight = dblYd * dblRatio

                .pbEdgeWood.Width = dblWidth
                .pbEdgeWood.Height = dblHeight

                ' Centres the wood in the box. With the numbers above, Left is the box left + (100
                ' - 75) = +25, and Top is the box top + (50 - 37.5) = +12.5, which the Integer
                ' conversion rounds to even, giving +12.
                intWoodLeft = .pbEdge.Left + (intEdgeBoxWd / 2 - dblWidth / 2)
                intWoodTop = .pbEdge.Top + (intedgeBoxHt / 2 - dblHeight / 2)

                .pbEdgeWood.Top = intWoodTop
                .pbEdgeWood.Left = intWoodLeft

                'Set the groups
                .pbLeftEdge.Left = .pbEdgeWood.Left
                ' The left and top strips start at the wood's corner and take its height or width;
                ' the strips' thickness is not changed here.
                .pbLeftEdge.Top = .pbEdgeWood.Top
                .pbLeftEdge.Height = .pbEdgeWood.Height

                ' The right strip starts 4 pixels inside the wood's right side, so a 4-pixel strip
                ' ends flush with that side.
                .pbRightEdge.Left = .pbEdgeWood.Left + .pbEdgeWood.Width - 4
                .pbRightEdge.Top = .pbEdgeWood.Top
                .pbRightEdge.Height = .pbEdgeWood.Height

                .pbTopEdge.Top = .pbEdgeWood.Top
                .pbTopEdge.Left = .pbEdgeWood.Left
                .pbTopEdge.Width = .pbEdgeWood.Width

                ' The bottom strip starts 4 pixels above the wood's bottom, in the same way.
                .pbBottomEdge.Top = .pbEdgeWood.Top + .pbEdgeWood.Height - 4
                .pbBottomEdge.Left = .pbEdgeWood.Left
                .pbBottomEdge.Width = .pbEdgeWood.Width

                ' Same sizing, centring and strip placement, repeated for the groove box with its
                ' own dimensions.
                intGrooveBoxWd = pbGroove.Size.Width
                intGrooveBoxHt = pbGroove.Size.Height

                dblXd = .lXd.Text
                dblYd = .lyd.Text
                If dblXd > dblYd Then
                    dblRatio = (intGrooveBoxWd * 0.75 / dblXd)
                Else
                    dblRatio = (intGrooveBoxHt * 0.75 / dblYd)
                End If

                dblWidth = dblXd * dblRatio
                dblHeight = dblYd * dblRatio

                .pbGrooveWood.Width = dblWidth
                .pbGrooveWood.Height = dblHeight

                intWoodLeft = .pbGroove.Left + (intGrooveBoxWd / 2 - dblWidth / 2)
                intWoodTop = .pbGroove.Top + (intGrooveBoxHt / 2 - dblHeight / 2)

                .pbGrooveWood.Top = intWoodTop
                .pbGrooveWood.Left = intWoodLeft

                'Set the groups
                .pbLeftGroove.Left = .pbGrooveWood.Left
                .pbLeftGroove.Top = .pbGrooveWood.Top
                .pbLeftGroove.Height = .pbGrooveWood.Height

                .pbRightGroove.Left = .pbGrooveWood.Left + .pbGrooveWood.Width - 4
                .pbRightGroove.Top = .pbGrooveWood.Top
                .pbRightGroove.Height = .pbGrooveWood.Height

                .pbTopGroove.Top = .pbGrooveWood.Top
                .pbTopGroove.Left = .pbGrooveWood.Left
                .pbTopGroove.Width = .pbGrooveWood.Width

                .pbBottomGroove.Top = .pbGrooveWood.Top + .pbGrooveWood.Height - 4
                .pbBottomGroove.Left = .pbGrooveWood.Left
                .pbBottomGroove.Width = .pbGrooveWood.Width

            End With

        Catch ex As Exception

        End Try


        Exit Sub

    End Sub

    ''' <summary>
    ''' Behind the SecureClick check, redraws the preview and then rewrites all eight sides to the
    ''' database.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If SecureClick(sender, Me, myDad.UserId) Then
            Call UpdateDrawings()
            ' UpdateAllEdges runs the write path for each checked side as well, so each checked
            ' side's stored type is set back to the default type.
            Call UpdateAllEdges()
        End If
    End Sub

    ''' <summary>
    ''' Returns the id of the row marked as default for a side kind, for storing as that side's
    ''' type.
    ''' </summary>
    Private Function getDefaultType(ByVal strType As String) As String
        getDefaultType = ""
        Dim cmdFind As New OleDbCommand
        ' Table and column names are built from the kind. Example: "EDGE" gives select
        ' sSYSSTOCKEDGE from agSTOCKEDGE where sEDGEDEFAULT = 'TRUE'. ExecuteScalar takes the
        ' first column of the first matching row.
        Dim strCommand As String = "select sSYSSTOCK" & strType & " from agSTOCK" & strType & " where s" & strType & "DEFAULT = 'TRUE'"
        cmdFind.Connection = myDad.myOleConnection
        cmdFind.CommandText = strCommand
        Try
            ' Returns the bare word null if the query throws or no row matches. That value is
            ' written as the side's type.
            getDefaultType = cmdFind.ExecuteScalar
        Catch exOLe As Exception

        End Try
        If String.IsNullOrEmpty(getDefaultType) Then getDefaultType = "null"
    End Function

    ''' <summary>
    ''' Applies one checkbox's state to the screen and the s3STOCKSTRUCTURE row for iStockSYSCODE.
    ''' Each block tests the checkbox name, so exactly one block runs for the eight side checkboxes.
    ''' Sides map as 1 top, 2 right, 3 bottom, 4 left.
    ''' </summary>
    Private Sub UpdateEdges(ByRef sender As CheckBox)
        Dim strType As String = ""
        'EDGES 
        If sender.Name = cbE1.Name Then
            ' Checking an edge shows its strip, sets sEDGEn to '1', stores the default edge type
            ' and enables its label in Honeydew. Flag values are passed with their own quotes,
            ' while type ids, null and groove dimensions are passed bare.
            If sender.Checked Then
                pbTopEdge.Visible = True
                Call UpdateData("s3STOCKSTRUCTURE", "sEDGE1", "sSTOCKID =" & iStockSYSCODE.ToString, "'1'")
                Call UpdateData("s3STOCKSTRUCTURE", "EDGE1TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("EDGE"))
                lbl_EDGE_1.Enabled = True
                lbl_EDGE_1.BackColor = Color.Honeydew
            Else
                pbTopEdge.Visible = False
                ' Unchecking an edge hides the strip, sets the flag to '0', clears the type to
                ' null and turns the label MistyRose.
                Call UpdateData("s3STOCKSTRUCTURE", "sEDGE1", "sSTOCKID =" & iStockSYSCODE.ToString, "'0'")
                Call UpdateData("s3STOCKSTRUCTURE", "EDGE1TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_EDGE_1.Enabled = False
                lbl_EDGE_1.BackColor = Color.MistyRose
            End If
        End If

        If sender.Name = cbE3.Name Then
            If sender.Checked Then
                pbBottomEdge.Visible = True
                Call UpdateData("s3STOCKSTRUCTURE", "sEDGE3", "sSTOCKID =" & iStockSYSCODE.ToString, "'1'")
                Call UpdateData("s3STOCKSTRUCTURE", "EDGE3TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("EDGE"))
                lbl_EDGE_3.Enabled = True
                lbl_EDGE_3.BackColor = Color.Honeydew
            Else
                pbBottomEdge.Visible = False
                Call UpdateData("s3STOCKSTRUCTURE", "sEDGE3", "sSTOCKID =" & iStockSYSCODE.ToString, "'0'")
                Call UpdateData("s3STOCKSTRUCTURE", "EDGE3TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_EDGE_3.BackColor = Color.MistyRose
                lbl_EDGE_3.Enabled = False
            End If
        End If
        If sender.Name = cbE4.Name Then
            If sender.Checked Then
                pbLeftEdge.Visible = True
                Call UpdateData("s3STOCKSTRUCTURE", "sEDGE4", "sSTOCKID =" & iStockSYSCODE.ToString, "'1'")
                Call UpdateData("s3STOCKSTRUCTURE", "EDGE4TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("EDGE"))
                lbl_EDGE_4.Enabled = True
                lbl_EDGE_4.BackColor = Color.Honeydew
            Else
                pbLeftEdge.Visible = False
                Call UpdateData("s3STOCKSTRUCTURE", "sEDGE4", "sSTOCKID =" & iStockSYSCODE.ToString, "'0'")
                Call UpdateData("s3STOCKSTRUCTURE", "EDGE4TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_EDGE_4.Enabled = False
                lbl_EDGE_4.BackColor = Color.MistyRose
            End If
        End If

        If sender.Name = cbE2.Name Then
            If sender.Checked Then
                pbRightEdge.Visible = True
                Call UpdateData("s3STOCKSTRUCTURE", "sEDGE2", "sSTOCKID =" & iStockSYSCODE.ToString, "'1'")
                Call UpdateData("s3STOCKSTRUCTURE", "EDGE2TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("EDGE"))
                lbl_EDGE_2.Enabled = True
                lbl_EDGE_2.BackColor = Color.Honeydew
            Else
                pbRightEdge.Visible = False
                Call UpdateData("s3STOCKSTRUCTURE", "sEDGE2", "sSTOCKID =" & iStockSYSCODE.ToString, "'0'")
                Call UpdateData("s3STOCKSTRUCTURE", "EDGE2TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_EDGE_2.Enabled = False
                lbl_EDGE_2.BackColor = Color.MistyRose
            End If
        End If

        ' Grooves write no on/off flag. A checked groove is shown by its strip, its pn panel and a
        ' stored type, and an unchecked one by a null type and zero dimensions.
        If sender.Name = cbG1.Name Then
            If sender.Checked Then
                pbTopGroove.Visible = True : pn1.Visible = True
                lbl_GROOVE_1.Enabled = True
                lbl_GROOVE_1.BackColor = Color.Honeydew
                Call UpdateData("s3STOCKSTRUCTURE", "GROOVE1TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("GROOVE"))
            Else
                ' The x, y and z labels are set to "0" before the writes below, because those
                ' writes read their values from the same labels.
                pbTopGroove.Visible = False : pn1.Visible = False : lgx1.Text = "0" : lgy1.Text = "0" : lgz1.Text = "0"
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE1x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx1.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE1y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy1.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE1z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz1.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "GROOVE1TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_GROOVE_1.Enabled = False
                lbl_GROOVE_1.BackColor = Color.MistyRose
            End If
        End If

        If sender.Name = cbG3.Name Then
            If sender.Checked Then
                pbBottomGroove.Visible = True : pn3.Visible = True
                lbl_GROOVE_3.Enabled = True
                lbl_GROOVE_3.BackColor = Color.Honeydew
                Call UpdateData("s3STOCKSTRUCTURE", "GROOVE3TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("GROOVE"))
            Else
                pbBottomGroove.Visible = False : pn3.Visible = False : lgx3.Text = "0" : lgy3.Text = "0" : lgz3.Text = "0"
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE3x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx3.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE3y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy3.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE3z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz3.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "GROOVE3TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_GROOVE_3.Enabled = False
                lbl_GROOVE_3.BackColor = Color.MistyRose
            End If
        End If

        If sender.Name = cbG4.Name Then
            If sender.Checked Then
                pbLeftGroove.Visible = True : pn4.Visible = True
                lbl_GROOVE_4.Enabled = True
                lbl_GROOVE_4.BackColor = Color.Honeydew
                Call UpdateData("s3STOCKSTRUCTURE", "GROOVE4TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("GROOVE"))
            Else
                pbLeftGroove.Visible = False : pn4.Visible = False : lgx4.Text = "0" : lgy4.Text = "0" : lgz4.Text = "0"
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE4x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx4.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE4y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy4.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE4z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz4.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "GROOVE4TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_GROOVE_4.Enabled = False
                lbl_GROOVE_4.BackColor = Color.MistyRose
            End If
        End If

        If sender.Name = cbG2.Name Then
            If sender.Checked Then
                pbRightGroove.Visible = True : pn2.Visible = True
                lbl_GROOVE_2.Enabled = True
                lbl_GROOVE_2.BackColor = Color.Honeydew
                Call UpdateData("s3STOCKSTRUCTURE", "GROOVE2TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("GROOVE"))
            Else
                pbRightGroove.Visible = False : pn2.Visible = False : lgx2.Text = "0" : lgy2.Text = "0" : lgz2.Text = "0"
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE2x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx2.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE2y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy2.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "sGROOVE2z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz2.Text)
                Call UpdateData("s3STOCKSTRUCTURE", "GROOVE2TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_GROOVE_2.Enabled = False
                lbl_GROOVE_2.BackColor = Color.MistyRose
            End If
        End If
    End Sub

    ''' <summary>
    ''' Screen-only version of UpdateEdges: the strips and groove panels follow the checkbox, and
    ''' nothing is written to the database. An unchecked groove still has its dimension labels reset
    ''' to "0" on screen.
    ''' </summary>
    Private Sub GetEdges(ByRef sender As CheckBox)
        'EDGES 
        If sender.Name = cbE1.Name Then
            If sender.Checked Then
                pbTopEdge.Visible = True
            Else
                pbTopEdge.Visible = False
            End If
        End If

        If sender.Name = cbE3.Name Then
            If sender.Checked Then
                pbBottomEdge.Visible = True
            Else
                pbBottomEdge.Visible = False
            End If
        End If
        If sender.Name = cbE4.Name Then
            If sender.Checked Then
                pbLeftEdge.Visible = True
            Else
                pbLeftEdge.Visible = False
            End If
        End If

        If sender.Name = cbE2.Name Then
            If sender.Checked Then
                pbRightEdge.Visible = True
            Else
                pbRightEdge.Visible = False
            End If
        End If

        If sender.Name = cbG1.Name Then
            If sender.Checked Then
                pbTopGroove.Visible = True : pn1.Visible = True
            Else
                ' Zeroing here changes only the labels; the stored groove dimensions are left as
                ' they are.
                pbTopGroove.Visible = False : pn1.Visible = False : lgx1.Text = "0" : lgy1.Text = "0" : lgz1.Text = "0"
            End If
        End If

        If sender.Name = cbG3.Name Then
            If sender.Checked Then
                pbBottomGroove.Visible = True : pn3.Visible = True
            Else
                pbBottomGroove.Visible = False : pn3.Visible = False : lgx3.Text = "0" : lgy3.Text = "0" : lgz3.Text = "0"
            End If
        End If

        If sender.Name = cbG4.Name Then
            If sender.Checked Then
                pbLeftGroove.Visible = True : pn4.Visible = True
            Else
                pbLeftGroove.Visible = False : pn4.Visible = False : lgx4.Text = "0" : lgy4.Text = "0" : lgz4.Text = "0"
            End If
        End If

        If sender.Name = cbG2.Name Then
            If sender.Checked Then
                pbRightGroove.Visible = True : pn2.Visible = True
            Else
                pbRightGroove.Visible = False : pn2.Visible = False : lgx2.Text = "0" : lgy2.Text = "0" : lgz2.Text = "0"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the full write path for all eight sides, edges first and then grooves.
    ''' </summary>
    Private Sub UpdateAllEdges()
        UpdateEdges(Me.cbE1)
        UpdateEdges(Me.cbE2)
        UpdateEdges(Me.cbE3)
        UpdateEdges(Me.cbE4)
        UpdateEdges(Me.cbG1)
        UpdateEdges(Me.cbG2)
        UpdateEdges(Me.cbG3)
        UpdateEdges(Me.cbG4)
    End Sub

    ''' <summary>
    ''' Brings every strip and groove panel in line with the current checkbox states without
    ''' touching the database.
    ''' </summary>
    Private Sub GetAllEdges()
        GetEdges(Me.cbE1)
        GetEdges(Me.cbE2)
        GetEdges(Me.cbE3)
        GetEdges(Me.cbE4)
        GetEdges(Me.cbG1)
        GetEdges(Me.cbG2)
        GetEdges(Me.cbG3)
        GetEdges(Me.cbG4)
    End Sub

    ''' <summary>
    ''' Shared Click handler for all eight side checkboxes. Checked has already changed by the time
    ''' Click is raised, so UpdateEdges sees the new state.
    ''' </summary>
    Private Sub ClickACheckBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbG2.Click, cbG3.Click, cbG4.Click, cbE1.Click, cbE2.Click, cbE3.Click, cbE4.Click, cbG1.Click
        ' The sender is converted to CheckBox for UpdateEdges, which then runs only the block
        ' whose name matches.
        Call UpdateEdges(sender)
        Call showsideLabels()
    End Sub

    Private Sub MyTabChanger1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region


End Class
