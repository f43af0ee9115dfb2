' Shows and edits the physical structure of one stock item: its X, Y and Z sizes, handing,
' material, weight, sold-by type and image, with a 3D view on AgCanvas3D1 and a work grid in a
' ucStockStruct control. updatePage loads a record into the controls and redraws the canvas, while
' bLoading stops the change handlers from flagging edits during that load. Edits call
' frmStock.updatePrompt, and saveChange later writes them back, refusing when checkDimensions
' finds work lying beyond the new sizes. checkEndWork can stretch work that spans a whole side to
' a new size. Other methods insert, copy and import stock structure rows and images over myDad's
' connections.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.drawing
Imports System.Drawing.imaging
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

''' <summary>
''' Hosted as a non-top-level form filling frmStock's tbStructure tab, as restartUC sets it up.
''' </summary>
Public Class frmStockStructure
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Main application form; its myConnection (ADODB) and myOleConnection (OleDb) carry every
    ''' query here, and it is passed to the s3GBCode helpers.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Host stock form; supplies recordID, the selected ribbon page, updatePrompt, the bulk copy
    ''' options and the tab this form sits in.
    ''' </summary>
    Public frmStock As frmStockRecordsNew
    ''' <summary>
    ''' Stock ID shown on the form; set by updatePage and restartUC and used by most queries.
    ''' </summary>
    Public currStockID As Integer = 0
    ''' <summary>
    ''' saveChange writes nothing while this is False.
    ''' </summary>
    Public bUpdateMade As Boolean = False
    ''' <summary>
    ''' Work grid control currently in spCMain.Panel2; loadWorkTypes disposes the previous one
    ''' before replacing it, and checkEndWork reads and restores its grid filter.
    ''' </summary>
    Public ucStockStructCont As ucStockStruct
    ''' <summary>
    ''' When False, updatePage calls no3D instead of drawing, and no3D swaps the canvas panel for a
    ''' flat wood-grain picture.
    ''' </summary>
    Public b3DEnabled As Boolean = True
    Private bWorkTypeLoaded As Boolean = False
    ''' <summary>
    ''' True while updatePage fills the controls, so the change handlers skip updatePrompt and
    ''' redraws; it starts True until the first load ends.
    ''' </summary>
    Private bLoading As Boolean = True
    Private stockImg As Image
    Private myDialog As New OpenFileDialog
    ''' <summary>
    ''' Splitter positions taken on the first updatePage, where zero means not taken yet; sPos pins
    ''' spCMain and sUCPos is the least position allowed for SplitContainerControl1.
    ''' </summary>
    Private sPos As Integer = 0
    Private sUCPos As Integer = 0
    ''' <summary>
    ''' Cleared by the first updatePage; workSize changes redraw only after that.
    ''' </summary>
    Private firstLoad As Boolean = True
    ''' <summary>
    ''' Scale from item size to picture size, computed by resizeImage and passed on to drawOnItem.
    ''' </summary>
    Private unit As Double = 0.0
    ''' <summary>
    ''' Set once work lines are drawn into the flat picture so later paints skip drawing them again;
    ''' saveChange clears it.
    ''' </summary>
    Public bPainted As Boolean = False

    ''' <summary>
    ''' Loads stock record recID into the form. The work grid and combo lists are rebuilt first, so
    ''' the lists exist before their Text is set; then sold-by, sizes, handing, material, weight and
    ''' image are read, and the 3D view is redrawn only when the Structure page is showing or
    ''' bForceUpdate is True. bLoading stays True throughout so handlers fired by these assignments
    ''' don't flag an edit.
    ''' </summary>
    Public Sub updatePage(ByVal recID As Integer, Optional ByVal bForceUpdate As Boolean = False)
        ' TextEdit1 only feeds the message in TextEdit1_KeyDown, so it is hidden on every load.
        TextEdit1.Visible = False
        bLoading = True
        Me.currStockID = recID
        firstLoad = False

        loadWorkTypes(recID)
        popCombos()
        Dim myReader As ADODB.Recordset
        Dim getStructureSQL As String, soldBy As String
        Dim matID As Integer, texID As Integer = 0

        getStructureSQL = ""
        myReader = New ADODB.Recordset
        myReader.ActiveConnection = myDad.myConnection

        ' The LEFT OUTER JOINs keep the structure row even when its material or handing ID has no
        ' match; those description fields then come back null.
        getStructureSQL = "SELECT * FROM         s3STOCKSTRUCTURE LEFT OUTER JOIN"
        getStructureSQL = getStructureSQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN"
        getStructureSQL = getStructureSQL & " s3ORDERHANDING ON " & _
                          "s3STOCKSTRUCTURE.sHANDING = s3ORDERHANDING.SYSID"
        getStructureSQL = getStructureSQL & " WHERE sStockID=" & recID

        soldBy = s3GBCode.GetText("sSOLDBY", "s3STOCKDESCRIPTION", "sSTOCKID=" & recID.ToString, myDad)

        ' Maps the stored sold-by letter to the radio group index: E to 0, L to 1, A to 2,
        ' anything else to -1 with nothing selected. saveChange does the reverse mapping, so both
        ' must change together.
        Select Case soldBy
            Case "A"
                rgSoldInTypes.SelectedIndex = 2
            Case "E"
                rgSoldInTypes.SelectedIndex = 0
            Case "L"
                rgSoldInTypes.SelectedIndex = 1
            Case Else
                rgSoldInTypes.SelectedIndex = -1
        End Select

        myReader.Open(getStructureSQL)
        If Not myReader.EOF Then
            myReader.MoveFirst()
            ' Looks up the material row by its description, then that material's texture ID, and
            ' hands them to the canvas: setTexture gets the material ID and colourID comes from
            ' getColour(texID).
            matID = s3GBCode.GetID("SYSID", "S3MATERIALTYPE", "SDESCRIPTION = '" & Replace(cbMatType.Text, "'", "''") & "'", myDad)
            texID = s3GBCode.GetID("TEXTID", "agMATERIALTEXTURES", "MATID = " & matID, myDad)
            AgCanvas3D1.myStockStruc = Me
            AgCanvas3D1.setTexture(s3GBCode.GetID("SYSID", "S3MATERIALTYPE", "SDESCRIPTION = '" & Replace(cbMatType.Text, "'", "''") & "'", myDad), False)
            AgCanvas3D1.colourID = AgCanvas3D1.getColour(texID)
            txtY.Text = s3GBCode.FixNullDbl(myReader.Fields("sY").Value)
            txtX.Text = s3GBCode.FixNullDbl(myReader.Fields("sX").Value)
            txtZ.Text = s3GBCode.FixNullDbl(myReader.Fields("sZ").Value)
            cbHanding.Text = s3GBCode.FixNull(myReader.Fields("hDESCRIPTION").Value)
            cbMatType.Text = s3GBCode.FixNull(myReader.Fields("sDESCRIPTION").Value)
            txtWeight.Text = s3GBCode.FixNullDbl(myReader.Fields("sWEIGHT").Value)

            ' When an image is stored, it is written out to stock.jpg under cnstFILEPATH and the
            ' picture box loads it from that path.
            If myReader.Fields("sIMAGE").Value IsNot DBNull.Value Then
                Me.PictureBox1.Image = Nothing
                s3GBCode.GetFileFromDB("sImage", "s3STOCKSTRUCTURE", "sStockID=" & recID, s3GBCode.cnstFILEPATH & "\stock.jpg", myDad)
                Me.PictureBox1.ImageLocation = s3GBCode.cnstFILEPATH & "\stock.jpg"
                Me.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                stockImg = PictureBox1.Image
                PictureBox1.Visible = True
                lblNoImage.Visible = False
            Else
                Me.PictureBox1.Image = Nothing
                Me.PictureBox1.ImageLocation = ""
                lblNoImage.Visible = True
            End If
        Else
            ' No structure row for this stock: the size, handing and material fields and the image
            ' are cleared.
            txtY.Text = ""
            txtX.Text = ""
            txtZ.Text = ""
            cbHanding.Text = ""
            cbMatType.Text = ""
            Me.PictureBox1.Image = Nothing
            lblNoImage.Visible = True
        End If

        ' The 3D draw runs only for the visible Structure page or when the caller forces it; a
        ' failure while drawing falls back to no3D.
        If frmStock.rbPgDetails.SelectedPage.Name = frmStock.rbStructure.Name Or bForceUpdate Then
            If b3DEnabled Then
                Try
                    AgCanvas3D1.myStockStruc = Me
                    AgCanvas3D1.DrawParts(myDad, recID, 0, 1, True)
                    btnRecentre.PerformClick()
                    AgCanvas3D1.rotate()
                    changeZoom()
                Catch ex As Exception
                    no3D()
                End Try
            Else
                no3D()
            End If

        End If

        Me.LabelControl8.Text = "Out"
        Me.LabelControl9.Text = "In"

        ' The zoom bar works in hundreds of canvas zoom units: a canvas range of 500 to 2000 gives
        ' the bar 5 to 20.
        zoomBar.Properties.Maximum = AgCanvas3D1.sbZoom.Maximum / 100
        zoomBar.Properties.Minimum = AgCanvas3D1.sbZoom.Minimum / 100
        btnRecentre.PerformClick()
        myReader.Close()
        bLoading = False
        ' The splitter positions are taken once, at the first load, and also set as the panels'
        ' minimum sizes.
        If sPos = 0 Then
            sPos = spCMain.SplitterPosition
            spCMain.Panel1.MinSize = sPos
        End If
        If sUCPos = 0 Then
            sUCPos = SplitContainerControl1.SplitterPosition
            SplitContainerControl1.Panel1.MinSize = sUCPos
        End If
    End Sub

    ''' <summary>
    ''' Sizes pBox to the item's X by Y footprint times unit and keeps it inside the splitter
    ''' bounds. When both sizes fit in SplitContainerControl1.Panel1, unit is 1; otherwise unit is
    ''' the panel-to-item ratio on the longer of X and Y. Example: panel 400 by 300, X 800, Y 600
    ''' gives PscaleX = 0.5 and PscaleY = 0.5, X is the longer, so unit = 0.5 and pBox becomes 400
    ''' by 300. The text boxes are divided and compared through implicit numeric conversion, so they
    ''' need non-zero numbers.
    ''' </summary>
    Public Sub resizeImage(ByVal pBox As DevExpress.XtraEditors.PictureEdit)
        pBox.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Dim PscaleX, PscaleY As Double
        PscaleX = SplitContainerControl1.Panel1.Width / txtX.Text
        PscaleY = SplitContainerControl1.Panel1.Height / txtY.Text

        If txtX.Text < SplitContainerControl1.Panel1.Width And txtY.Text < SplitContainerControl1.Panel1.Height Then
            unit = 1
        Else
            If txtX.Text < SplitContainerControl1.Panel1.Width Then
                PscaleX = txtX.Text / SplitContainerControl1.Panel1.Width
            End If
            If SplitContainerControl1.Panel1.Height > txtY.Text Then
                PscaleY = txtY.Text / SplitContainerControl1.Panel1.Height
            End If
            If CDbl(txtX.Text) > CDbl(txtY.Text) Then
                unit = PscaleX
            Else
                unit = PscaleY
            End If
        End If
        pBox.Size = New Size((txtX.Text * unit), (txtY.Text * unit))
        ' If the box would run past the SplitContainerControl1 splitter or the spCMain splitter,
        ' it is moved left or up so its far edge sits on that splitter.
        If pBox.Location.X + pBox.Width > SplitContainerControl1.SplitterPosition Then pBox.Location = New Point(SplitContainerControl1.SplitterPosition - pBox.Width, pBox.Location.Y)
        If pBox.Location.Y + pBox.Height > spCMain.SplitterPosition Then pBox.Location = New Point(pBox.Location.X, spCMain.SplitterPosition - pBox.Height)
    End Sub

    ''' <summary>
    ''' Replaces the canvas panel's contents with a flat PictureEdit showing the wood-grain resource
    ''' stretched to the item's scaled size, and hooks PictureEdit1_Paint to draw work lines on it.
    ''' Nothing happens while b3DEnabled is True, so the calls from updatePage only change the view
    ''' when 3D is switched off.
    ''' </summary>
    Public Sub no3D()
        If b3DEnabled = False Then
            SplitContainerControl1.Panel1.Controls.Clear()
            Dim myOffScreen As Bitmap
            Dim myImage As Bitmap
            Dim newPicBox As New DevExpress.XtraEditors.PictureEdit

            newPicBox.Location = New Point(37, 42)
            ' resizeImage must run before the bitmap is built, since the bitmap takes newPicBox's
            ' new width and height.
            resizeImage(newPicBox)
            myImage = My.Resources.WoodGrainAcross
            myOffScreen = New Bitmap(CType(myImage, Image), New Size(newPicBox.Width, newPicBox.Height))
            newPicBox.Image = myOffScreen
            SplitContainerControl1.Panel1.Controls.Add(newPicBox)
            AddHandler newPicBox.Paint, AddressOf PictureEdit1_Paint
        End If
    End Sub

    ''' <summary>
    ''' Draws each side-2 work row of the current stock as a line straight onto pBox.Image, scaling
    ''' item coordinates to image pixels. Each coordinate is divided by the item size and multiplied
    ''' by the image size: with startX 100, txtX 800 and an image 400 pixels wide, x1 = 100 / 800 *
    ''' 400 = 50. The image is changed in place, which is why PictureEdit1_Paint draws only once per
    ''' bPainted cycle.
    ''' </summary>
    Public Sub drawOnItem(ByVal pBox As DevExpress.XtraEditors.PictureEdit, ByVal scale As Double)
        scale = 1
        Dim imgW, imgH As Integer

        imgW = pBox.Image.Width
        imgH = pBox.Image.Height

        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(pBox.Image)

        Dim intHeight As Integer, intWidth As Integer, intTop As Integer, intLeft As Integer
        Dim sString As String = ""
        Dim sSQLStructure As String
        Dim sqlCommand As OleDbCommand
        Dim myPen As Pen
        Dim mPenColour As Integer

        Dim myReader As OleDbDataReader
        Dim scaleX As Double
        Dim scaleY As Double

        sSQLStructure = "SELECT     agROUTETYPETYPES.sCOL, agSTOCKSTRUCTURE.startX, agSTOCKSTRUCTURE.startY, agSTOCKSTRUCTURE.startZ, agSTOCKSTRUCTURE.endX, "
        sSQLStructure = sSQLStructure & " agSTOCKSTRUCTURE.endY, agSTOCKSTRUCTURE.endZ, agSTOCKSTRUCTURE.sideNumber"
        sSQLStructure = sSQLStructure & " FROM       agSTOCKSTRUCTURE INNER JOIN"
        sSQLStructure = sSQLStructure & " agROUTETYPETYPES ON agSTOCKSTRUCTURE.RouteCode = agROUTETYPETYPES.SYSROUTETYPETYPES"
        sSQLStructure = sSQLStructure & " WHERE SSTOCKID = " & currStockID & " AND SIDENUMBER = 2"
        ' An 8-pixel pen whose colour is set per row.
        myPen = New Pen(Brushes.Yellow, 8)
        sqlCommand = New OleDbCommand(sSQLStructure, myDad.myOleConnection)
        myReader = sqlCommand.ExecuteReader

        While myReader.Read()
            ' A null or zero sCOL draws black; any other value is read as a 32-bit ARGB integer.
            If s3GBCode.FixNullInt(myReader("sCOL")) = 0 Then
                myPen.Color = Color.Black
            Else
                myPen.Color = Color.FromArgb(myReader("sCOL"))
            End If
            Dim x1, x2, y1, y2 As Double
            x1 = 0
            x2 = 0
            y1 = 0
            y2 = 0
            x1 = ((myReader("startX") / txtX.Text) * imgW)
            x2 = ((myReader("endX") / txtX.Text) * imgW)
            y1 = ((myReader("startY") / txtY.Text) * imgH)
            y2 = ((myReader("endY") / txtY.Text) * imgH)
            g.DrawLine(myPen, CInt(x1), CInt(y1), CInt(x2), CInt(y2))


        End While
        myReader.Close()
        ' Disposing the Graphics ends drawing; the lines stay in the bitmap.
        g.Dispose()

    End Sub

    ''' <summary>
    ''' Rebuilds this page from scratch: a new frmStockStructure gets the same main form, stock form
    ''' and stock ID, is embedded in frmStock.tbStructure as a non-top-level form filling the tab,
    ''' drawn, loaded by updatePage and recorded as frmStock.frmStructure. The current instance is
    ''' disposed through BeginInvoke, so disposal waits until the running event handler, such as
    ''' btnReset's click, has returned. Without a window handle this instance is not disposed here.
    ''' </summary>
    Public Sub restartUC()
        Dim myNewPage As New frmStockStructure
        myNewPage.AgCanvas3D1.myDadMain = myDad
        myNewPage.myDad = myDad
        myNewPage.currStockID = currStockID
        myNewPage.frmStock = frmStock
        ' Clearing the tab takes this form out of it; the new page is added at the end, after it
        ' has been drawn and loaded.
        frmStock.tbStructure.Controls.Clear()
        If Me.IsHandleCreated Then Me.BeginInvoke(New MethodInvoker(AddressOf Dispose))
        myNewPage.TopLevel = False
        myNewPage.Visible = True
        myNewPage.Dock = DockStyle.Fill
        myNewPage.BringToFront()
        myNewPage.AgCanvas3D1.myStockStruc = myNewPage
        ' The new canvas starts with colour and texture ID 0 before updatePage loads the record.
        myNewPage.AgCanvas3D1.colourID = myNewPage.AgCanvas3D1.getColour(0)
        myNewPage.AgCanvas3D1.setTexture(0, False)

        myNewPage.AgCanvas3D1.DrawParts(myDad, frmStock.recordID, 0, 1, True)
        myNewPage.AgCanvas3D1.rotate()
        myNewPage.changeZoom()
        myNewPage.updatePage(frmStock.recordID, False)
        frmStock.frmStructure = myNewPage
        frmStock.tbStructure.Controls.Add(myNewPage)

    End Sub


    ''' <summary>
    ''' Refills the handing and material combos from their lookup tables in description order,
    ''' reusing one recordset for both queries. Both lists are cleared first, so repeated calls add
    ''' no duplicates, and an empty table leaves its combo empty.
    ''' </summary>
    Public Sub popCombos()
        Dim sqlRs As ADODB.Recordset
        cbHanding.Properties.Items.Clear()
        cbMatType.Properties.Items.Clear()
        sqlRs = New ADODB.Recordset
        sqlRs.ActiveConnection = myDad.myConnection
        sqlRs.Open("SELECT hDescription FROM dbo.s3ORDERHANDING ORDER BY hDescription")
        If Not sqlRs.EOF Then
            sqlRs.MoveFirst()
            While Not sqlRs.EOF
                cbHanding.Properties.Items.Add(sqlRs.Fields("hDescription").Value)
                sqlRs.MoveNext()
            End While
        End If

        sqlRs.Close()
        sqlRs.Open("SELECT SDescription FROM dbo.s3MATERIALTYPE ORDER BY SDescription")
        If Not sqlRs.EOF Then
            sqlRs.MoveFirst()
            While Not sqlRs.EOF
                cbMatType.Properties.Items.Add(sqlRs.Fields("SDescription").Value)
                sqlRs.MoveNext()
            End While
        End If
        sqlRs.Close()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWTypes.Click
    End Sub

    ''' <summary>
    ''' Replaces the work grid in spCMain.Panel2 with a new ucStockStruct tied to this form, fills
    ''' its work-type list and loads all work for frmStock.recordID under the ALL type. The previous
    ''' control is disposed before the panel is cleared, and ucStockStructCont points at the new
    ''' control before loadStructure runs.
    ''' </summary>
    Public Sub loadWorkTypes(ByVal recID As Integer)


        bWorkTypeLoaded = True


        Dim ucStockStruct As New ucStockStruct
        ucStockStruct.myStockStruc = Me
        ucStockStruct.myDAD = myDad
        If ucStockStructCont IsNot Nothing Then ucStockStructCont.Dispose()
        spCMain.Panel2.Controls.Clear()
        ucStockStruct.Dock = DockStyle.Fill
        ucStockStruct.Visible = True
        ucStockStruct.BringToFront()
        Me.spCMain.Panel2.Controls.Add(ucStockStruct)
        ucStockStruct.addHandle()

        ucStockStruct.popWorkType(frmStock.recordID)
        CType(ucStockStruct.cbWorkType, DevExpress.XtraEditors.TextEdit).Text = "ALL"
        Dim command As OleDbCommand
        command = New OleDbCommand
        command.Connection = myDad.myOleConnection
        ucStockStructCont = ucStockStruct
        ucStockStruct.loadStructure(frmStock.recordID, "ALL")

    End Sub

    ''' <summary>
    ''' Shared by the handing and material combos. A material change looks up the material ID, then
    ''' its texture ID in agMATERIALTEXTURES, and retextures the canvas; either change, outside a
    ''' load, calls frmStock.updatePrompt for the structure page.
    ''' </summary>
    Private Sub combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbHanding.SelectedIndexChanged, cbMatType.SelectedIndexChanged
        If sender.name = "cbMatType" Then
            Dim matID As Integer = 0, texID As Integer = 0

            ' Quotes in the description are doubled so the text stays inside its SQL string
            ' literal.
            matID = s3GBCode.GetID("SYSID", "S3MATERIALTYPE", "SDESCRIPTION = '" & Replace(cbMatType.Text, "'", "''") & "'", myDad)
            texID = s3GBCode.GetID("TEXTID", "agMATERIALTEXTURES", "MATID = " & matID, myDad)

            AgCanvas3D1.setTexture(matID, False)
            AgCanvas3D1.colourID = AgCanvas3D1.getColour(texID)
        End If
        If Not bLoading Then
            frmStock.updatePrompt(True, "structure")
        End If
    End Sub

    ''' <summary>
    ''' Looks for work on the current stock that starts at 0 and ends at oldVal, the old size, in
    ''' the given dimension, and offers to stretch it to the new size in the text box. The column
    ''' carrying the dimension depends on the side: for X it is ENDX on sides 2, 4, 5 and 6 and ENDZ
    ''' on sides 1 and 3; for Y it is ENDY on sides 1 to 4 and ENDZ on 5 and 6. Returns True only
    ''' when the user accepts and the update runs without an exception; the grid's filter string is
    ''' put back before returning.
    ''' </summary>
    Public Function checkEndWork(ByVal dimension As String, ByVal oldVal As Integer) As Boolean
        Dim currFilter As String = ucStockStructCont.grdViewStructure.ActiveFilterString
        Dim strSQL As String = ""
        checkEndWork = False

        Dim command As New OleDbCommand
        command.Connection = myDad.myOleConnection
        If dimension = "X" Then
            command.CommandText = "SELECT COUNT(SSTOCKID) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & currStockID & " AND (" & _
                                  "(STARTX = 0 AND ENDX = " & oldVal & " AND SIDENUMBER IN (2,4,5,6)) OR (STARTZ = 0 AND ENDZ = " & oldVal & " AND SIDENUMBER IN (1,3)))"


        ElseIf dimension = "Y" Then
            command.CommandText = "SELECT COUNT(SSTOCKID) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & currStockID & " AND (" & _
                                  "(STARTY = 0 AND ENDY = " & oldVal & " AND SIDENUMBER IN (1,2,3,4)) OR (STARTZ = 0 AND ENDZ = " & oldVal & " AND SIDENUMBER IN (5,6)))"

        ElseIf dimension = "Z" Then
            command.CommandText = "SELECT COUNT(SSTOCKID) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & currStockID & " AND (" & _
                                  "(STARTX = 0 AND ENDX = " & oldVal & " AND SIDENUMBER IN (1,3)) OR (STARTY = 0 OR STARTY = " & oldVal & " AND SIDENUMBER IN(5,6)) OR " & _
                                  "(STARTZ = 0 AND ENDZ = " & oldVal & " AND SIDENUMBER IN (2,4)))"

        End If
        ' A count above zero means at least one work row spans the full old size; the resize
        ' prompt is shown only then.
        If s3GBCode.FixNullInt(command.ExecuteScalar) > 0 Then
            If s3GBCode.cMsgBox("Resize Work", "No", "This item has some work that goes to the full extents of the " & dimension & " dimension, would you like to resize this work?", "Resize Work") = 1 Then
                Dim commandText As String = ""
                ' Example for X: with oldVal 800 and txtX now 900, a side-2 row from STARTX 0 to
                ' ENDX 800 becomes 0 to 900, and a side-1 row from STARTZ 0 to ENDZ 800 gets ENDZ
                ' 900. Val reads the leading number of the text, giving 0 when there is none.
                Select Case dimension
                    Case "X"
                        commandText = ("UPDATE AGSTOCKSTRUCTURE SET ENDX = " & Val(txtX.Text) & " WHERE SSTOCKID = " & currStockID & " AND STARTX = 0 AND ENDX = " & oldVal & " AND SIDENUMBER IN (2,4,5,6)" & _
                                       " UPDATE AGSTOCKSTRUCTURE SET ENDZ = " & Val(txtX.Text) & " WHERE SSTOCKID = " & currStockID & " AND STARTZ = 0 AND ENDZ = " & oldVal & " AND SIDENUMBER IN(1,3);")

                    Case "Y"
                        commandText = ("UPDATE AGSTOCKSTRUCTURE SET ENDY = " & Val(txtY.Text) & " WHERE SSTOCKID = " & currStockID & " AND STARTY = 0 AND ENDY = " & oldVal & " AND SIDENUMBER IN(1,2,3,4);" & _
                                       " UPDATE AGSTOCKSTRUCTURE SET ENDZ = " & Val(txtY.Text) & " WHERE SSTOCKID = " & currStockID & " AND STARTZ = 0 AND ENDZ = " & oldVal & " AND SIDENUMBER IN(5,6);")

                    Case "Z"
                        commandText = ("UPDATE AGSTOCKSTRUCTURE SET ENDZ = " & Val(txtZ.Text) & " WHERE SSTOCKID = " & currStockID & " AND STARTZ = 0 AND STARTZ = " & oldVal & " AND SIDENUMBER IN(2,4);" & _
                                       " UPDATE AGSTOCKSTRUCTURE SET ENDX = " & Val(txtZ.Text) & " WHERE SSTOCKID = " & currStockID & " AND STARTX = 0 AND STARTX = " & oldVal & " AND SIDENUMBER IN(1,3);" & _
                                       " UPDATE AGSTOCKSTRUCTURE SET ENDY = " & Val(txtZ.Text) & " WHERE SSTOCKID = " & currStockID & " AND STARTY = 0 AND STARTY = " & oldVal & " AND SIDENUMBER IN(5,6);")


                End Select

                If commandText <> "" Then
                    command.CommandText = commandText
                    Try
                        ' Errors are swallowed, leaving the result False. After a success the grid
                        ' is reloaded for the work type that was showing: the combo is set to ALL
                        ' and the saved type is passed to loadStructure.
                        command.ExecuteScalar()
                        Dim wType As String = ucStockStructCont.cbWorkType.Text
                        ucStockStructCont.cbWorkType.Text = "ALL"
                        ucStockStructCont.loadStructure(currStockID, wType)
                        checkEndWork = True
                    Catch ex As Exception

                    End Try
                End If

            Else
                checkEndWork = False

            End If
        End If
        ucStockStructCont.grdViewStructure.ActiveFilterString = currFilter
    End Function

    ''' <summary>
    ''' True only when all three sizes are above zero. The text is converted to numbers implicitly,
    ''' so callers need numeric text in all three boxes.
    ''' </summary>
    Public Function checkInput() As Boolean
        If txtX.Text > 0 And txtY.Text > 0 And txtZ.Text > 0 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Enter in a size or weight box validates it at once. A negative or non-numeric value is replaced
    ''' by the stored value.
    ''' </summary>
    Private Sub txtBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtX.KeyDown, txtY.KeyDown, txtZ.KeyDown, txtWeight.KeyDown

        ' Keys pressed during a load are ignored.
        If Not bLoading Then
            Dim moveOn As Boolean = False
            ' Keys.Return and Keys.Enter share one value, so either test matches the Enter key.
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Enter Then

                Dim textBoxName As Object = sender.name
                If textBoxName = "txtX" Then
                    ' OrElse keeps the "< 0" comparison from running on non-numeric text, where
                    ' the implicit conversion would throw.
                    If Not s3GBCode.IsNumber(txtX.Text) OrElse txtX.Text < 0 Then txtX.Text = s3GBCode.FixNullInt(s3GBCode.GetID("SX", "S3STOCKSTRUCTURE", "SSTOCKID = " & currStockID, myDad))
                ElseIf textBoxName = "txtY" Then
                    If Not s3GBCode.IsNumber(txtY.Text) OrElse txtY.Text < 0 Then txtY.Text = s3GBCode.FixNullInt(s3GBCode.GetID("SY", "S3STOCKSTRUCTURE", "SSTOCKID = " & currStockID, myDad))
                ElseIf textBoxName = "txtZ" Then
                    If Not s3GBCode.IsNumber(txtZ.Text) OrElse txtZ.Text < 0 Then txtZ.Text = s3GBCode.FixNullInt(s3GBCode.GetID("SZ", "S3STOCKSTRUCTURE", "SSTOCKID = " & currStockID, myDad))
                ElseIf textBoxName = "txtWeight" Then
                    If s3GBCode.IsNumber(txtWeight.Text) Then
                        If txtWeight.Text < 0 Then
                            txtWeight.Text = s3GBCode.FixNullInt(s3GBCode.GetID("SWEIGHT", "S3STOCKSTRUCTURE", "SSTOCKID = " & currStockID, myDad))
                        Else
                            moveOn = True
                        End If
                    Else
                        txtWeight.Text = s3GBCode.FixNullInt(s3GBCode.GetID("SWEIGHT", "S3STOCKSTRUCTURE", "SSTOCKID = " & currStockID, myDad))
                    End If
                End If
                ' Size boxes go on to the routing checks; the weight box only flags an edit, and
                ' only when its typed value was kept.
                If Not sender.name = "txtWeight" Then
                    ' Focus moves to frmStock's Update button.
                    frmStock.btnUpdate.Focus()

                    ' The old sizes come from the database, since the text boxes already hold the
                    ' new ones; checkEndWork matches work against these.
                    Dim txtboxX As Integer = s3GBCode.FixNullInt(s3GBCode.GetID("SX", "S3STOCKSTRUCTURE", "SSTOCKID = " & currStockID, myDad))
                    Dim txtBoxY As Integer = s3GBCode.FixNullInt(s3GBCode.GetID("SY", "S3STOCKSTRUCTURE", "SSTOCKID = " & currStockID, myDad))

                    ' checkDimensions returns True when some work lies beyond the new size. When
                    ' none does, the edit is flagged and work spanning the old full size can still
                    ' be stretched.
                    If Not checkDimensions(CType(sender.name, String)) Then
                        frmStock.updatePrompt(True, "structure")
                        If sender.name = "txtX" Then
                            checkEndWork("X", txtboxX)
                        ElseIf sender.Name = "txtY" Then
                            checkEndWork("Y", txtBoxY)
                        End If
                        btnRecentre.PerformClick()
                    Else
                        ' Some work lies beyond the new size: unless checkEndWork stretched it,
                        ' the box goes back to the stored size and the user is told to change the
                        ' routing first. txtZ gets no checkEndWork call, so a Z edit with work
                        ' beyond it is always reverted.
                        Dim haveUpdated As Boolean = False
                        If sender.name = "txtX" Then
                            haveUpdated = checkEndWork("X", txtboxX)
                        ElseIf sender.Name = "txtY" Then
                            haveUpdated = checkEndWork("Y", txtBoxY)
                        End If
                        If Not haveUpdated Then
                            Dim orgStruct As String = ""
                            Select Case sender.name
                                Case "txtX"
                                    orgStruct = "X"
                                    txtX.Text = s3GBCode.FixNullInt(s3GBCode.GetID("SX", "S3STOCKSTRUCTURE", "SSTOCKID = " & currStockID, myDad))
                                Case "txtY"
                                    orgStruct = "Y"
                                    txtY.Text = s3GBCode.FixNullInt(s3GBCode.GetID("SY", "S3STOCKSTRUCTURE", "SSTOCKID = " & currStockID, myDad))
                                Case "txtZ"
                                    orgStruct = "Z"
                                    txtZ.Text = s3GBCode.FixNullInt(s3GBCode.GetID("SZ", "S3STOCKSTRUCTURE", "SSTOCKID = " & currStockID, myDad))
                            End Select
                            s3GBCode.cMsgBoxOK("OK", "You need to change your routing " & orgStruct & " co-ordinates before changing the dimension of this item.", _
                                   "Routing Dimension Warning", True, True)
                        Else
                            frmStock.updatePrompt(True, "structure")
                        End If

                    End If
                Else
                    If moveOn Then frmStock.updatePrompt(True, "structure")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts work rows on frmStock.recordID lying past the size in the named text box and returns
    ''' True if there are any; with txtX at 700, a side-2 row ending at ENDX 800 makes it True. When
    ''' the item has sides, only the columns carrying that dimension are checked: X on STARTX/ENDX
    ''' of sides 2, 4, 5 and 6; Y on STARTY/ENDY of sides 1 to 4; Z on the X columns of sides 1 and
    ''' 3 and the Y columns of sides 5 and 6. Otherwise every coordinate is checked against all
    ''' three sizes, whatever the argument.
    ''' </summary>
    Public Function checkDimensions(ByVal dimension As String) As Boolean
        Dim resNo As Integer = 0
        Dim command As New OleDbCommand
        Dim strCommand As String = ""
        command.Connection = myDad.myOleConnection
        If AgCanvas3D1.itemHasSides(currStockID, 0) Then
            Select Case dimension
                Case "txtX"
                    Dim xVal As Double = CDbl(txtX.Text)
                    strCommand = "SELECT COUNT(SYSSTOCKSTRUCTURE) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & frmStock.recordID & " AND "
                    strCommand = strCommand & "(SIDENUMBER = 2 OR SIDENUMBER = 4 OR SIDENUMBER = 5 OR SIDENUMBER = 6) AND (STARTX > ? OR ENDX > ?)"
                    ' OleDb parameters are positional, so the AddWithValue calls must follow the
                    ' order of the question marks in the text.
                    command.Parameters.AddWithValue("?", xVal)
                    command.Parameters.AddWithValue("?", xVal)
                Case "txtY"
                    Dim yVal As Double = CDbl(txtY.Text)
                    strCommand = "SELECT COUNT(SYSSTOCKSTRUCTURE) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & frmStock.recordID & " AND "
                    strCommand = strCommand & "(SIDENUMBER = 1 OR SIDENUMBER = 2 OR SIDENUMBER = 3 OR SIDENUMBER = 4) AND (STARTY > ? OR ENDY > ?)"
                    command.Parameters.AddWithValue("?", yVal)
                    command.Parameters.AddWithValue("?", yVal)

                Case "txtZ"
                    Dim zVal As Double = CDbl(txtZ.Text)
                    strCommand = "SELECT COUNT(SYSSTOCKSTRUCTURE) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & frmStock.recordID & " AND "
                    strCommand = strCommand & "((SIDENUMBER = 1 OR SIDENUMBER = 3) AND (STARTX > ? OR ENDX > ?) OR "
                    strCommand = strCommand & "((SIDENUMBER = 5 OR SIDENUMBER = 6) AND (STARTY > ? OR ENDY > ?)))"
                    command.Parameters.AddWithValue("?", zVal)
                    command.Parameters.AddWithValue("?", zVal)
                    command.Parameters.AddWithValue("?", zVal)
                    command.Parameters.AddWithValue("?", zVal)
            End Select
        Else
            Dim xAll As Double = CDbl(txtX.Text)
            Dim yAll As Double = CDbl(txtY.Text)
            Dim zAll As Double = CDbl(txtZ.Text)
            strCommand = "SELECT COUNT(SYSSTOCKSTRUCTURE) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & frmStock.recordID & " AND (STARTX > ? OR ENDX > ? OR "
            strCommand = strCommand & "STARTY > ? OR ENDY > ? OR STARTZ > ? OR ENDZ > ?)"
            command.Parameters.AddWithValue("?", xAll)
            command.Parameters.AddWithValue("?", xAll)
            command.Parameters.AddWithValue("?", yAll)
            command.Parameters.AddWithValue("?", yAll)
            command.Parameters.AddWithValue("?", zAll)
            command.Parameters.AddWithValue("?", zAll)
        End If
        command.CommandText = strCommand
        ' The count is converted implicitly to Integer.
        resNo = command.ExecuteScalar
        If resNo > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Opens the picture picker only when CanUserAccessNew allows this form and button for the
    ''' current user.
    ''' </summary>
    Private Sub btnAddPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPic.Click
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString) Then
            changePicture()
        End If
    End Sub
    ''' <summary>
    ''' Double-click opens the current image maximised in frmImageView, titled with the stock code;
    ''' nothing happens without an image.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        If Not PictureBox1.Image Is Nothing Then
            Dim imagePopup As New frmImageView
            imagePopup.lTopBar.Text = frmStock.txtStockCode.Text
            imagePopup.PictureBox2.Image = PictureBox1.Image
            imagePopup.PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
            imagePopup.WindowState = FormWindowState.Maximized
            imagePopup.Show()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an image file and, after a confirmation, stores it in
    ''' s3STOCKSTRUCTURE.sImage for the current stock and shows it. The file goes into the database,
    ''' is read back from the database over the same path, and the picture box loads that path. Any
    ''' exception is swallowed with no message.
    ''' </summary>
    Public Sub changePicture()
        myDialog.Filter = "Picture Files (*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif)|*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif"
        myDialog.Title = "Select the Image to Add"
        myDialog.InitialDirectory = s3GBCode.cnstFILEPATH
        ' Cancelling the dialog or an empty file name ends the method with no change.
        If myDialog.ShowDialog() = DialogResult.OK AndAlso Not (myDialog.FileName = "") Then

            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Add the Image to this Item?", "Confirm Adding Image") = 1 Then
                Try
                    s3GBCode.PutFileIntoDB("sImage", "s3STOCKSTRUCTURE", "sStockID=" & currStockID, myDialog.FileName, myDad)
                    s3GBCode.GetFileFromDB("sImage", "s3STOCKSTRUCTURE", "sStockID=" & currStockID, myDialog.FileName, myDad)
                    Me.PictureBox1.ImageLocation = myDialog.FileName
                    Me.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                    stockImg = PictureBox1.Image
                    lblNoImage.Visible = False
                    PictureBox1.Visible = True
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the access check and a confirmation, sets sIMAGE to NULL for the current stock and
    ''' clears the picture; success and failure each get a message.
    ''' </summary>
    Private Sub btnRemImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemImage.Click
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString) = True Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Remove the Image?", "Confirm Image Removal") = 1 Then

                Try
                    Dim myCommand As New OleDbCommand
                    myCommand.CommandText = "UPDATE s3STOCKSTRUCTURE SET sIMAGE=NULL WHERE sSTOCKID=" & currStockID
                    myCommand.Connection = myDad.myOleConnection
                    myCommand.ExecuteScalar()

                    Me.PictureBox1.Image = Nothing
                    lblNoImage.Visible = True
                    s3GBCode.cMsgBoxOK("Ok", "The Image was Removed from the Item.", "Image Removed")
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "There was an Error Removing the Image.", "Error")
                End Try

            End If

        End If
    End Sub

    ''' <summary>
    ''' Writes the edited structure for stockID in one batch: sizes, handing and material IDs looked
    ''' up from the combo texts, weight, and the sold-by letter on s3STOCKDESCRIPTION. Nothing
    ''' happens unless bUpdateMade is set and checkInput passes, and a message refuses the save when
    ''' checkDimensions finds work beyond any of the three sizes. After a successful write the 3D
    ''' view is redrawn and bPainted is cleared so the flat picture's work lines are drawn again on
    ''' the next paint.
    ''' </summary>
    Public Sub saveChange(ByVal stockID As Integer)
        Dim sTable As String = ""

        Dim command As New OleDbCommand
        command.Connection = myDad.myOleConnection
        If bUpdateMade Then

            If checkInput() Then
                ' All three checks run, since And does not short-circuit, each as its own query.
                If Not checkDimensions("txtX") And Not checkDimensions("txtY") And Not checkDimensions("txtZ") Then

                    ' An empty weight is saved as 0.
                    If txtWeight.Text = "" Then txtWeight.Text = 0
                    sTable = "UPDATE S3STOCKSTRUCTURE SET SX = " & s3GBCode.FixNullDbl(txtX.Text) & ", SY = " & s3GBCode.FixNullDbl(txtY.Text) & _
                             ", SZ = " & s3GBCode.FixNullDbl(txtZ.Text)
                    sTable = sTable & ", SHANDING = " & s3GBCode.GetID("SYSID", "s3ORDERHANDING", "HDESCRIPTION = '" & Replace(cbHanding.Text, "'", "''") & "'", myDad)
                    sTable = sTable & ", SMATERIALTYPE = " & s3GBCode.GetID("SYSID", "s3MATERIALTYPE", "SDESCRIPTION = '" & Replace(cbMatType.Text, "'", "''") & "'", myDad)
                    sTable = sTable & ", SWEIGHT = ?"
                    sTable = sTable & " WHERE SSTOCKID = " & stockID


                    Try
                        Dim sSoldByText As String = ""
                        ' Reverse of the mapping in updatePage: index 0 to E, 1 to L, 2 to A; no
                        ' selection saves an empty string.
                        Select Case rgSoldInTypes.SelectedIndex
                            Case 0
                                sSoldByText = "E"
                            Case 1
                                sSoldByText = "L"
                            Case 2
                                sSoldByText = "A"
                            Case Else
                                sSoldByText = ""
                        End Select

                        ' Both UPDATEs share one command text, separated by a semicolon; the
                        ' weight parameter binds to the single "?" in the first.
                        sTable = sTable & "; UPDATE s3STOCKDESCRIPTION SET SSOLDBY = '" & sSoldByText & "' WHERE SSTOCKID = " & stockID

                        command.CommandText = sTable
                        command.Parameters.AddWithValue("?", txtWeight.Text)
                        command.ExecuteScalar()
                        ' A redraw failure is ignored so it is not reported as a failed save.
                        Try
                            AgCanvas3D1.myStockStruc = Me
                            AgCanvas3D1.DrawParts(myDad, stockID, 0, 1, True)
                            AgCanvas3D1.rotate()
                            changeZoom()
                        Catch ex As Exception
                        End Try
                        bPainted = False
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("OK", "Error updating stock structure information.", _
                                           "Error", True, True)
                    End Try
                Else
                    s3GBCode.cMsgBoxOK("OK", "You need to change your routing co-ordinates before changing the dimension of this item.", _
                                       "Routing Dimension Error", True, True)
                End If


            End If
        End If
    End Sub

    ''' <summary>
    ''' The file path is the DRAWIMG directory, then imagePath, then the DRAWIMG data file, joined
    ''' with no separator added. The first matching row gets the file bytes. Errors are reported.
    ''' </summary>
    Public Sub ImportImage(ByVal sStockID As String, ByVal imagePath As String)

        Dim filename As String
        Dim stream As ADODB.Stream = Nothing
        Dim rs As ADODB.Recordset = Nothing
        Dim str As String

        filename = frmStock.GetDATA("sDIRECTORY", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWIMG'")
        filename = filename + imagePath + frmStock.GetDATA("sDATAFILE", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWIMG'")

        Try
            rs = New ADODB.Recordset()
            str = "SELECT * FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & sStockID
            ' A keyset cursor with optimistic locking lets the recordset write the image column
            ' back through Update.
            rs.Open(str, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            'Instantiate Stream Object 
            stream = New ADODB.Stream()
            stream.Type = ADODB.StreamTypeEnum.adTypeBinary
            stream.Open()

            stream.LoadFromFile(filename)

            'Write RS to DB. Assume only one record. 
            rs.Fields("sIMAGE").Value = stream.Read(-1)
            rs.Update()
            rs.Close()
            stream.Close()
            stream = Nothing
        Catch ex As Exception
            ' Clean-up closes only objects that were created and are still open, then reports the
            ' error.
            If stream IsNot Nothing AndAlso stream.State <> ADODB.ObjectStateEnum.adStateClosed Then stream.Close()
            If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Importing the Image.", "Error", True, True)
        End Try

    End Sub


    ''' <summary>
    ''' Inserts a new s3STOCKSTRUCTURE row for stock MainCode with the given sizes, the material
    ''' flagged sDEFTYPE and the handing flagged bDEFAULT, and returns the new SYSID from
    ''' GetNewSeed. The handing is found by its hCODE text and then turned into its SYSID through
    ''' frmStock.frmDetails. On an insert error the exception is shown and 0 is returned, so callers
    ''' can treat 0 as failure.
    ''' </summary>
    Public Function ADDStructure(ByVal MainCode As Long, ByVal sx As Double, ByVal sy As Double, ByVal sz As Double) As Long

        Dim myCommand As New OleDbCommand
        Dim command As String
        Dim newSeed As String = s3GBCode.GetNewSeed(myDad).ToString
        Dim sDefEdge As String = "No Edge"
        Dim handingText As String = s3GBCode.GetText("hCODE", "s3ORDERHANDING", "bDEFAULT = 'TRUE'", myDad)

        command = "INSERT INTO s3STOCKSTRUCTURE ("
        command = command & "SYSID,"
        command = command & "sSTOCKID,"
        command = command & "sX,"
        command = command & "sY,"
        command = command & "sZ,"
        command = command & "sMATERIALTYPE,"
        command = command & "sHANDING"
        command = command & ") VALUES ("
        command = command & newSeed.ToString & ","
        command = command & MainCode.ToString & ","
        ' FixNum keeps "." as the decimal point in every locale; under a comma culture 12.5 would
        ' otherwise become "12,5" and add an extra value to the list.
        command = command & FixNum(sx) & ","
        command = command & FixNum(sy) & ","
        command = command & FixNum(sz) & ","
        command = command & s3GBCode.GetID("SYSID", "s3MATERIALTYPE", "sDEFTYPE='True'", myDad).ToString & ","
        command = command & frmStock.frmDetails.GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", handingText).ToString
        command = command & ")"

        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = command
        Try
            myCommand.ExecuteScalar()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try

        ' newSeed is a string and converts implicitly to the Long result.
        Return newSeed
    End Function

    ''' <summary>
    ''' Formats a Double with the invariant culture for SQL text, so 12.5 gives "12.5"; the catch
    ''' returns "0.0".
    ''' </summary>
    Public Function FixNum(ByVal myNum As Double) As String
        Try
            Return myNum.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            Return "0.0"
        End Try
    End Function

    ''' <summary>
    ''' Copies the structure row of frmStock.recordID into a new row owned by stock myCopyStockID,
    ''' with a new SYSID, and returns that SYSID. The INSERT ... SELECT has no column list, so the
    ''' selected expressions must stay in the table's column order. During a bulk copy with material
    ''' replacement checked, a non-zero Tag on rbChRepMatBulCopy replaces the sMATERIALTYPE column,
    ''' so the copy gets that literal material ID instead of the source's.
    ''' </summary>
    Public Function CopyStruct(ByVal myCopyStockID As String) As String
        Dim newSeed As String = s3GBCode.GetNewSeed(myDad).ToString

        Dim CopyToSQL As String
        CopyStruct = ""
        Dim mySqlComm As New OleDbCommand
        mySqlComm.Connection = myDad.myOleConnection

        Dim sourceMaterial As String = "sMATERIALTYPE"

        If frmStock.bBulkCopy Then
            If frmStock.rbChRepMatBulCopy.EditValue = frmStock.repForBulkCopyReplaceMatType.ValueChecked Then
                If frmStock.rbChRepMatBulCopy.Tag <> 0 Then
                    sourceMaterial = frmStock.rbChRepMatBulCopy.Tag.ToString
                End If
            End If

        End If


        CopyToSQL = "INSERT INTO s3STOCKSTRUCTURE SELECT "
        CopyToSQL = CopyToSQL & newSeed & ","
        CopyToSQL = CopyToSQL & myCopyStockID & ","
        CopyToSQL = CopyToSQL & "sX,"
        CopyToSQL = CopyToSQL & "sY,"
        CopyToSQL = CopyToSQL & "sZ,"
        CopyToSQL = CopyToSQL & "sEDGE1,"
        CopyToSQL = CopyToSQL & "sEDGE2,"
        CopyToSQL = CopyToSQL & "sEDGE3,"
        CopyToSQL = CopyToSQL & "sEDGE4,"
        CopyToSQL = CopyToSQL & "sGROOVE1x,"
        CopyToSQL = CopyToSQL & "sGROOVE2x,"
        CopyToSQL = CopyToSQL & "sGROOVE3x,"
        CopyToSQL = CopyToSQL & "sGROOVE4x,"
        CopyToSQL = CopyToSQL & sourceMaterial & ","
        CopyToSQL = CopyToSQL & "sHANDING,"
        CopyToSQL = CopyToSQL & "sIMAGE,"
        CopyToSQL = CopyToSQL & "sGROOVE1y,"
        CopyToSQL = CopyToSQL & "sGROOVE2y,"
        CopyToSQL = CopyToSQL & "sGROOVE3y,"
        CopyToSQL = CopyToSQL & "sGROOVE4y,"
        CopyToSQL = CopyToSQL & "sGROOVE1z,"
        CopyToSQL = CopyToSQL & "sGROOVE2z,"
        CopyToSQL = CopyToSQL & "sGROOVE3z,"
        CopyToSQL = CopyToSQL & "sGROOVE4z,"
        CopyToSQL = CopyToSQL & "sTEMPGROOVE,"
        CopyToSQL = CopyToSQL & "sCOMPTYPE, "
        CopyToSQL = CopyToSQL & "sWEIGHT, "
        CopyToSQL = CopyToSQL & "sPOSTALITEM, "
        CopyToSQL = CopyToSQL & "EDGE1TYPE, "
        CopyToSQL = CopyToSQL & "EDGE2TYPE, "
        CopyToSQL = CopyToSQL & "EDGE3TYPE, "
        CopyToSQL = CopyToSQL & "EDGE4TYPE, "
        CopyToSQL = CopyToSQL & "GROOVE1TYPE, "
        CopyToSQL = CopyToSQL & "GROOVE2TYPE, "
        CopyToSQL = CopyToSQL & "GROOVE3TYPE, "
        CopyToSQL = CopyToSQL & "GROOVE4TYPE "

        CopyToSQL = CopyToSQL & "FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & frmStock.recordID.ToString
        mySqlComm.CommandText = CopyToSQL
        mySqlComm.ExecuteScalar()
        Return newSeed
    End Function

    ''' <summary>
    ''' Overwrites the structure of stock toCode with the sizes, edges, grooves, edge and groove
    ''' types, material, handing and weight of stock fromCode, then copies its sold-by letter. Each
    ''' field is a scalar subquery on fromCode: more than one source row makes the statement fail,
    ''' and no source row sets the fields to NULL. Image, component type and postal item are not
    ''' copied. Errors are shown with the full exception text.
    ''' </summary>
    Public Sub CopyStructure(ByVal fromCode As Long, ByVal toCode As Long)
        Dim command As New OleDbCommand
        Dim CopyToSQL As String
        Dim newSeed As String = s3GBCode.GetNewSeed(myDad).ToString

        CopyToSQL = "UPDATE s3STOCKSTRUCTURE Set "
        CopyToSQL = CopyToSQL & "sX =(SELECT sx FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sY=(SELECT sy FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sZ=(SELECT sz FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sEDGE1=(SELECT sEDGE1 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sEDGE2=(SELECT sEDGE2 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sEDGE3=(SELECT sEDGE3 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sEDGE4=(SELECT sEDGE4 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE1x=(SELECT sGROOVE1x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE2x=(SELECT sGROOVE2x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE3x=(SELECT sGROOVE3x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE4x=(SELECT sGROOVE4x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE1y=(SELECT sGROOVE1y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE2y=(SELECT sGROOVE2y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE3y=(SELECT sGROOVE3y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE4y=(SELECT sGROOVE4y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE1z=(SELECT sGROOVE1z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE2z=(SELECT sGROOVE2z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE3z=(SELECT sGROOVE3z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sGROOVE4z=(SELECT sGROOVE4z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "EDGE1TYPE=(SELECT EDGE1TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "EDGE2TYPE=(SELECT EDGE2TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "EDGE3TYPE=(SELECT EDGE3TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "EDGE4TYPE=(SELECT EDGE4TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "GROOVE1TYPE=(SELECT GROOVE1TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "GROOVE2TYPE=(SELECT GROOVE2TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "GROOVE3TYPE=(SELECT GROOVE3TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "GROOVE4TYPE=(SELECT GROOVE4TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sMATERIALTYPE=(SELECT sMATERIALTYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        CopyToSQL = CopyToSQL & "sHANDING=(SELECT sHANDING FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "), "
        CopyToSQL = CopyToSQL & "SWEIGHT=(SELECT SWEIGHT FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & ") "

        CopyToSQL = CopyToSQL & "WHERE sSTOCKID=" & toCode.ToString

        CopyToSQL = CopyToSQL & "; UPDATE s3STOCKDESCRIPTION SET SSOLDBY = (SELECT SSOLDBY FROM s3STOCKDESCRIPTION WHERE SSTOCKID = " & _
                                fromCode.ToString & ") WHERE SSTOCKID = " & toCode.ToString


        command.Connection = myDad.myOleConnection
        command.CommandText = CopyToSQL
        Try
            command.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error", True, True)
        End Try
    End Sub


    ''' <summary>
    ''' Enter in TextEdit1 shows the canvas rotation, centre and zoom scrollbar values in a message
    ''' box.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Enter Then
            MsgBox("X Pos: " & AgCanvas3D1.sbXROTATE.Value & Environment.NewLine & _
            "Y Pos: " & AgCanvas3D1.sbRotateY.Value & Environment.NewLine & _
            "X Centre Pos: " & AgCanvas3D1.sbMoveX.Value & Environment.NewLine & _
            "Y Centre Pos: " & AgCanvas3D1.sbMoveY.Value & Environment.NewLine & _
            "Zoom: " & AgCanvas3D1.sbZoom.Value)

        End If
    End Sub

    ''' <summary>
    ''' Redraws the parts passing the explode bar's value where other DrawParts calls pass 1, then
    ''' reapplies zoom and rotation; errors are ignored and nothing happens during a load.
    ''' </summary>
    Private Sub xplodeBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles xplodeBar.ValueChanged
        If Not bLoading Then
            Try
                AgCanvas3D1.myStockStruc = Me
                AgCanvas3D1.DrawParts(myDad, currStockID, 0, xplodeBar.EditValue, True)
                changeZoom()
                AgCanvas3D1.rotate()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub zoomBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles zoomBar.ValueChanged
        changeZoom()
    End Sub

    ''' <summary>
    ''' Maps the zoom bar onto the canvas zoom scrollbar, which runs the other way: canvas value =
    ''' canvas maximum minus bar value times 100. The bar is first clamped into the canvas range
    ''' divided by 100, and a bar value of 20 is moved to 19. Example: canvas range 500 to 2000 with
    ''' the bar at 5 gives 2000 - 500 = 1500. Errors are ignored.
    ''' </summary>
    Public Sub changeZoom()
        Try
            If zoomBar.EditValue * 100 < AgCanvas3D1.sbZoom.Minimum Then
                zoomBar.EditValue = AgCanvas3D1.sbZoom.Minimum / 100
            ElseIf zoomBar.EditValue * 100 > AgCanvas3D1.sbZoom.Maximum Then
                zoomBar.EditValue = AgCanvas3D1.sbZoom.Maximum / 100
            End If

            If s3GBCode.FixNullInt(zoomBar.EditValue) = 20 Then zoomBar.EditValue = 19

            AgCanvas3D1.sbZoom.Value = AgCanvas3D1.sbZoom.Maximum - (s3GBCode.FixNullInt(zoomBar.EditValue) * 100)
            AgCanvas3D1.PaintME()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the view: Y rotation 0, X rotation 90, no shift, and zoom from the canvas's initZoom.
    ''' When initZoom is above 0, the canvas zoom minimum is first lowered to initZoom if it sits
    ''' higher, so the value lands inside the range, and then the canvas rotates and repaints.
    ''' </summary>
    Private Sub btnRecentre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRecentre.Click
        zoomBar.EditValue = AgCanvas3D1.initZoom / 100
        zoomBar.Value = zoomBar.Properties.Maximum - (AgCanvas3D1.initZoom / 100)
        AgCanvas3D1.sbRotateY.Value = 0
        AgCanvas3D1.sbXROTATE.Value = 90
        AgCanvas3D1.sbMoveX.Value = 0
        AgCanvas3D1.sbMoveY.Value = 0
        If AgCanvas3D1.initZoom > 0 Then
            Dim maxZ As Integer = AgCanvas3D1.sbZoom.Maximum
            Dim minZ As Integer = AgCanvas3D1.sbZoom.Minimum
            If AgCanvas3D1.initZoom < AgCanvas3D1.sbZoom.Minimum Then
                AgCanvas3D1.sbZoom.Minimum = AgCanvas3D1.initZoom
            End If
            AgCanvas3D1.sbZoom.Value = AgCanvas3D1.initZoom
            AgCanvas3D1.rotate()
            AgCanvas3D1.PaintME()
        End If

    End Sub

    ''' <summary>
    ''' A sold-by change outside a load calls updatePrompt like the other edits.
    ''' </summary>
    Private Sub rgSoldInTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgSoldInTypes.SelectedIndexChanged
        If Not bLoading Then
            frmStock.updatePrompt(True, "structure")
        End If
    End Sub

    ''' <summary>
    ''' Holds the splitter at or beyond sUCPos, then redraws and recentres the 3D view for the new
    ''' panel size; errors are ignored.
    ''' </summary>
    Private Sub SplitContainerControl1_SplitterMoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerControl1.SplitterMoved
        Try
            If SplitContainerControl1.SplitterPosition < sUCPos Then
                SplitContainerControl1.SplitterPosition = sUCPos
            End If
            AgCanvas3D1.myStockStruc = Me
            AgCanvas3D1.DrawParts(myDad, currStockID, 0, 1, True)
            btnRecentre.PerformClick()
            AgCanvas3D1.rotate()
            changeZoom()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves a binary field from the first row of a query built from myField, myTable and myWhere
    ''' to myFilename, overwriting any file there. The keyset cursor makes RecordCount give the real
    ''' row count; with no rows a message is shown, and a null field writes nothing.
    ''' </summary>
    Public Sub GetTextureFromDB(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByVal myFilename As String, ByRef myMain As frmBellerophon)
        Dim stream As ADODB.Stream
        Dim rs As ADODB.Recordset
        Dim str As String = ""


        stream = New ADODB.Stream
        rs = New ADODB.Recordset

        str = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere

        rs.Open(str, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rs.RecordCount > 0 Then
            If Not rs.Fields(myField).Value Is DBNull.Value Then
                With stream
                    .Type = ADODB.StreamTypeEnum.adTypeBinary
                    .Open()
                    .Write(rs.Fields(myField))
                    .SaveToFile(myFilename, ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                    .Close()
                End With
                stream = Nothing
            End If

        Else
            s3GBCode.cMsgBoxOK("Ok", "No File to Get.", "Error")
        End If

        rs.Close()

    End Sub

    ''' <summary>
    ''' Redraws the parts when the work size changes, but only after the first updatePage and
    ''' outside a load.
    ''' </summary>
    Private Sub workSize_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles workSize.EditValueChanged
        If Not (bLoading) And Not firstLoad Then
            AgCanvas3D1.DrawParts(myDad, currStockID, 0, 1, True)
        End If
    End Sub


    ''' <summary>
    ''' Mouse-hover handler showing help for the hovered control, keyed by form name, control name
    ''' and the control's text; "Help" is used when the text is empty or can't be read.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelpID As String
        Try
            sHelpID = sender.text
        Catch ex As Exception
            sHelpID = "Help"
        End Try
        If sHelpID = "" Then
            sHelpID = "Help"
        End If
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sHelpID)
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth first, hooking DoHelp to MouseHover on every control,
    ''' containers included.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each ctrl As Control In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next

    End Sub

    ''' <summary>
    ''' The help hooks are added once, when the form loads.
    ''' </summary>
    Private Sub frmMachineManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Reset rebuilds this page through restartUC.
    ''' </summary>
    Private Sub SimpleButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        restartUC()
    End Sub

    ''' <summary>
    ''' Any move of spCMain's splitter is undone by setting it back to sPos, so the split stays
    ''' fixed; before the first updatePage sPos is 0.
    ''' </summary>
    Private Sub spCMain_SplitterMoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles spCMain.SplitterPositionChanged, spCMain.SplitterMoved
        spCMain.SplitterPosition = sPos
    End Sub

    ''' <summary>
    ''' Paint handler for the flat picture made by no3D. When all three sizes are positive, with Val
    ''' giving 0 for non-numeric text, it resizes the picture and, once per bPainted cycle, draws
    ''' the work lines into its image; drawOnItem changes the bitmap itself, so the lines persist
    ''' across later paints.
    ''' </summary>
    Private Sub PictureEdit1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g2 As Graphics

        g2 = sender.CreateGraphics
        If Val(txtX.Text) > 0 And Val(txtY.Text) > 0 And Val(txtZ.Text) > 0 Then
            resizeImage(sender)
            If Not bPainted Then
                drawOnItem(sender, unit)
                bPainted = True
            End If
        End If
        g2.Dispose()

    End Sub
End Class
