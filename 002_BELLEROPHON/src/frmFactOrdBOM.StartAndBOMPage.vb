' Fills a bill-of-materials page for the stock item held in myStockID: FormStart calls GetBom,
' which lists the item's components in lvBOM, shows its description, and loads its structure
' record into dimension labels, edge and groove checkboxes, handing radio buttons, the material
' type and a stored image. UpdateStructure has to set the dimension labels and checkboxes before
' UpdateAllEdges and UpdateDrawings run, because those two read the labels and checkbox states to
' size, place and show the edge and groove strips. Records are read through ADODB recordsets on
' myDad.myConnection, while the material description comes from an OleDb command on
' myDad.myOleConnection. Double-clicking the image opens it maximised in a separate viewer form.
Partial Public Class frmFactOrdBOM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name this runs on the form's Load event, and its body is empty.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' myStockID must be set before this is called, since the BOM, description, structure and image
    ''' queries are all keyed on it.
    ''' </summary>
    Public Sub FormStart()
        GetBom()
    End Sub

#Region "Updating Page"

    ''' <summary>
    ''' GetBomInfo adds rows to lvBOM without clearing it first, so calling this a second time
    ''' appends another copy of the component rows.
    ''' </summary>
    Private Sub GetBom()

        GetBomInfo()

        GetLongDesc(myStockID)
        UpdateStructure(myStockID)
        showsideLabels()
    End Sub

    ''' <summary>
    ''' Reads the BOM rows for myStockID, then runs one further query per row to fetch that child's
    ''' description, structure and material, and adds one list row for each record the inner query
    ''' returns.
    ''' </summary>
    Private Sub GetBomInfo()
        'this should only be used where there is only one teir
        'i.e. getting the info for the components for a finished product
        Dim rst As New ADODB.Recordset
        Dim rstE As New ADODB.Recordset
        Dim SQLQuery As String = ""
        Dim myItem As ListViewItem

        ' The LEFT OUTER JOIN keeps BOM rows whose bHANDING matches no handing row, and for those
        ' rows hCODE comes back null.
        SQLQuery = "SELECT b.*,h.hCODE FROM s3BILLOFMATERIALS b LEFT OUTER JOIN s3ORDERHANDING h ON b.bHANDING=h.SYSID where bStockID=" & myStockID.ToString
        rst.Open(SQLQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        Try
            ' If the item has no BOM rows, MoveFirst on the empty recordset raises an error, and
            ' the catch below shows the error message.
            rst.MoveFirst()
            Do While rst.EOF = False

                SQLQuery = "SELECT s3STOCKDESCRIPTION.sDESCRIPTION, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                SQLQuery &= "s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION AS MatDesc "
                SQLQuery &= "FROM s3MATERIALTYPE RIGHT OUTER JOIN "
                SQLQuery &= "s3STOCKSTRUCTURE ON s3MATERIALTYPE.SYSID = s3STOCKSTRUCTURE.sMATERIALTYPE RIGHT OUTER JOIN "
                SQLQuery &= "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID "
                ' The RIGHT OUTER JOINs keep the child's description row even when it has no
                ' structure or material row, and sX, sY, sZ and MatDesc are then null.
                SQLQuery &= "WHERE s3STOCKDESCRIPTION.sSTOCKID=" & rst.Fields("bCHILD").Value.ToString

                rstE.Open(SQLQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                rstE.MoveFirst()
                Do While rstE.EOF = False
                    ' Columns are description, our code, child stock ID, BOM row SYSID, X, Y, Z,
                    ' quantity, handing code and material. For example, a BOM row with quantity 4
                    ' for a 600 by 400 by 18 child gives the values 600, 400, 18, 4 in columns
                    ' five to eight.
                    myItem = New ListViewItem(s3GBCode.FixNull(rstE.Fields("sDESCRIPTION").Value))

                    myItem.Checked = False
                    myItem.SubItems.Add(s3GBCode.FixNull(rstE.Fields("sOURCODE").Value))
                    myItem.SubItems.Add(s3GBCode.FixNull(rstE.Fields("sSTOCKID").Value))
                    ' This is the SYSID of the BOM row from rst, not of the child, so each list
                    ' row can be traced back to its BOM line.
                    myItem.SubItems.Add(s3GBCode.FixNull(rst.Fields("SYSID").Value))
                    myItem.SubItems.Add(s3GBCode.FixNullInt(rstE.Fields("sX").Value))
                    myItem.SubItems.Add(s3GBCode.FixNullInt(rstE.Fields("sY").Value))
                    myItem.SubItems.Add(s3GBCode.FixNullInt(rstE.Fields("sZ").Value))
                    myItem.SubItems.Add(s3GBCode.FixNullInt(rst.Fields("bQTY").Value))
                    myItem.SubItems.Add(s3GBCode.FixNull(rst.Fields("hCODE").Value))
                    myItem.SubItems.Add(s3GBCode.FixNull(rstE.Fields("MatDesc").Value))

                    lvBOM.Items.Add(myItem)

                    rstE.MoveNext()
                Loop
                rst.MoveNext()
                ' rstE is closed after each child so it can be opened again with the next child's
                ' query on the next pass.
                rstE.Close()
            Loop
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Getting the BOM information", "Error", False, False)
        End Try

        ' Reached after the catch as well, because the catch does not rethrow.
        rst.Close()
    End Sub

    Private Sub GetLongDesc(ByVal myID As Int64)
        'used to get the long desc
        Try
            Dim rst As New ADODB.Recordset
            Dim SQLQuery As String = ""
            SQLQuery = "SELECT sDESCRIPTION FROM s3STOCKDESCRIPTION WHERE sSTOCKID=" & myID.ToString

            rst.Open(SQLQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)


            ' With a keyset cursor RecordCount gives the real row count. Any exception in this
            ' method is caught and ignored, which leaves lLongDesc showing its previous text.
            If rst.RecordCount > 0 Then
                lLongDesc.Text = rst.Fields("sDESCRIPTION").Value
            Else
                lLongDesc.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets every display control before reading, so a stock ID that has no structure row leaves
    ''' blank dimensions and the neutral handing option selected.
    ''' </summary>
    Private Sub UpdateStructure(ByVal RecNo As Int64)

        Dim rst As New ADODB.Recordset
        Dim rstT As New ADODB.Recordset
        Dim tmpAns As String

        Dim SQLQuery As String


        lXd.Text = ""
        lyd.Text = ""
        lzd.Text = ""

        cbE1.Checked = False
        cbE2.Checked = False
        cbE3.Checked = False
        cbE4.Checked = False

        cbG1.Checked = False
        cbG1.Checked = False
        cbG1.Checked = False
        cbG1.Checked = False

        lMatType.Text = ""

        rbhN.Checked = True

        SQLQuery = "SELECT * FROM s3STOCKSTRUCTURE where sStockID=" & RecNo.ToString

        rst.Open(SQLQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)



        Try
            rst.MoveFirst()

            ' These labels also carry the dimensions into UpdateDrawings, which parses lXd and lyd
            ' with CInt.
            lyd.Text = rst.Fields("sY").Value.ToString
            lXd.Text = rst.Fields("sX").Value.ToString
            lzd.Text = rst.Fields("sZ").Value.ToString

            ' The edge flags are assigned straight from the fields, so a null value throws and
            ' jumps to the Beep, skipping every step after it.
            cbE1.Checked = rst.Fields("sEDGE1").Value
            cbE2.Checked = rst.Fields("sEDGE2").Value
            cbE3.Checked = rst.Fields("sEDGE3").Value
            cbE4.Checked = rst.Fields("sEDGE4").Value
            ' lMatType holds the looked-up description, while lMATTYPECODE keeps the raw material
            ' ID.
            lMatType.Text = GetMatType(rst.Fields("sMATERIALTYPE").Value)
            lMATTYPECODE.Text = rst.Fields("sMATERIALTYPE").Value.ToString

            ' When no material row matches, ExecuteScalar returns Nothing and the label reads
            ' empty, so it shows Unspecified. If the query fails, the label shows "no data"
            ' instead.
            If lMatType.Text = "" Then
                lMatType.Text = "Unspecified"
            End If

            ' Only LH, RH and TH select a handing button, and any other code selects rbhN.
            tmpAns = rst.Fields("sHanding").Value
            Select Case tmpAns
                Case "LH"
                    rbhl.Checked = True
                Case "RH"
                    rbhr.Checked = True
                Case "TH"
                    rbht.Checked = True
                Case Else
                    rbhN.Checked = True
            End Select

            ' A groove counts as present when x or y is nonzero. For example, x=0, y=8, z=5 checks
            ' the box and shows 0, 8, 5, while x=0, y=0 shows 0, 0, 0 whatever z holds.
            If rst.Fields("sGROOVE1x").Value = 0 And rst.Fields("sGROOVE1y").Value = 0 Then
                cbG1.Checked = False
                lgx1.Text = 0
                lgy1.Text = 0
                lgz1.Text = 0
            Else
                cbG1.Checked = True
                lgx1.Text = s3GBCode.FixNull(rst.Fields("sGROOVE1x").Value).ToString
                lgy1.Text = s3GBCode.FixNull(rst.Fields("sGROOVE1y").Value).ToString
                lgz1.Text = s3GBCode.FixNull(rst.Fields("sGROOVE1z").Value).ToString
            End If

            If rst.Fields("sGROOVE2x").Value = 0 And rst.Fields("sGROOVE2y").Value = 0 Then
                cbG2.Checked = False
                lgx2.Text = 0
                lgy2.Text = 0
                lgz2.Text = 0
            Else
                cbG2.Checked = True
                lgx2.Text = s3GBCode.FixNull(rst.Fields("sGROOVE2x").Value).ToString
                lgy2.Text = s3GBCode.FixNull(rst.Fields("sGROOVE2y").Value).ToString
                lgz2.Text = s3GBCode.FixNull(rst.Fields("sGROOVE2z").Value).ToString
            End If

            If rst.Fields("sGROOVE3x").Value = 0 And rst.Fields("sGROOVE3y").Value = 0 Then
                cbG3.Checked = False
                lgx3.Text = 0
                lgy3.Text = 0
                lgz3.Text = 0
            Else
                cbG3.Checked = True
                lgx3.Text = s3GBCode.FixNull(rst.Fields("sGROOVE3x").Value).ToString
                lgy3.Text = s3GBCode.FixNull(rst.Fields("sGROOVE3y").Value).ToString
                lgz3.Text = s3GBCode.FixNull(rst.Fields("sGROOVE3z").Value).ToString
            End If

            If rst.Fields("sGROOVE4x").Value = 0 And rst.Fields("sGROOVE4y").Value = 0 Then
                cbG4.Checked = False
                lgx4.Text = 0
                lgy4.Text = 0
                lgz4.Text = 0
            Else
                cbG4.Checked = True
                lgx4.Text = s3GBCode.FixNull(rst.Fields("sGROOVE4x").Value).ToString
                lgy4.Text = s3GBCode.FixNull(rst.Fields("sGROOVE4y").Value).ToString
                lgz4.Text = s3GBCode.FixNull(rst.Fields("sGROOVE4z").Value).ToString
            End If

            ' Runs after the checkboxes are loaded so that strip visibility matches the record,
            ' and before UpdateDrawings, which needs the dimension labels already filled.
            UpdateAllEdges()

            UpdateDrawings()

            ' Reached only when every earlier step in this block succeeded.
            GetItemImage(RecNo)

        Catch ex As Exception

            ' Any failure while reading the structure only beeps, and the controls filled before
            ' the failure keep their new values.
            Beep()
        End Try


        rst.Close()

    End Sub

    ''' <summary>
    ''' Queries the structure row again for its image blob. A null blob clears pbDrawing and shows
    ''' lNoImage.
    ''' </summary>
    Private Sub GetItemImage(ByVal myID As Int64)
        Dim myStm As New ADODB.Stream
        Dim SQLQuery As String
        Dim myFile As System.IO.FileStream
        Dim myImg As Image

        Dim myPic As New ADODB.Recordset
        SQLQuery = ""
        SQLQuery = "SELECT * FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & myID.ToString

        myPic.Open(SQLQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        Try
            ' If the item has no structure row, reading the field at EOF raises an error, and the
            ' catch shows the image error message.
            If myPic.Fields("sIMAGE").Value Is DBNull.Value Then
                pbDrawing.Image = Nothing
                lNoImage.Visible = True
            Else

                With myStm
                    .Type = ADODB.StreamTypeEnum.adTypeBinary
                    .Open()
                    ' The blob is written to a fixed temp file, overwritten on every call, then
                    ' read back as a file stream for Image.FromStream. Its image is copied, as it
                    ' needs its stream for as long as it is used and the file is closed.
                    .Write(myPic.Fields("sIMAGE"))
                    .SaveToFile(s3GBCode.cnstFILEPATH & "s3TmpImg.tmp", ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                    .Close()
                End With

                myStm = Nothing


                myFile = New System.IO.FileStream(s3GBCode.cnstFILEPATH & "s3TmpImg.tmp", IO.FileMode.Open, IO.FileAccess.Read)

                myImg = New Bitmap(Image.FromStream(myFile))

                pbDrawing.Image = myImg

                myFile.Close()
                lNoImage.Visible = False
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Retrieving the Image for the Item.", "Error", False, False)
        End Try

        myPic.Close()
    End Sub

    ''' <summary>
    ''' ExecuteScalar returns the first column of the first row, which is the description, or
    ''' Nothing when no row matches.
    ''' </summary>
    Private Function GetMatType(ByVal SysID As Int64) As String
        Dim myCmd As OleDb.OleDbCommand
        Dim SQLQuery As String
        SQLQuery = "SELECT TOP 1 sDESCRIPTION from s3MATERIALTYPE where SYSID=" & SysID.ToString

        myCmd = New OleDb.OleDbCommand
        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = SQLQuery

        Try
            GetMatType = myCmd.ExecuteScalar
        Catch ex As Exception
            GetMatType = "no data"
        End Try

    End Function

    ''' <summary>
    ''' Scales an lX by lY rectangle so that its longer side fills 75% of the matching side of the
    ''' panel, centres it, and lines the strip boxes along its four sides. For example, a 200 by 160
    ''' pbEdge with X=600 and Y=400 gives xr=0.25, a 150 by 100 rectangle, and an offset of 25
    ''' across and 30 down from the panel's corner.
    ''' </summary>
    Private Sub UpdateDrawings()
        Dim orX, orY, maxX, maxY As Int32
        Dim xr As Double
        Dim scaledWidth, scaledHeight, lX, lY As Int32

        maxX = pbEdge.Size.Width
        maxY = pbEdge.Size.Height

        ' Called only inside UpdateStructure's Try after the labels are filled, so text that CInt
        ' cannot parse ends in that method's Beep.
        lX = CInt(lXd.Text)
        lY = CInt(lyd.Text)

        ' When lX equals lY the Y branch is used, which gives the same scale.
        If lX > lY Then
            xr = maxX * 0.75 / lX
        Else
            xr = maxY * 0.75 / lY
        End If

        scaledWidth = CInt(lX * xr)
        scaledHeight = CInt(lY * xr)

        pbEdgeWood.Width = scaledWidth
        pbEdgeWood.Height = scaledHeight

        orX = pbEdge.Left + (maxX / 2 - (scaledWidth / 2))
        orY = pbEdge.Top + (maxY / 2 - (scaledHeight / 2))

        pbEdgeWood.Top = orY
        pbEdgeWood.Left = orX

        pbLeftEdge.Left = pbEdgeWood.Left
        pbLeftEdge.Top = pbEdgeWood.Top
        pbLeftEdge.Height = pbEdgeWood.Height

        ' The right strip starts 4 pixels in from the rectangle's right edge so it sits inside the
        ' rectangle, and the bottom strip is placed the same way.
        pbRightEdge.Left = pbEdgeWood.Left + pbEdgeWood.Width - 4
        pbRightEdge.Top = pbEdgeWood.Top
        pbRightEdge.Height = pbEdgeWood.Height

        pbTopEdge.Top = pbEdgeWood.Top
        pbTopEdge.Left = pbEdgeWood.Left
        pbTopEdge.Width = pbEdgeWood.Width

        pbBottomEdge.Top = pbEdgeWood.Top + pbEdgeWood.Height - 4
        pbBottomEdge.Left = pbEdgeWood.Left
        pbBottomEdge.Width = pbEdgeWood.Width


        ' Repeats the same fitting for the groove panel, whose size is read separately from
        ' pbEdge.
        maxX = pbGroove.Size.Width
        maxY = pbGroove.Size.Height

        lX = CInt(lXd.Text)
        lY = CInt(lyd.Text)

        If lX > lY Then
            xr = maxX * 0.75 / lX
        Else
            xr = maxY * 0.75 / lY
        End If

        scaledWidth = CInt(lX * xr)
        scaledHeight = CInt(lY * xr)

        pbGrooveWood.Width = scaledWidth
        pbGrooveWood.Height = scaledHeight

        orX = pbGroove.Left + (maxX / 2 - (scaledWidth / 2))
        orY = pbGroove.Top + (maxY / 2 - (scaledHeight / 2))

        pbGrooveWood.Top = orY
        pbGrooveWood.Left = orX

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
    End Sub

    ''' <summary>
    ''' Matches the checkbox by Name. Edges and grooves 1 to 4 map to the top, right, bottom and
    ''' left strips, and each groove also shows or hides its panel pn1 to pn4.
    ''' </summary>
    Private Sub UpdateEdges(ByRef sender As CheckBox)
        Dim bEdgeIn As Boolean

        ' Check if any of the Edge Checkboxes were affected

        If sender.Name = cbE1.Name Then
            bEdgeIn = sender.Checked
            If bEdgeIn = True Then
                pbTopEdge.Visible = True
            Else
                pbTopEdge.Visible = False
            End If
        End If
        ' +++++++++++++++++++++++++++++++++++++
        If sender.Name = cbE3.Name Then
            bEdgeIn = sender.Checked
            If bEdgeIn = True Then
                pbBottomEdge.Visible = True
            Else
                pbBottomEdge.Visible = False
            End If
        End If

        ' +++++++++++++++++++++++++++++++++++++
        If sender.Name = cbE4.Name Then
            bEdgeIn = sender.Checked()
            If bEdgeIn = True Then
                pbLeftEdge.Visible = True
            Else
                pbLeftEdge.Visible = False
            End If
        End If
        ' +++++++++++++++++++++++++++++++++++++
        If sender.Name = cbE2.Name Then
            bEdgeIn = sender.Checked
            If bEdgeIn = True Then
                pbRightEdge.Visible = True
            Else
                pbRightEdge.Visible = False
            End If
        End If

        If sender.Name = cbG1.Name Then
            bEdgeIn = sender.Checked
            If bEdgeIn Then
                pbTopGroove.Visible = True
                pn1.Visible = True
            Else
                ' Unchecking a groove resets its x, y and z labels to "0", so the labels of a
                ' hidden groove always read zero.
                pbTopGroove.Visible = False
                pn1.Visible = False
                lgx1.Text = "0"
                lgy1.Text = "0"
                lgz1.Text = "0"
            End If
        End If
        If sender.Name = cbG3.Name Then
            bEdgeIn = sender.Checked
            If bEdgeIn Then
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
            bEdgeIn = sender.Checked()
            If bEdgeIn = True Then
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
            bEdgeIn = sender.Checked
            If bEdgeIn Then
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
    ''' Applies the current state of every edge and groove checkbox once. Each call changes only the
    ''' strip, and for grooves the panel, that belongs to its own checkbox.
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

#End Region

    ''' <summary>
    ''' Hands the viewer the same Image object that pbDrawing holds, with the long description as
    ''' its title. If no image is loaded, the viewer opens empty.
    ''' </summary>
    Private Sub pbDrawing_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDrawing.DoubleClick
        Dim f As New frmImageView
        f.lTopBar.Text = lLongDesc.Text
        f.PictureBox2.Image = pbDrawing.Image
        f.PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
        f.WindowState = FormWindowState.Maximized
        f.Show()
    End Sub

    ''' <summary>
    ''' Handles the Paint event of pStruct with an empty body, so nothing extra is drawn on the
    ''' panel.
    ''' </summary>
    Private Sub pStruct_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pStruct.Paint

    End Sub

End Class
