' Runs the stock record form's startup, currency captions and the edge and groove editor.
' FormStart checks access, strips or disables restricted controls, then sets currency captions and
' calls ViewMode. The edge and groove previews are sized from the part's X and Y dimensions. Eight
' checkboxes, four edges and four grooves, each drive a coloured strip, a caption colour and
' column writes through UpdateData on the s3STOCKSTRUCTURE row keyed by iStockSYSCODE. GetEdges
' mirrors the display side without writing anything. cSwapForeColour and fSwapDimFont carry a
' dimension label's colour and font from its MouseEnter handler to its MouseLeave handler.
Imports System.Data.OleDb

Partial Public Class frmStockRecordsBAK
    Inherits Form

    ''' <summary>
    ''' Startup sequence: restriction first, so SetLabels and ViewMode then run on whatever controls
    ''' HideControls has left in place.
    ''' </summary>
    Sub FormStart()
        'If is is a Not_Visible Access then HideControls
        If Not s3GBCode.CanUserAccessNew(myDad, Me.Name, btnReadOnlyAccess.Name, myDad.UserId.ToString(), False, False) Then
            HideControls()
        End If
        SetLabels()
        ViewMode()
    End Sub

    ''' <summary>
    ''' Puts the system currency symbol into every cost and price caption, including fixed column
    ''' indexes of lvColours, lvRanges and lvRoutes.
    ''' </summary>
    Private Sub SetLabels()
        ' One Try covers every assignment, so the first exception, such as a missing column index,
        ' skips the remaining captions and is discarded.
        Try
            rbPound.Text = s3GBCode.cnstCurrSymbol
            rbPric.Text = s3GBCode.cnstCurrSymbol
            lxm.Text = "Margin " & s3GBCode.cnstCurrSymbol & "/%:"
            Label84.Text = "Cost " & s3GBCode.cnstCurrSymbol
            lvColours.Columns(2).Text = "Cost " & s3GBCode.cnstCurrSymbol
            lvRanges.Columns(1).Text = "List " & s3GBCode.cnstCurrSymbol
            Label75.Text = "List Price " & s3GBCode.cnstCurrSymbol

            Label128.Text = "Ret Cost " & s3GBCode.cnstCurrSymbol
            Label130.Text = "Comm Cost " & s3GBCode.cnstCurrSymbol

            lvRoutes.Columns(3).Text = "Cost " & s3GBCode.cnstCurrSymbol
            Label88.Text = "Annual Labour Cost " & s3GBCode.cnstCurrSymbol
            Label89.Text = "Annual Overheads Cost " & s3GBCode.cnstCurrSymbol

            Label92.Text = "Average Total Labour + Overhead per part " & s3GBCode.cnstCurrSymbol
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Captions the supplier cost labels and the supplier price list columns with that supplier's
    ''' own currency symbol. It falls back to the system symbol.
    ''' </summary>
    Private Sub SetSupplierLabels(ByVal mySuppid As String)
        Dim sCurr As String

        Try
            ' Two lookups: the supplier row gives SYSCURRENCIES, and that id selects sSYMBOL from
            ' agCURRENCIES. The id is joined into the condition unquoted, so "42" gives SYSID=42.
            Dim lngCurr As Long = s3GBCode.GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & mySuppid, myDad)
            sCurr = s3GBCode.GetText("sSYMBOL", "agCURRENCIES", "SYSCURRENCIES=" & lngCurr.ToString, myDad)
            ' An empty symbol, which includes a currency id with no matching row, falls back to
            ' the system symbol so the caption never ends bare.
            If sCurr = "" Then
                sCurr = s3GBCode.cnstCurrSymbol
            End If

            Label76.Text = "Ret Cost " & sCurr
            Label78.Text = "Com Cost " & sCurr

            ' Columns 2 and 3 of lvSupplierPrices get the same captions as Label76 and Label78, so
            ' grid and fields show one currency.
            lvSupplierPrices.Columns(2).Text = "Ret Cost " & sCurr
            lvSupplierPrices.Columns(3).Text = "Com Cost " & sCurr

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restricted view: removes the supplier, route and costing tabs, and hides or disables the
    ''' editing panels, image buttons and all eight edge and groove checkboxes.
    ''' </summary>
    Private Sub HideControls()
        ' Disposing a tab page also removes it from its tab control, so these tabs are gone for
        ' the life of the form, not just hidden.
        tpSuppliers.Dispose()
        tpRoute.Dispose()
        tpCosting.Dispose()

        Panel7.Visible = False
        Panel6.Enabled = False
        Panel9.Visible = False
        Panel17.Visible = False
        ' This is the one panel made visible here, where the others are hidden.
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

        ' MistyRose is the same colour UpdateEdges gives an unselected side, so every side caption
        ' looks inactive as well as being disabled.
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
    ''' Hover effect for the three dimension labels. It stores the current colour and font, lightens
    ''' the colour and switches to bold.
    ''' </summary>
    Private Sub subHighlight(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles lZDim.MouseEnter, lYDim.MouseEnter, lXdim.MouseEnter
        Dim tAlpha, tRed, tGreen, tBlue As Integer
        ' The original colour is saved before changing it, because subColorRestore puts back
        ' exactly this value.
        cSwapForeColour = sender.forecolor
        tAlpha = sender.ForeColor.A
        tRed = sender.ForeColor.R
        tGreen = sender.ForeColor.G
        tBlue = sender.ForeColor.B

        ' Alpha, red and blue gain 55 while green stays. For example, ARGB (255, 0, 0, 128)
        ' becomes (255+55 capped to 255, 55, 0, 183).
        tAlpha += 55
        tRed += 55
        tGreen += 0
        tBlue += 55

        ' Each channel is capped at 255 because Color.FromArgb throws on a component above 255.
        If tAlpha > 255 Then tAlpha = 255
        If tRed > 255 Then tRed = 255
        If tGreen > 255 Then tGreen = 255
        If tBlue > 255 Then tBlue = 255

        sender.forecolor = Color.FromArgb(tAlpha, tRed, tGreen, tBlue)
        ' Members are reached late-bound through Object, so sender must be a Label, which has
        ' ImageIndex and Font.
        sender.ImageIndex = 1
        ' The pre-bold font is kept so MouseLeave can put back the same object instead of building
        ' a new one.
        fSwapDimFont = CType(sender, Label).Font
        sender.Font = New Font(CType(sender, Label).Font, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Undoes subHighlight: saved colour back, no border, image index -1 for no image, and the
    ''' original font back.
    ''' </summary>
    Private Sub subColorRestore(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles lZDim.MouseLeave, lYDim.MouseLeave, lXdim.MouseLeave
        sender.forecolor = cSwapForeColour
        sender.BorderStyle = BorderStyle.None
        sender.imageindex = -1
        Dim boldFont As Font = CType(sender, Label).Font
        ' The bold font made on MouseEnter is disposed only after the saved font is put back. With
        ' no saved font, or the label already showing it, a regular copy is made instead.
        If fSwapDimFont IsNot Nothing AndAlso boldFont IsNot fSwapDimFont Then
            sender.Font = fSwapDimFont
            boldFont.Dispose()
        Else
            sender.Font = New Font(CType(sender, Label).Font, FontStyle.Regular)
        End If
    End Sub

    ''' <summary>
    ''' Font the hovered dimension label had before MouseEnter. Shared by the enter and leave
    ''' handlers.
    ''' </summary>
    Private fSwapDimFont As Font

    ''' <summary>
    ''' Sizes the edge and groove wood previews to the part's X:Y proportion at three quarters of
    ''' their frame. It centres each one and lays the four side strips along its borders.
    ''' </summary>
    Private Sub UpdateDrawings()
        Dim PicboxXObject As Int32
        Dim PicboxYObject As Int32
        Dim myZoom As Double

        Dim PBwidth As Integer
        Dim PBheight As Integer

        Dim tempWidth As Integer
        Dim tempHeight As Integer

        Dim mylXdim As Integer
        Dim mylydim As Integer

        Try
            '
            'First compute the available width of the pictureboxes that we are working with.
            '
            PBwidth = pbEdge.Size.Width
            PBheight = pbEdge.Size.Height

            '  Now get the part dimensions
            mylXdim = CInt(lXd.Text)
            ' CInt throws on non-numeric label text, and the empty Catch then leaves the previews
            ' where they were.
            mylydim = CInt(lyd.Text)

            'The Part may be rectangular, and in both orientations, so to be safe ensure the zoom is smaller
            If mylXdim > mylydim Then
                ' The larger dimension sets the zoom. For a 400x200 frame and a 2000x1000 part, X
                ' is larger, so zoom = 400*3/4/2000 = 0.15. When both dimensions are zero, the
                ' zoom is infinite and the later CInt fails into the Catch.
                myZoom = (PBwidth * 3 / 4 / mylXdim)
            Else
                myZoom = (PBheight * 3 / 4 / mylydim)
            End If
            'widen the applicable pixel dimension instances.
            'This is a view only and the colours will be zoomed at the same ratio.
            tempWidth = CInt(mylXdim * myZoom)
            ' Continuing the example, 2000*0.15 = 300 wide and 1000*0.15 = 150 high, so the 2:1
            ' shape is kept.
            tempHeight = CInt(mylydim * myZoom)

            'Set the Edge Bitmap Size
            pbEdgeWood.Width = tempWidth
            ' Width and height are set before centring, because the centring arithmetic uses these
            ' sizes.
            pbEdgeWood.Height = tempHeight

            'Now Centre the bitmap in the Picture box area available.

            PicboxXObject = pbEdge.Left + ((PBwidth / 2) - (tempWidth / 2))
            ' Centring: Left = frame Left + (400/2 - 300/2) = +50 and Top = frame Top + (200/2 -
            ' 150/2) = +25. The / operator gives Doubles, so a .5 result rounds to the nearest
            ' even integer on assignment.
            PicboxYObject = pbEdge.Top + ((PBheight / 2) - (tempHeight / 2))

            pbEdgeWood.Top = PicboxYObject
            pbEdgeWood.Left = PicboxXObject

            pbLeftEdge.Left = pbEdgeWood.Left
            pbLeftEdge.Top = pbEdgeWood.Top
            pbLeftEdge.Height = pbEdgeWood.Height
            ' Right and bottom strips start 4 pixels inside the far border, so they lie on the
            ' wood's edge instead of past it.
            pbRightEdge.Left = pbEdgeWood.Left + pbEdgeWood.Width - 4
            pbRightEdge.Top = pbEdgeWood.Top
            pbRightEdge.Height = pbEdgeWood.Height

            pbTopEdge.Top = pbEdgeWood.Top
            pbTopEdge.Left = pbEdgeWood.Left
            pbTopEdge.Width = pbEdgeWood.Width
            pbBottomEdge.Top = pbEdgeWood.Top + pbEdgeWood.Height - 4
            pbBottomEdge.Left = pbEdgeWood.Left
            pbBottomEdge.Width = pbEdgeWood.Width


            '
            'First compute the available width of the pictureboxes that we are working with.
            '
            PBwidth = pbGroove.Size.Width
            ' The groove preview repeats the same zoom, size and centring steps with its own frame
            ' and strips, so both previews stay in step with the same part dimensions.
            PBheight = pbGroove.Size.Height

            '  Now get the part dimensions
            mylXdim = CInt(lXd.Text)
            mylydim = CInt(lyd.Text)

            'The Part may be rectangular, and in both orientations, so to be safe ensure the zoom is smaller
            If mylXdim > mylydim Then
                myZoom = (PBwidth * 3 / 4 / mylXdim)
            Else
                myZoom = (PBheight * 3 / 4 / mylydim)
            End If
            'widen the applicable pixel dimension instances.
            'This is a view only and the colours will be zoomed at the same ratio.
            tempWidth = CInt(mylXdim * myZoom)
            tempHeight = CInt(mylydim * myZoom)

            'Set the Groove Bitmap Size
            pbGrooveWood.Width = tempWidth
            pbGrooveWood.Height = tempHeight

            'Now Centre the bitmap in the Picture box area available.
            PicboxXObject = pbGroove.Left + ((PBwidth / 2) - (tempWidth / 2))
            PicboxYObject = pbGroove.Top + ((PBheight / 2) - (tempHeight / 2))

            pbGrooveWood.Top = PicboxYObject
            pbGrooveWood.Left = PicboxXObject

            pbLeftGroove.Left = pbGrooveWood.Left
            pbLeftGroove.Top = pbGrooveWood.Top
            pbLeftGroove.Height = pbGrooveWood.Height
            pbRightGroove.Left = pbGrooveWood.Left + pbGrooveWood.Width - 4
            pbRightGroove.Top = pbGrooveWood.Top
            pbRightGroove.Height = pbGrooveWood.Height

            pbTopGroove.Top = pbGrooveWood.Top
            pbTopGroove.Left = pbGrooveWood.Left
            pbTopGroove.Width = pbGrooveWood.Width
            pbBottomGroove.Top = pbGrooveWood.Top + pbGrooveWood.Height - 4
            pbBottomGroove.Left = pbGrooveWood.Left
            pbBottomGroove.Width = pbGrooveWood.Width

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs only when SecureClick returns True for this user. The layout is refreshed first, then
    ''' UpdateAllEdges sets strip visibility and writes every side's state.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If s3GBCode.SecureClick(sender, Me, myDad.UserId) = True Then
            UpdateDrawings()
            UpdateAllEdges()
        End If
    End Sub

    ''' <summary>
    ''' Builds the table and column names from strType. For "EDGE" it reads sSYSSTOCKEDGE from
    ''' agSTOCKEDGE where sEDGEDEFAULT is 'TRUE'. ExecuteScalar gives the first column of the first
    ''' row, so if several rows are marked default only one is used. With no row, or on any
    ''' swallowed error, the bare word null is returned.
    ''' </summary>
    Private Function getDefaultType(ByVal strType As String) As String
        Dim myCommand As New OleDbCommand, myReturn As String = ""
        Dim strSQL As String


        ' With strType "GROOVE" the query is: select sSYSSTOCKGROOVE from agSTOCKGROOVE where
        ' sGROOVEDEFAULT = 'TRUE'.
        strSQL = "select sSYSSTOCK" & strType & " from agSTOCK" & strType & " where s" & strType & "DEFAULT = " & "'" & "TRUE" & "'"
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = strSQL
        Try
            ' ExecuteScalar returns Object. A DBNull value fails the String conversion, which
            ' lands in the empty Catch and leaves myReturn as "".
            myReturn = myCommand.ExecuteScalar
        Catch ex As Exception
        End Try
        ' "null" is the same token the unchecked branches pass to UpdateData for the type columns,
        ' so callers can pass either result straight through.
        If String.IsNullOrEmpty(myReturn) Then myReturn = "null"
        Return myReturn
    End Function

    ''' <summary>
    ''' Applies one checkbox's state to its side: strip visibility, caption colour and database
    ''' columns for the current stock row. Sides map as 1 top, 2 right, 3 bottom, 4 left.
    ''' </summary>
    Private Sub UpdateEdges(ByRef sender As CheckBox)

        Dim newCode As String = ""
        ' Separate If blocks, not ElseIf, compare sender's name with each checkbox. Only the block
        ' whose name matches does anything.
        If sender.Name = cbE1.Name Then
            If sender.Checked = True Then
                pbTopEdge.Visible = True
                ' Edges have a flag column written as quoted '1' or '0', as well as a type column.
                UpdateData("s3STOCKSTRUCTURE", "sEDGE1", "sSTOCKID =" & iStockSYSCODE.ToString, "'1'")
                ' Checking a side always writes the default type, replacing any type already
                ' stored for that side.
                UpdateData("s3STOCKSTRUCTURE", "EDGE1TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("EDGE"))
                lbl_EDGE_1.Enabled = True
                ' Honeydew marks an active side and MistyRose an inactive one, here and in
                ' HideControls.
                lbl_EDGE_1.BackColor = Color.Honeydew
            Else
                pbTopEdge.Visible = False
                UpdateData("s3STOCKSTRUCTURE", "sEDGE1", "sSTOCKID =" & iStockSYSCODE.ToString, "'0'")
                ' Unchecking clears the type to the "null" token, the same value getDefaultType
                ' gives when no default exists.
                UpdateData("s3STOCKSTRUCTURE", "EDGE1TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_EDGE_1.Enabled = False
                lbl_EDGE_1.BackColor = Color.MistyRose
            End If
        End If
        If sender.Name = cbE3.Name Then
            If sender.Checked = True Then
                pbBottomEdge.Visible = True
                UpdateData("s3STOCKSTRUCTURE", "sEDGE3", "sSTOCKID =" & iStockSYSCODE.ToString, "'1'")
                UpdateData("s3STOCKSTRUCTURE", "EDGE3TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("EDGE"))
                lbl_EDGE_3.Enabled = True
                lbl_EDGE_3.BackColor = Color.Honeydew
            Else
                pbBottomEdge.Visible = False
                UpdateData("s3STOCKSTRUCTURE", "sEDGE3", "sSTOCKID =" & iStockSYSCODE.ToString, "'0'")
                UpdateData("s3STOCKSTRUCTURE", "EDGE3TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_EDGE_3.BackColor = Color.MistyRose
                lbl_EDGE_3.Enabled = False
            End If
        End If
        If sender.Name = cbE4.Name Then
            If sender.Checked = True Then
                pbLeftEdge.Visible = True
                UpdateData("s3STOCKSTRUCTURE", "sEDGE4", "sSTOCKID =" & iStockSYSCODE.ToString, "'1'")
                UpdateData("s3STOCKSTRUCTURE", "EDGE4TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("EDGE"))
                lbl_EDGE_4.Enabled = True
                lbl_EDGE_4.BackColor = Color.Honeydew
            Else
                pbLeftEdge.Visible = False
                UpdateData("s3STOCKSTRUCTURE", "sEDGE4", "sSTOCKID =" & iStockSYSCODE.ToString, "'0'")
                UpdateData("s3STOCKSTRUCTURE", "EDGE4TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_EDGE_4.Enabled = False
                lbl_EDGE_4.BackColor = Color.MistyRose

            End If
        End If
        If sender.Name = cbE2.Name Then
            If sender.Checked = True Then
                pbRightEdge.Visible = True
                UpdateData("s3STOCKSTRUCTURE", "sEDGE2", "sSTOCKID =" & iStockSYSCODE.ToString, "'1'")
                UpdateData("s3STOCKSTRUCTURE", "EDGE2TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("EDGE"))
                lbl_EDGE_2.Enabled = True
                lbl_EDGE_2.BackColor = Color.Honeydew
            Else
                pbRightEdge.Visible = False
                UpdateData("s3STOCKSTRUCTURE", "sEDGE2", "sSTOCKID =" & iStockSYSCODE.ToString, "'0'")
                UpdateData("s3STOCKSTRUCTURE", "EDGE2TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_EDGE_2.Enabled = False
                lbl_EDGE_2.BackColor = Color.MistyRose
            End If
        End If

        ' Grooves have no flag column. Being active is shown by the type column plus the groove's
        ' dimension panel.
        If sender.Name = cbG1.Name Then
            If sender.Checked = True Then
                pbTopGroove.Visible = True
                pn1.Visible = True
                lbl_GROOVE_1.Enabled = True
                lbl_GROOVE_1.BackColor = Color.Honeydew
                ' Checking a groove writes only its default type. Its x, y and z columns are left
                ' as they are.
                UpdateData("s3STOCKSTRUCTURE", "GROOVE1TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("GROOVE"))
            Else
                pbTopGroove.Visible = False
                pn1.Visible = False
                ' Unchecking zeroes the groove's x, y and z captions first, so the following
                ' writes store those "0" texts.
                lgx1.Text = "0"
                lgy1.Text = "0"
                lgz1.Text = "0"
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE1x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx1.Text)
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE1y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy1.Text)
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE1z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz1.Text)
                UpdateData("s3STOCKSTRUCTURE", "GROOVE1TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")


                lbl_GROOVE_1.Enabled = False
                lbl_GROOVE_1.BackColor = Color.MistyRose
            End If
        End If
        If sender.Name = cbG3.Name Then
            If sender.Checked = True Then
                pbBottomGroove.Visible = True
                pn3.Visible = True
                lbl_GROOVE_3.Enabled = True
                lbl_GROOVE_3.BackColor = Color.Honeydew
                UpdateData("s3STOCKSTRUCTURE", "GROOVE3TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("GROOVE"))
            Else
                pbBottomGroove.Visible = False
                pn3.Visible = False

                lgx3.Text = "0"
                lgy3.Text = "0"
                lgz3.Text = "0"
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE3x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx3.Text)
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE3y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy3.Text)
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE3z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz3.Text)
                UpdateData("s3STOCKSTRUCTURE", "GROOVE3TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")

                lbl_GROOVE_3.Enabled = False
                lbl_GROOVE_3.BackColor = Color.MistyRose
            End If
        End If
        If sender.Name = cbG4.Name Then
            If sender.Checked = True Then
                pbLeftGroove.Visible = True
                pn4.Visible = True
                lbl_GROOVE_4.Enabled = True
                lbl_GROOVE_4.BackColor = Color.Honeydew
                UpdateData("s3STOCKSTRUCTURE", "GROOVE4TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("GROOVE"))
            Else
                pbLeftGroove.Visible = False
                pn4.Visible = False

                lgx4.Text = "0"
                lgy4.Text = "0"
                lgz4.Text = "0"
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE4x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx4.Text)
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE4y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy4.Text)
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE4z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz4.Text)
                UpdateData("s3STOCKSTRUCTURE", "GROOVE4TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")


                lbl_GROOVE_4.Enabled = False
                lbl_GROOVE_4.BackColor = Color.MistyRose

            End If
        End If
        If sender.Name = cbG2.Name Then
            If sender.Checked = True Then
                pbRightGroove.Visible = True
                pn2.Visible = True
                lbl_GROOVE_2.Enabled = True
                lbl_GROOVE_2.BackColor = Color.Honeydew
                UpdateData("s3STOCKSTRUCTURE", "GROOVE2TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, getDefaultType("GROOVE"))
            Else
                pbRightGroove.Visible = False
                pn2.Visible = False

                lgx2.Text = "0"
                lgy2.Text = "0"
                lgz2.Text = "0"
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE2x", "sSTOCKID =" & iStockSYSCODE.ToString, lgx2.Text)
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE2y", "sSTOCKID =" & iStockSYSCODE.ToString, lgy2.Text)
                UpdateData("s3STOCKSTRUCTURE", "sGROOVE2z", "sSTOCKID =" & iStockSYSCODE.ToString, lgz2.Text)
                UpdateData("s3STOCKSTRUCTURE", "GROOVE2TYPE", "sSTOCKID =" & iStockSYSCODE.ToString, "null")
                lbl_GROOVE_2.Enabled = False
                lbl_GROOVE_2.BackColor = Color.MistyRose
            End If
        End If

    End Sub

    ''' <summary>
    ''' Display-only counterpart of UpdateEdges. It sets strip and panel visibility from the
    ''' checkbox and zeroes hidden groove dimension captions, but writes nothing to the database.
    ''' </summary>
    Private Sub GetEdges(ByRef sender As CheckBox)

        If sender.Name = cbE1.Name Then
            If sender.Checked = True Then
                pbTopEdge.Visible = True
            Else
                pbTopEdge.Visible = False
            End If
        End If
        If sender.Name = cbE3.Name Then
            If sender.Checked = True Then
                pbBottomEdge.Visible = True
            Else
                pbBottomEdge.Visible = False
            End If
        End If
        If sender.Name = cbE4.Name Then
            If sender.Checked = True Then
                pbLeftEdge.Visible = True
            Else
                pbLeftEdge.Visible = False
            End If
        End If
        If sender.Name = cbE2.Name Then
            If sender.Checked = True Then
                pbRightEdge.Visible = True
            Else
                pbRightEdge.Visible = False
            End If
        End If

        If sender.Name = cbG1.Name Then
            If sender.Checked = True Then
                pbTopGroove.Visible = True
                pn1.Visible = True
            Else
                pbTopGroove.Visible = False
                pn1.Visible = False
                ' Only the captions are zeroed here. The stored groove dimensions keep their
                ' values.
                lgx1.Text = "0"
                lgy1.Text = "0"
                lgz1.Text = "0"
            End If
        End If
        If sender.Name = cbG3.Name Then
            If sender.Checked = True Then
                pbBottomGroove.Visible = True
                pn3.Visible = True
            Else
                pbBottomGroove.Visible = False
                pn3.Visible = False
                lgx3.Text = "0"
                lgy3.Text = "0"
                lgz3.Text = "0"
            End If
        End If
        If sender.Name = cbG4.Name Then
            If sender.Checked = True Then
                pbLeftGroove.Visible = True
                pn4.Visible = True
            Else
                pbLeftGroove.Visible = False
                pn4.Visible = False

                lgx4.Text = "0"
                lgy4.Text = "0"
                lgz4.Text = "0"
            End If
        End If
        If sender.Name = cbG2.Name Then
            If sender.Checked = True Then
                pbRightGroove.Visible = True
                pn2.Visible = True
            Else
                pbRightGroove.Visible = False
                pn2.Visible = False

                lgx2.Text = "0"
                lgy2.Text = "0"
                lgz2.Text = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pushes all eight checkbox states to the database. Every checked side has its type reset to
    ''' the default, and every unchecked groove has its dimensions set to 0.
    ''' </summary>
    Private Sub UpdateAllEdges()

        UpdateEdges(cbE1)
        UpdateEdges(cbE2)
        UpdateEdges(cbE3)
        UpdateEdges(cbE4)
        UpdateEdges(cbG1)
        UpdateEdges(cbG2)
        UpdateEdges(cbG3)
        UpdateEdges(cbG4)


    End Sub

    ''' <summary>
    ''' Refreshes every strip and panel from the current checkbox states without touching the
    ''' database.
    ''' </summary>
    Private Sub GetAllEdges()

        GetEdges(cbE1)
        GetEdges(cbE2)
        GetEdges(cbE3)
        GetEdges(cbE4)
        GetEdges(cbG1)
        GetEdges(cbG2)
        GetEdges(cbG3)
        GetEdges(cbG4)


    End Sub
    ''' <summary>
    ''' One handler for all eight checkboxes' Click events. Click comes from user action, so setting
    ''' Checked in code does not write to the database.
    ''' </summary>
    Private Sub ClickACheckBox(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbG3.Click, cbG2.Click, cbG1.Click, cbG4.Click, cbE2.Click, cbE3.Click, cbE4.Click, cbE1.Click
        ' CheckBox toggles Checked before it raises Click, so UpdateEdges sees the new state.
        UpdateEdges(sender)
        showsideLabels()
    End Sub

    Private Sub MyTabChanger1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
