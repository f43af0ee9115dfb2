' Shows one stock item and its attached parts, either as Direct3D boxes drawn on pCanvas or, when
' RenderType is False, as one 2D panel per product inside my2Dpanel. DrawParts reads the item and
' its bill-of-materials rows from the database into myProducts and places each part on a face of
' the parent. It then calls OneTimeInit, which creates the device; the device-reset path centres
' the parts, builds their meshes and textures, and sets the view. The six scroll bars hold the
' whole camera state: mouse drags and the wheel change them, and PaintME turns them into the view
' matrix before Render draws a frame. When MouseRotates is False, a click casts a ray against
' every part mesh and raises CanvasClick for the nearest hit. myDadMain and myStockStruc must be
' set before DrawParts runs, because every query and checkbox read goes through them.
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D

Public Class agCanvas3D
    ''' <summary>
    ''' Direct3D device, replaced by OneTimeInit on each 3D call. Rendering, picking and mesh
    ''' building all read it, so they need a successful OneTimeInit first.
    ''' </summary>
    Private myDevice As Device
    Private mobjPresent As PresentParameters
    ''' <summary>
    ''' Set True by DrawParts only after the device exists. PaintME does nothing until then, so a
    ''' paint that arrives before parts are loaded never touches the device.
    ''' </summary>
    Public Start As Boolean = False
    ''' <summary>
    ''' Font for the slot-label text meshes that CreateConts builds when ShowNumbers is on.
    ''' LocalFont2 is used for the tier labels.
    ''' </summary>
    Dim LocalFont As New System.Drawing.Font("Arial", 14, FontStyle.Bold)
    Dim LocalFont2 As New System.Drawing.Font("Courier New", 14, FontStyle.Bold)
    ''' <summary>
    ''' True selects the Direct3D path and False the 2D panel path. It backs RenderIn3D and is
    ''' checked by OneTimeInit, CreateConts, Render and the paint, zoom and reset handlers.
    ''' </summary>
    Dim RenderType As Boolean

    Dim myVertCorrTrim As Double

    ''' <summary>
    ''' Filled by drawOnImage. Row k holds side number k+1 in column 0 and the pixel origin of that
    ''' side's cell on the texture in columns 1 and 2. Only rows 0 to 5 and columns 0 to 2 are
    ''' written.
    ''' </summary>
    Dim sideCoOrdinates(6, 3) As Integer
    Dim bHasWork As Boolean = False
    ''' <summary>
    ''' True when the item has bill-of-materials rows with a side number above zero. It chooses the
    ''' DrawParts query, and in Render3D it chooses per-face route drawing over a plain box draw.
    ''' </summary>
    Dim bHasSideNumbers As Boolean = False
    ''' <summary>
    ''' Stock id of the item being shown. DrawParts stores it, and the route-line queries in
    ''' Render3D and drawOnSides filter on it.
    ''' </summary>
    Dim mastStockID As Integer

    ''' <summary>
    ''' Pixels per model unit on the texture. Render3D recomputes both for each part before mapping
    ''' route coordinates.
    ''' </summary>
    Dim xUnit As Double
    Dim yUnit As Double
    ''' <summary>
    ''' Overall sizes of the item from columns sx, sy and sz, read by setDimensions. They set the
    ''' camera distance in InitializeView, the face and initial zoom in DrawParts, and the preset
    ''' pose in rotate.
    ''' </summary>
    Dim partX As Integer
    Dim partY As Integer
    Dim partZ As Integer
    ''' <summary>
    ''' Disk path of the texture image that setTexture writes out. CreateMaterials and drawOnImage
    ''' load txCont from it, and Render3D redraws the image onto the texture surface.
    ''' </summary>
    Public imgPath As String = ""
    ''' <summary>
    ''' ARGB colour set by getColour. DrawParts gives it to both vertex colours of every part it
    ''' builds, and getBrush tests its brightness.
    ''' </summary>
    Public colourID As Integer = 0
    ''' <summary>
    ''' Texture row chosen by setTexture. Render3D and drawOnImage use it to look up the label
    ''' colour COLID2.
    ''' </summary>
    Public textureID As Integer = 0
    Dim sideNumber As Integer = 0
    ''' <summary>
    ''' Main form that supplies both connections: myConnection for ADO recordsets and
    ''' myOleConnection for OLE DB commands. Every query in this class goes through one of them.
    ''' </summary>
    Public myDadMain As frmBellerophon
    ''' <summary>
    ''' Host form. It supplies the texture, label and work-type settings that rendering reads, and
    ''' it is told to drop to 2D through no3D or b3DEnabled when device creation fails.
    ''' </summary>
    Public myStockStruc As frmStockStructure
    Public initZoom As Double = 0
    Dim bDebug As Boolean = False
    ''' <summary>
    ''' DrawParts builds exactly one product at index 0, but the positioning, picking and render
    ''' loops walk every product in the array.
    ''' </summary>
    Public myProducts() As ProductData

    ''' <summary>
    ''' PartNo is the title drawn in a 2D panel. ShowPart gates both drawing and picking for every
    ''' part of the product.
    ''' </summary>
    Structure ProductData
        Dim PartNo As String
        Dim ShowPart As Boolean
        Dim myParts() As PartData
    End Structure
    Dim DrawNos As Boolean

    ''' <summary>
    ''' Shared texture for all non-empty parts. Render3D and drawOnImage draw onto its level-0
    ''' surface, so the drawn lines and labels stay on it until CreateMaterials reloads it from
    ''' imgPath.
    ''' </summary>
    Dim txCont As Texture
    ''' <summary>
    ''' Texture applied in the second Render3D pass to parts whose EmptySlot is 1.
    ''' </summary>
    Dim txEmptySlot As Texture
    Dim txBlack As Texture
    Dim txHazard As Texture

    Dim mobjTimer As Windows.Forms.Timer
    Dim msinRotationAngle As Single
    Dim mobjCamera As Camera
    Dim mblnCameraZoominIn As Boolean = True

    Dim Position As Matrix = Matrix.Translation(0, 0, 0)
    Public BayNos() As Boolean
    Dim Position5 As Matrix = Matrix.Translation(0, -6, 0)
    ''' <summary>
    ''' While True, PaintME renders nothing and OnDeviceReset rebuilds nothing.
    ''' </summary>
    Public bresizing As Boolean = False
    ''' <summary>
    ''' Drag anchors captured by pCanvas_MouseDown. Rotation anchors are the mouse position scaled
    ''' so the canvas spans 360; pan anchors are scaled so it spans 2000. Each is stored with the
    ''' matching scroll bar's value at that moment.
    ''' </summary>
    Dim xStart As Integer
    Dim xSlide As Integer
    Dim xZOOM As Integer
    Dim xPos As Integer
    Dim yPos As Integer

    Dim xPosStart As Integer
    Dim yPosStart As Integer
    Dim xPosSlide As Integer
    Dim yPosSlide As Integer

    Dim zStart As Integer
    Dim zSlide As Integer
    Dim yStart As Integer
    Dim ySlide As Integer

    ''' <summary>
    ''' True makes drags rotate, pan and zoom. False makes a mouse press pick the part under the
    ''' cursor.
    ''' </summary>
    Public MouseRotates As Boolean = True
    ''' <summary>
    ''' Selects which scroll bar a vertical drag drives: sbZRotate when True, sbRotateY when False.
    ''' </summary>
    Public TrimsYesNo As Boolean = False
    ''' <summary>
    ''' Set by CreateConts to the negated centre of the parts' X extent. DrawParts uses a local of
    ''' the same name for its zoom maths, so that value never reaches this field.
    ''' </summary>
    Public midPoint As Double
    Public Loa As Double = 0
    Dim myMainMaxTCG As Double
    Dim SeaMesh As Mesh
    ''' <summary>
    ''' When True in 3D mode, CreateConts builds text meshes for each part's slot and tier labels.
    ''' </summary>
    Public ShowNumbers As Boolean = False
    Dim Texturedb As Boolean = False
    Dim ShowEmptyS As Boolean = True
    Public DraftDbl As Double = 0
    Public HeelAngle As Double = 0
    Public Trim As Double = 0
    Public LBP As Double
    Dim MidHeight As Double
    Dim LosBoxTest As PartData

    <System.ComponentModel.Category("Appearance")> Public Property Textured() As Boolean
        Get
            Return Texturedb
        End Get
        Set(ByVal value As Boolean)
            Texturedb = value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")> Public Property ShowEmptySlots() As Boolean
        Get
            Return ShowEmptyS
        End Get
        Set(ByVal value As Boolean)
            ShowEmptyS = value
        End Set
    End Property
    ''' <summary>
    ''' The getter reports only sbXROTATE's visibility. The setter shows or hides all six bars
    ''' together, and InitializeView sets it False in 3D mode.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> Public Property BarsVisible() As Boolean
        Get
            Return sbXROTATE.Visible
        End Get
        Set(ByVal value As Boolean)
            sbXROTATE.Visible = value
            sbMoveX.Visible = value
            sbMoveY.Visible = value
            sbRotateY.Visible = value
            sbXROTATE.Visible = value
            sbZoom.Visible = value
            sbZRotate.Visible = value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")> Public Property RenderIn3D() As Boolean
        Get
            Return RenderType
        End Get
        Set(ByVal value As Boolean)
            RenderType = value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")> Public Property DrawNumbers() As Boolean
        Get
            Return DrawNos
        End Get
        Set(ByVal value As Boolean)
            DrawNos = value
        End Set
    End Property
    Dim DebugMe As Boolean = False
    ''' <summary>
    ''' Decides whether InitializeView shows Label1, the readout that pCanvas_MouseMove fills with
    ''' the current scroll bar values.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> Public Property DebugMode() As Boolean
        Get
            Return DebugMe
        End Get
        Set(ByVal value As Boolean)
            DebugMe = value
        End Set
    End Property

    ''' <summary>
    ''' Raised by Form1_MouseDown in pick mode with the part nearest the camera along the click ray,
    ''' together with the mouse arguments.
    ''' </summary>
    Event CanvasClick(ByRef BoxObj As PartData, ByVal e As System.Windows.Forms.MouseEventArgs)

    ''' <summary>
    ''' Records where a drag starts. Example: on a 720-pixel-wide canvas, a press at x=180 gives
    ''' xStart = 0.5 × 180 = 90. pCanvas_MouseMove calls this again after every move, so each move
    ''' is measured from the previous position, not from the original press.
    ''' </summary>
    Private Sub pCanvas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pCanvas.MouseDown
        xStart = (360 / pCanvas.Width) * e.Location.X
        xSlide = sbXROTATE.Value
        xZOOM = sbZoom.Value

        zStart = (360 / pCanvas.Height) * e.Location.Y
        zSlide = sbZRotate.Value

        yStart = (360 / pCanvas.Height) * e.Location.Y
        ySlide = sbRotateY.Value

        xPosStart = (2000 / pCanvas.Width) * e.Location.X
        xPosSlide = sbMoveX.Value
        yPosStart = (2000 / pCanvas.Height) * e.Location.Y
        yPosSlide = sbMoveY.Value

        pCanvas.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Applies one drag step as if the mouse were at pixel 1: the difference between the anchor and
    ''' one pixel's worth of degrees is added to the slider value saved at the press.
    ''' </summary>
    Sub moveBox()
        Dim myChange As Object = xStart - ((360 / pCanvas.Width) * 1)

        Dim myXROT As Integer = (xSlide + myChange)
        ' Wraps past the ends of the ±180 range. Example: slider 170 plus a change of 15 gives
        ' 185, which becomes -179; -180 or below becomes 179.
        If myXROT <= -180 Then myXROT = 179
        If myXROT >= 180 Then myXROT = -179
        sbXROTATE.Value = myXROT

        ' Vertical motion feeds one of two rotation bars, depending on TrimsYesNo, with the same
        ' wrap rule.
        If TrimsYesNo Then
            Dim myChange3 As Object = zStart - ((360 / pCanvas.Height) * 1)
            Dim myzROT As Integer = (zSlide + myChange3)
            If myzROT <= -180 Then myzROT = 179
            If myzROT >= 180 Then myzROT = -179
            sbZRotate.Value = myzROT
        ElseIf Not TrimsYesNo Then
            Dim myChange2 As Object = yStart - ((360 / pCanvas.Height) * 1)
            Dim myyROT As Integer = (ySlide + myChange2)
            If myyROT <= -180 Then myyROT = 179
            If myyROT >= 180 Then myyROT = -179
            sbRotateY.Value = myyROT
        End If

    End Sub

    ''' <summary>
    ''' The middle button zooms, the left button rotates and the right button pans; each uses the
    ''' anchors from the last MouseDown call. All of this runs only when MouseRotates is True, but
    ''' the repaint, the readout and the re-anchoring run on every move.
    ''' </summary>
    Private Sub pCanvas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pCanvas.MouseMove

        If MouseRotates Then
            If e.Button = Windows.Forms.MouseButtons.Middle Then
                ' Horizontal motion changes zoom. Example: with xStart 90 from a press at x=180 on
                ' a 720-pixel canvas, moving to x=200 scales to 100, so the change is -10 and zoom
                ' drops by 10. Zoom wraps the other way: 100 or less becomes 1999, and 2000 or
                ' more becomes 100.
                Dim myChange As Object = xStart - ((360 / pCanvas.Width) * e.Location.X)
                Dim myZOOM As Integer = (xZOOM + myChange)
                If myZOOM <= 100 Then myZOOM = 1999
                If myZOOM >= 2000 Then myZOOM = 100
                sbZoom.Value = myZOOM
            End If

            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Moving right lowers sbXROTATE by the scaled distance, so one full canvas width
                ' turns 360 degrees.
                Dim myChange As Object = xStart - ((360 / pCanvas.Width) * e.Location.X)

                Dim myXROT As Integer = (xSlide + myChange)
                If myXROT <= -180 Then myXROT = 179
                If myXROT >= 180 Then myXROT = -179
                sbXROTATE.Value = myXROT

                If TrimsYesNo Then
                    Dim myChange3 As Object = zStart - ((360 / pCanvas.Height) * e.Location.Y)
                    Dim myzROT As Integer = (zSlide + myChange3)
                    If myzROT <= -180 Then myzROT = 179
                    If myzROT >= 180 Then myzROT = -179
                    sbZRotate.Value = myzROT
                ElseIf Not TrimsYesNo Then
                    Dim myChange2 As Object = yStart - ((360 / pCanvas.Height) * e.Location.Y)
                    Dim myyROT As Integer = (ySlide + myChange2)
                    If myyROT <= -180 Then myyROT = 179
                    If myyROT >= 180 Then myyROT = -179
                    sbRotateY.Value = myyROT
                End If

            End If

            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' Panning maps the canvas width to 2000 units, so dragging across the whole canvas
                ' moves 2000. Values wrap at ±1000 to 999 or -999.
                Dim myChange2 As Object = xPosStart - ((2000 / pCanvas.Width) * e.Location.X)
                Dim myX As Integer = (xPosSlide + myChange2)
                If myX <= -1000 Then myX = 999
                If myX >= 1000 Then myX = -999

                sbMoveX.Value = myX

                Dim myChange3 As Object = yPosStart - ((2000 / pCanvas.Height) * e.Location.Y)
                Dim myY As Integer = (yPosSlide + myChange3)

                If myY <= -1000 Then myY = 999
                If myY >= 1000 Then myY = -999

                sbMoveY.Value = myY

            End If


        End If
        ' Raises Paint, which in 3D mode calls PaintME and rebuilds the view matrix from the bars
        ' just changed.
        Invalidate()
        Label1.Text = "Xrot =" & sbXROTATE.Value.ToString & ", " & vbNewLine & _
                         "Zoom =" & sbZoom.Value.ToString & ", " & vbNewLine & _
                         "zRot =" & sbZRotate.Value.ToString & ", " & vbNewLine & _
                         "Yrot =" & sbRotateY.Value.ToString & ", " & vbNewLine & _
                         "YMove =" & sbMoveY.Value.ToString & ", " & vbNewLine & _
                         "XMove =" & sbMoveX.Value.ToString & ", " & vbNewLine

        ' Re-anchors at the current mouse position, so the next move applies only its own delta.
        pCanvas_MouseDown(Me, e)
    End Sub

    Private Sub pCanvas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pCanvas.MouseUp
        pCanvas.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Handles the same MouseDown event as pCanvas_MouseDown, so both run on each press. In pick
    ''' mode, the first inner loop refreshes every part's Dist through DoesMouseHitMesh, and the
    ''' second keeps the smallest one.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles pCanvas.MouseDown
        If Not MouseRotates Then
            ' Miss sentinel of 100,000,000, the same value DoesMouseHitMesh and CreateConts store
            ' for a part that is not hit. Only a real hit can be smaller, so if nothing is hit
            ' both indexes stay 0 and the event is raised for part 0 of product 0.
            Dim myDist As Double = 0.1 * (10 ^ 9)
            Dim myIndex As Short = 0
            Dim myProdIndex As Short
            For i As Short = 0 To myProducts.Length - 1
                For j As Short = 0 To myProducts(i).myParts.Length - 1
                    If DoesMouseHitMesh(j, i, myProducts(i).myParts(j).mMesh, e.X, e.Y) Then
                    End If
                Next
                For j As Short = 0 To myProducts(i).myParts.Length - 1
                    If myProducts(i).myParts(j).Dist < myDist Then
                        myDist = myProducts(i).myParts(j).Dist
                        myIndex = j
                        myProdIndex = i
                    End If
                Next
            Next
            RaiseEvent CanvasClick(myProducts(myProdIndex).myParts(myIndex), e)
        End If
        Invalidate()

    End Sub
    ''' <summary>
    ''' Parameter i is the part index and k the product index; the caller passes them in that order.
    ''' The method builds a ray through pixel x,y, intersects it with the mesh and stores the hit
    ''' distance in the part's Dist. On any exception it returns False and leaves Dist unchanged.
    ''' </summary>
    Public Function DoesMouseHitMesh(ByVal i As Short, ByVal k As Short, ByVal themesh As Mesh, ByVal x As Single, ByVal y As Single) As Boolean
        Try
            Dim matID As Matrix
            ' The world matrix is only a translation to the part's vPos, with no rotation, so the
            ' unprojected ray lands in the mesh's own local space.
            matID = Matrix.RotationYawPitchRoll(0, 0, 0) * Matrix.Translation(myProducts(k).myParts(i).vPos.X, myProducts(k).myParts(i).vPos.Y, myProducts(k).myParts(i).vPos.Z)


            ' Screen depth 0 unprojects to the near clip plane and depth 1 to the far one;
            ' together they give two points on the ray under the mouse.
            Dim s As Vector3 = New Vector3(x, y, 0)
            Dim f As Vector3 = New Vector3(x, y, 1)


            s.Unproject(myDevice.Viewport, myDevice.Transform.Projection, myDevice.Transform.View, matID)
            f.Unproject(myDevice.Viewport, myDevice.Transform.Projection, myDevice.Transform.View, matID)

            ' Far point minus near point gives the ray direction. It is left unnormalised.
            f.Subtract(s)
            Dim a As Vector3 = f


            Dim myInfo As New IntersectInformation
            If themesh.Intersect(s, a, myInfo) Then
                ' A hit on a product whose ShowPart is False counts as a miss, so hidden parts can
                ' never be picked.
                If myProducts(k).ShowPart Then
                    myProducts(k).myParts(i).Dist = myInfo.Dist
                    Return True
                Else
                    myProducts(k).myParts(i).Dist = 0.1 * (10 ^ 9)
                    Return False
                End If
            Else
                myProducts(k).myParts(i).Dist = 0.1 * (10 ^ 9)
                Return False
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Asks Direct3D how many quality levels non-maskable multisampling supports on this adapter,
    ''' for a hardware device in windowed mode at the current display format. It returns that count
    ''' minus one, the highest valid level; a count of 0 gives -1.
    ''' </summary>
    Public Function RetMultiSampleQuality(ByRef myAdapt As AdapterInformation) As Short
        Dim myQuality As Short = 0
        Dim isavailable As Boolean = False
        Manager.CheckDeviceMultiSampleType(myAdapt.Adapter, DeviceType.Hardware, myAdapt.CurrentDisplayMode.Format, True, MultiSampleType.NonMaskable, isavailable, myQuality)
        Return myQuality - 1
    End Function

    ''' <summary>
    ''' In 3D mode this disposes any old device, creates a new one sized to pCanvas and runs the
    ''' reset handler once by hand. In 2D mode it only positions the parts through CreateConts. It
    ''' returns False when device creation fails, and DrawParts then gives up on 3D.
    ''' </summary>
    Public Function OneTimeInit() As Boolean
        If RenderType Then
            ' On the first call myDevice is Nothing, so Dispose throws; the empty catch lets
            ' creation go ahead.
            Try
                myDevice.Dispose()
                mobjCamera = Nothing
            Catch ex As Exception
            End Try
            Try
                Dim Adapt1 As AdapterInformation = Manager.Adapters(Manager.Adapters.Default.Adapter)
                mobjPresent = New PresentParameters()
                With mobjPresent
                    .Windowed = True
                    .SwapEffect = SwapEffect.Discard
                    ' A windowed device has to share the desktop's pixel format, so the back
                    ' buffer copies the current display mode.
                    .BackBufferFormat = Adapt1.CurrentDisplayMode.Format
                    .EnableAutoDepthStencil = True
                    ' A 16-bit depth buffer is created automatically because Render3D turns on
                    ' z-buffering with a Less compare.
                    .AutoDepthStencilFormat = DepthFormat.D16
                    .MultiSample = MultiSampleType.NonMaskable
                    .MultiSampleQuality = RetMultiSampleQuality(Adapt1)

                    ' The back buffer is sized to the canvas as it is at this moment.
                    .BackBufferWidth = pCanvas.Width
                    .BackBufferHeight = pCanvas.Height
                    .BackBufferCount = 3
                End With

                myDevice = New Device(Adapt1.Adapter, _
                             DeviceType.Hardware, _
                             pCanvas, _
                             CreateFlags.HardwareVertexProcessing, _
                             New PresentParameters() {mobjPresent})
                ' Resets of the new device will rebuild meshes, textures and the view through
                ' OnDeviceReset.
                AddHandler myDevice.DeviceReset, AddressOf OnDeviceReset

                'Setting a Camera
                'The Camera/View matrix is wrapped inside the custom Camera class.
                mobjCamera = New Camera(myDevice)
                xPos = 0
                yPos = 0
                With mobjCamera
                    'Set the Camera properties
                    .Position = New Vector3(0.0F, 0.0F, 5.0F)
                    .Direction = New Vector3(0.0F, 1.0F, 0.0F)
                End With

                'Reset Event. этот метод ОБЯЗАТЕЛЬНО ДОЛЖЕН БЫТЬ ВЫЗВАН 
                OnDeviceReset(myDevice, New System.EventArgs)

                Return True
            Catch ex2 As Exception
                ' On failure the exception text is copied to the clipboard, the user is told, and
                ' the host switches to 2D before False is returned.
                Clipboard.SetText(ex2.ToString)
                cMsgBoxOK("OK", "3D Fallen Over, switching to 2D. Exception copied to clipboard.", "Error", True, True)
                myStockStruc.no3D()
                Return False
            End Try
        Else
            ' 2D mode needs no device. It only positions the parts and stores their Dist sentinel.
            CreateConts()
            Return True
        End If
    End Function
    Private Function LoadMesh(ByVal fileName As String) As Mesh
        'Create the mesh
        Dim materials() As ExtendedMaterial
        ' Loads a mesh file into managed memory. The material list it returns is not kept.
        LoadMesh = Mesh.FromFile(fileName, MeshFlags.Managed, myDevice, materials)
    End Function
    ''' <summary>
    ''' Mesh.Box takes width, height and depth in that order. Callers pass Length, Height, Width, so
    ''' the box spans Length on X, Height on Y and Width on Z. The plain box is copied into a
    ''' coloured or textured mesh and then disposed.
    ''' </summary>
    Public Function CreateABox(ByVal l As Double, ByVal w As Double, ByVal h As Double, ByVal myBox As PartData) As Mesh
        Dim x As Mesh = Mesh.Box(myDevice, l, w, h)
        Dim result As Mesh
        If Texturedb Then
            result = TexturedBox(x, myBox.Col1, myBox.Col2)
        Else
            result = ColouredBox(x, myBox.Col1, myBox.Col2)
        End If
        x.Dispose()
        Return result

    End Function
    ''' <summary>
    ''' Places one part with the same centring rules as CreateConts, using extents taken from every
    ''' part in myProducts, and builds its mesh in 3D mode. Unlike CreateConts, it does not dispose
    ''' a mesh the part already holds.
    ''' </summary>
    Public Sub CreateACont(ByRef MyBox As PartData)
        Try
            Dim xMax As Double = -99999
            Dim xMin As Double = 99999
            Dim yMax As Double = -99999
            Dim yMin As Double = 99999
            Dim zMin As Double = 0
            Dim zMax As Double = -9999
            Dim zDifs As Double = 9999
            Dim myCount As Integer = 0
            Dim myID As Long
            Dim xOffSet As Double = 0
            Dim yOffSet As Double = 0
            Dim iCount As Short
            Dim jCount As Integer
            ' The extents are never reset between products, so by the last outer pass they cover
            ' every part of every product. Only the offsets from that last pass are used.
            For iCount = 0 To myProducts.Length - 1
                For jCount = 0 To myProducts(iCount).myParts.Length - 1
                    If myProducts(iCount).myParts(jCount).sPos.X < xMin Then xMin = myProducts(iCount).myParts(jCount).sPos.X
                    If myProducts(iCount).myParts(jCount).sPos.X > xMax Then xMax = myProducts(iCount).myParts(jCount).sPos.X
                Next
                xOffSet = 0
                ' Centres the X extent on zero. Example: parts from X -300 to 500 give yOffSet =
                ' -100, so they span -400 to 400.
                yOffSet = 0 - (xMax + xMin) / 2
                midPoint = yOffSet
                For jCount = 0 To myProducts(iCount).myParts.Length - 1
                    If myProducts(iCount).myParts(jCount).sPos.Y < yMin Then yMin = myProducts(iCount).myParts(jCount).sPos.Y
                    If myProducts(iCount).myParts(jCount).sPos.Y > yMax Then yMax = myProducts(iCount).myParts(jCount).sPos.Y
                Next

                yMax = yMax
                ' Centres the Y extent on zero in the same way. Example: Y from 0 to 400 gives
                ' -200.
                zMin = 0 - (yMax + yMin) / 2
                MidHeight = zMin
            Next
            ' zMax and zDifs are never changed from -9999 and 9999, so this is 0 and world Z
            ' becomes -sPos.Z.
            xOffSet = (zMax + zDifs) / 2
            myCount = -(myCount / 2)
            Dim xPos As Double = yOffSet + MyBox.sPos.X
            Dim zPos As Double = xOffSet - MyBox.sPos.Z
            Dim yPos As Double = zMin + MyBox.sPos.Y
            Dim l As Double = MyBox.sPos.Length
            Dim w As Double = MyBox.sPos.Width
            Dim h As Double = MyBox.sPos.Height
            ' Resets the pick distance to the miss sentinel so an earlier hit is not reused.
            MyBox.Dist = 0.1 * (10 ^ 9)

            Dim Col1 As Double = l

            MyBox.mPos = Matrix.Translation(xPos, yPos, zPos)

            MyBox.vPos.X = xPos
            MyBox.vPos.Y = yPos
            MyBox.vPos.Z = zPos

            If RenderType Then
                MyBox.mMesh = CreateABox(l, h, w, MyBox)
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Converts each part's stored position into a world position centred on the whole set, saves
    ''' it in mPos and vPos, and in 3D mode rebuilds its box mesh and optional label meshes. It runs
    ''' from OneTimeInit in 2D and from every device reset in 3D. Any exception stops it part-way
    ''' without notice.
    ''' </summary>
    Public Sub CreateConts()
        Try
            Dim xMax As Double = -99999
            Dim xMin As Double = 99999
            Dim yMax As Double = -99999
            Dim yMin As Double = 99999
            Dim zMin As Double = 0
            Dim zMax As Double = -9999
            Dim zDifs As Double = 9999
            Dim myCount As Integer = 0
            Dim xOffSet As Double = 0
            Dim yOffSet As Double = 0
            Dim iCount As Short
            Dim jCount As Integer
            For iCount = 0 To myProducts.Length - 1
                For jCount = 0 To myProducts(iCount).myParts.Length - 1
                    If myProducts(iCount).myParts(jCount).sPos.X < xMin Then xMin = myProducts(iCount).myParts(jCount).sPos.X
                    If myProducts(iCount).myParts(jCount).sPos.X > xMax Then xMax = myProducts(iCount).myParts(jCount).sPos.X
                Next
                xOffSet = 0
                yOffSet = 0 - (xMax + xMin) / 2
                midPoint = yOffSet
                For jCount = 0 To myProducts(iCount).myParts.Length - 1
                    If myProducts(iCount).myParts(jCount).sPos.Y < yMin Then yMin = myProducts(iCount).myParts(jCount).sPos.Y
                    If myProducts(iCount).myParts(jCount).sPos.Y > yMax Then yMax = myProducts(iCount).myParts(jCount).sPos.Y
                Next
                yMax = yMax
                zMin = 0 - (yMax + yMin) / 2
                MidHeight = zMin
            Next
            xOffSet = (zMax + zDifs) / 2
            For iCount = 0 To myProducts.Length - 1
                myCount = -(myCount / 2)

                For jCount = 0 To myProducts(iCount).myParts.Length - 1

                    ' Same mapping as CreateACont: X is shifted by the X centring offset, Y by the
                    ' Y centring offset, and Z is negated.
                    Dim xPos As Double = yOffSet + myProducts(iCount).myParts(jCount).sPos.X
                    Dim zPos As Double = xOffSet - myProducts(iCount).myParts(jCount).sPos.Z
                    Dim yPos As Double = zMin + myProducts(iCount).myParts(jCount).sPos.Y
                    Dim l As Double = myProducts(iCount).myParts(jCount).sPos.Length
                    Dim w As Double = myProducts(iCount).myParts(jCount).sPos.Width
                    Dim h As Double = myProducts(iCount).myParts(jCount).sPos.Height
                    myProducts(iCount).myParts(jCount).Dist = 0.1 * (10 ^ 9)

                    Dim Col1 As Double = l

                    myProducts(iCount).myParts(jCount).mPos = Matrix.Translation(xPos, yPos, zPos)

                    myProducts(iCount).myParts(jCount).vPos.X = xPos
                    myProducts(iCount).myParts(jCount).vPos.Y = yPos
                    myProducts(iCount).myParts(jCount).vPos.Z = zPos

                    If ShowNumbers Then
                        If RenderType Then
                            ' A label equal to "@@" means no label, so its text mesh is set to
                            ' Nothing. Otherwise a 3D text mesh is built with zero deviation and
                            ' 0.1 extrusion.
                            If myProducts(iCount).myParts(jCount).sPos.Slotlab <> "@@" Then
                                myProducts(iCount).myParts(jCount).tMesh = Mesh.TextFromFont(myDevice, LocalFont, myProducts(iCount).myParts(jCount).sPos.Slotlab, 0.0F, 0.1F)
                            Else
                                myProducts(iCount).myParts(jCount).tMesh = Nothing
                            End If
                            If myProducts(iCount).myParts(jCount).sPos.TierLab <> "@@" Then
                                myProducts(iCount).myParts(jCount).tMesh2 = Mesh.TextFromFont(myDevice, LocalFont2, myProducts(iCount).myParts(jCount).sPos.TierLab, 0.0F, 0.1F)
                            Else
                                myProducts(iCount).myParts(jCount).tMesh2 = Nothing
                            End If
                        End If
                    End If
                    If RenderType Then

                        ' Releases the old mesh before building a new one, because this runs again
                        ' on every device reset.
                        If Not myProducts(iCount).myParts(jCount).mMesh Is Nothing Then myProducts(iCount).myParts(jCount).mMesh.Dispose()
                        myProducts(iCount).myParts(jCount).mMesh = CreateABox(l, h, w, myProducts(iCount).myParts(jCount))

                    End If
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns lighting off so the vertex colours from ColouredBox and TexturedBox show as stored.
    ''' TexturedBox vertices carry no normals, so they could not be lit anyway.
    ''' </summary>
    Public Sub CreateLights()
        Try
            myDevice.RenderState.Lighting = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' In 3D mode this sets a starting view looking from -Z toward the origin with Y up, plus a
    ''' perspective projection scaled to the item's size. PaintME replaces the view on its first
    ''' paint. In 2D mode it only shows the panel host.
    ''' </summary>
    Public Sub InitializeView()
        Try
            If RenderType Then
                BarsVisible = False
                Dim from As Vector3 = New Vector3(0, 0, -500)

                'looking at 0,0,0 
                Dim at As Vector3 = New Vector3(0, 0, 0)

                'Y axis is "up"
                Dim up As Vector3 = New Vector3(0, 1, 0)

                ' The aspect ratio comes from the canvas client area, so a canvas with zero height
                ' gives an infinite ratio.
                Dim aspectRatio As Single = pCanvas.ClientSize.Width / pCanvas.ClientSize.Height
                Dim viewAngle As Single = System.Math.PI / 4
                Dim nearPlane As Single = 5000.0F
                Dim farPlane As Single = 1.0F

                Dim myMult As Integer
                ' Picks the largest item dimension. Example: sizes 1200, 800 and 400 give 1200,
                ' which is above 900, so the field of view widens to 90 degrees, the far clip
                ' becomes 8000 and the eye moves to Z = -800.
                If partX > partY Then myMult = partX Else myMult = partY
                If myMult < partZ Then myMult = partZ
                If myMult > 1500 Then
                    viewAngle = System.Math.PI / 2
                    nearPlane = 8000
                    from = New Vector3(0, 0, -(myMult * (2 / 3)))
                ElseIf myMult > 900 Then
                    viewAngle = System.Math.PI / 2
                    nearPlane = 8000
                    from = New Vector3(0, 0, -(myMult * (2 / 3)))
                End If
                Dim matView As Matrix = Matrix.LookAtLH(from, at, up)
                myDevice.SetTransform(TransformType.View, matView)

                ' PerspectiveFovLH takes the near distance before the far one, so this call clips
                ' at 1 near and at nearPlane's value far.
                Dim matProj As Matrix = Matrix.PerspectiveFovLH(viewAngle, aspectRatio, farPlane, nearPlane)
                myDevice.SetTransform(TransformType.Projection, matProj)

                ' Discards any 2D panels left from an earlier 2D render before hiding their host.
                my2Dpanel.Controls.Clear()
                my2Dpanel.Visible = False
                ' BarsVisible was just set False, so the zoom bar is hidden too.
                sbZoom.Visible = BarsVisible

                ' The 3D zoom range is 100 to 2000 units of camera distance. Render2D sets 100 to
                ' 1000 for panel sizes.
                sbZoom.Minimum = 100
                sbZoom.Maximum = 2000
                If DebugMe Then
                    Label1.Visible = True
                Else
                    Label1.Visible = False

                End If
            Else
                my2Dpanel.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Converts degrees to radians. The parameter has no declared type, so any value that
    ''' multiplies is accepted.
    ''' </summary>
    Private Function DegRad(ByVal myDeg) As Single
        Return (myDeg * Math.PI) / 180
    End Function
    ''' <summary>
    ''' Returns the largest Z or Y among the product's parts, never less than 0. Example: parts at Z
    ''' 120 and 300 and Y 250 give 300.
    ''' </summary>
    Private Function GetMax(ByRef bay As ProductData) As Double
        Dim i As Integer
        Dim maxXX As Double = 0
        Dim mayMax As Double = 0
        For i = 0 To bay.myParts.Length - 1
            If bay.myParts(i).sPos.Z > maxXX Then maxXX = bay.myParts(i).sPos.Z
            If bay.myParts(i).sPos.Y > mayMax Then mayMax = bay.myParts(i).sPos.Y
        Next
        If mayMax > maxXX Then maxXX = mayMax
        Return maxXX
    End Function
    ''' <summary>
    ''' Paint handler for one 2D panel; its Tag holds the ProductData copied in Render2D. Each part
    ''' becomes a rectangle: Z runs left to right, centred on the panel, and Y runs upward from the
    ''' bottom. Weight, slot and tier labels are drawn beside it. Any exception, such as a product
    ''' with no parts, ends the painting silently.
    ''' </summary>
    Private Sub PaintConts(ByVal sender As Object, ByVal e As PaintEventArgs)
        Try
            Dim myP As ProductData = CType(sender.tag, ProductData)

            ' Model units across the panel: the largest Z or Y plus the first part's width, so
            ' edge rectangles still fit.
            Dim zMul As Double = GetMax(myP) + myP.myParts(0).sPos.Width
            Dim xMul As Double = GetMax(myP) + myP.myParts(0).sPos.Height

            ' Pixels per unit, keeping a 5-pixel margin. Example: a 185-pixel panel over 360 units
            ' gives 0.5.
            Dim xMult As Double = (sender.width - 5) / zMul
            Dim yMult As Double = (sender.height - 5) / xMul

            ' Half the first part's width in pixels. The title font is 1.2 times that, so the
            ' title scales with zoom.
            Dim recSize As Double = (myP.myParts(0).sPos.Width * xMult) / 2

            Dim myFont As New System.Drawing.Font("Tahoma", CType(recSize * 1.2, Single), FontStyle.Bold, GraphicsUnit.Pixel)

            e.Graphics.DrawString(myP.PartNo, myFont, Brushes.DarkGreen, 0, 0)

            Dim i As Integer
            For i = 0 To myP.myParts.Length - 1

                ' Centre of the rectangle. Example: xMult 0.5 and zMul 360 put Z=0 at pixel 90, so
                ' Z=100 lands at 140; a part 60 wide is 30 pixels, and after the shift below its
                ' left edge is 125.
                Dim xx As Double = xMult * zMul / 2 + (myP.myParts(i).sPos.Z * xMult)
                Dim yy As Double = (yMult * xMul) - (myP.myParts(i).sPos.Y * yMult)

                Dim rw As Double = myP.myParts(i).sPos.Width * xMult
                Dim rh As Double = myP.myParts(i).sPos.Height * yMult


                yy = yy - (rh / 2)
                xx = xx - (rw / 2)

                Dim theRect As RectangleF = (New RectangleF(xx, yy, rw, rh))

                Dim PEN1 As New Pen(Color.Black)
                Dim sfont As String = String.Format(myP.myParts(i).weight, "0").ToString

                ' Label font size is half the rectangle's pixel width.
                Dim sNo As Double = rw / 2
                Dim brFont As New System.Drawing.Font("Tahoma", sNo, FontStyle.Bold, GraphicsUnit.Pixel)
                Dim brFont2 As New System.Drawing.Font("Tahoma", sNo, FontStyle.Regular, GraphicsUnit.Pixel)

                Dim myBrush As New SolidBrush(Color.Black)
                Dim partbrush As New SolidBrush(myP.myParts(i).Col1)
                ' The fill is inset by one pixel so the black border drawn next stays visible.
                e.Graphics.FillRectangle(partbrush, Convert.ToInt32(xx) + 1, Convert.ToInt32(yy) + 1, Convert.ToInt32(rw) - 1, Convert.ToInt32(rh) - 1)

                e.Graphics.DrawRectangle(PEN1, Convert.ToInt32(xx), Convert.ToInt32(yy), Convert.ToInt32(rw), Convert.ToInt32(rh))
                e.Graphics.DrawString(sfont, brFont2, myBrush, CType(xx + (sNo / 2), Single), CType(yy, Single))

                If myP.myParts(i).sPos.Slotlab <> "@@" Then
                    e.Graphics.DrawString(myP.myParts(i).sPos.Slotlab, brFont, Brushes.DarkBlue, CType(xx + (sNo / 2), Single), CType(yy + rh, Single))
                End If
                If myP.myParts(i).sPos.TierLab <> "@@" Then
                    ' The tier label is placed by the part's StarStack value, negated, not by its
                    ' Z, and it is drawn just to the right of that point.
                    xx = xMult * zMul / 2 + (-myP.myParts(i).sPos.StarStack * xMult)

                    e.Graphics.DrawString(myP.myParts(i).sPos.TierLab, brFont, Brushes.DarkRed, CType(xx + rw, Single), CType(yy + (rh / 2 - sNo / 2), Single))
                End If
                PEN1.Dispose()
                brFont.Dispose()
                brFont2.Dispose()
                myBrush.Dispose()
                partbrush.Dispose()
            Next
            myFont.Dispose()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the 2D view: each existing panel is disposed, then one square panel per product is
    ''' added, sized from the zoom bar and painted by PaintConts from the product in its Tag.
    ''' sbZoom_ValueChanged calls it on every zoom change in 2D mode.
    ''' </summary>
    Private Sub Render2D()
        Try
            ' Disposing a child control removes it from its parent's Controls collection, so Count
            ' falls on each pass and the loop ends.
            Do While my2Dpanel.Controls.Count > 0
                my2Dpanel.Controls(0).Dispose()
            Loop
            my2Dpanel.Controls.Clear()
            Dim i As Short
            For i = 0 To myProducts.Length - 1
                Dim newpanel As New Panel()
                ' Example: zoom 300 gives panels 285 pixels square.
                Dim xpos As Integer = sbZoom.Value
                newpanel.Width = xpos - 15
                newpanel.Height = xpos - 15
                newpanel.BackColor = Color.LightSkyBlue
                newpanel.BorderStyle = BorderStyle.FixedSingle
                newpanel.Margin = New Padding(0, 0, 0, 0)
                newpanel.Padding = New Padding(0, 0, 0, 0)
                AddHandler newpanel.Paint, AddressOf PaintConts
                newpanel.Tag = myProducts(i)
                my2Dpanel.Controls.Add(newpanel)
            Next
            my2Dpanel.AutoScroll = True
            my2Dpanel.Visible = True
            sbZoom.Visible = True

            sbZoom.Minimum = 100
            sbZoom.Maximum = 1000

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws one 3D frame. It clears, begins the scene, sets blending and depth state, then makes
    ''' two passes over the visible products from last to first. The first pass draws occupied
    ''' parts; the second draws empty slots when ShowEmptyS is on. An exception inside the passes
    ''' skips the rest of them, but EndScene and Present still run.
    ''' </summary>
    Private Sub Render3D()
        Dim myNo As String = ""
        Dim itemRecord As New ADODB.Recordset
        Dim stockID As Integer
        Dim myLeft As Integer
        Dim myTop As Integer
        Dim myRight As Integer
        Dim myBottom As Integer
        Dim dWidth As Integer
        Dim dHeight As Integer
        Dim myFontSize As Integer

        Try
            itemRecord.ActiveConnection = myDadMain.myConnection
            ' Depth is cleared to 1.0, the far value, so with the Less compare any drawn surface
            ' passes the first time.
            myDevice.Clear(ClearFlags.ZBuffer Or ClearFlags.Target, Color.LightSkyBlue.ToArgb, 1.0F, 0)
            myDevice.RenderState.MultiSampleMask = 255
            myDevice.BeginScene()
            If Texturedb Then
                myDevice.RenderState.ShadeMode = ShadeMode.Gouraud
            Else
                myDevice.RenderState.ShadeMode = ShadeMode.Gouraud
            End If

            Try

                ' Standard alpha blending: output is source × alpha plus destination × (1 -
                ' alpha).
                myDevice.RenderState.AlphaBlendEnable = True
                myDevice.RenderState.SourceBlend = Blend.SourceAlpha
                myDevice.RenderState.DestinationBlend = Blend.InvSourceAlpha
                myDevice.RenderState.AlphaBlendEnable = True
                myDevice.RenderState.AntiAliasedLineEnable = True
                myDevice.RenderState.ZBufferEnable = True
                myDevice.RenderState.ZBufferWriteEnable = True
                myDevice.RenderState.ZBufferFunction = Compare.Less
                ' Triangles whose vertices appear counter-clockwise on screen are culled.
                myDevice.RenderState.CullMode = Cull.CounterClockwise
                myDevice.RenderState.MultiSampleAntiAlias = True


                myDevice.RenderState.AlphaTestEnable = True

                For i As Short = myProducts.Length - 1 To 0 Step -1
                    For j As Integer = 0 To myProducts(i).myParts.Length - 1

                        If myProducts(i).ShowPart Then
                            ' Slots marked empty are left for the second pass. DrawParts marks
                            ' every part 2, so all of its parts are drawn here.
                            If myProducts(i).myParts(j).EmptySlot = 1 Then
                            Else
                                If Texturedb Then
                                    Dim a As Integer = i
                                    Dim b As Integer = j
                                    myDevice.SetTexture(0, txCont)
                                Else
                                    myDevice.SetTexture(0, Nothing)
                                End If

                                ' The host's texture checkbox chooses solid fill when ticked and
                                ' wireframe otherwise.
                                If myStockStruc.frmStock.btStrucChkTexture.EditValue = True Then
                                    myDevice.RenderState.FillMode = FillMode.Solid
                                Else
                                    myDevice.RenderState.FillMode = FillMode.WireFrame
                                End If


                                Dim myWorkSize As Integer = 2
                                If Not myStockStruc.ucStockStructCont Is Nothing Then
                                    myWorkSize = CType(myStockStruc.workSize.EditValue, Integer)
                                End If
                                Dim myPen As New Pen(Brushes.Yellow, myWorkSize)
                                ' txCont's top surface is fetched for every occupied part, so this
                                ' pass needs txCont loaded even when Textured is off.
                                Dim mySurf As Surface = txCont.GetSurfaceLevel(0)
                                Dim myFont As New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)

                                Dim firstX As Integer = 0
                                Dim firstY As Integer = 0
                                Dim img As Image = Nothing
                                Dim myGrafix As Graphics = mySurf.GetGraphics
                                ' The texture is treated as a grid of 4 columns and 3 rows, the
                                ' same net drawOnImage uses. Half the width is the start of column
                                ' 2, and a third of the height is the start of row 1.
                                myLeft = myGrafix.VisibleClipBounds.Width / 2
                                myTop = myGrafix.VisibleClipBounds.Height / 3
                                myRight = myGrafix.VisibleClipBounds.Width / 4
                                myBottom = myGrafix.VisibleClipBounds.Height / 3
                                xUnit = myRight / partX
                                yUnit = myBottom / partY

                                Dim myAngle As Integer = FixNullInt(myProducts(i).myParts(j).sPos.angle)
                                ' The side number chooses a yaw: side 1 turns 180 degrees, sides 2
                                ' and 6 turn 90, sides 4 and 5 turn 270, and side 3 and any other
                                ' value turn 0. The part's angle is the pitch, and the turned box
                                ' is then moved by mPos. dWidth and dHeight are the Length and
                                ' Height, except in the default case, which uses Width and Height.
                                Select Case myProducts(i).myParts(j).sPos.faceNum
                                    Case 1 'Top
                                        myDevice.Transform.World = Matrix.RotationYawPitchRoll(DegRad(180), DegRad(myAngle), 0) * myProducts(i).myParts(j).mPos
                                        dWidth = myProducts(i).myParts(j).sPos.Length
                                        dHeight = myProducts(i).myParts(j).sPos.Height
                                    Case 2
                                        myDevice.Transform.World = Matrix.RotationYawPitchRoll(DegRad(90), DegRad(myAngle), 0) * myProducts(i).myParts(j).mPos
                                        dWidth = myProducts(i).myParts(j).sPos.Length
                                        dHeight = myProducts(i).myParts(j).sPos.Height
                                    Case 3
                                        myDevice.Transform.World = Matrix.RotationYawPitchRoll(0, DegRad(myAngle), 0) * myProducts(i).myParts(j).mPos
                                        dWidth = myProducts(i).myParts(j).sPos.Length
                                        dHeight = myProducts(i).myParts(j).sPos.Height
                                    Case 4
                                        myDevice.Transform.World = Matrix.RotationYawPitchRoll(DegRad(270), DegRad(myAngle), 0) * myProducts(i).myParts(j).mPos
                                        dWidth = myProducts(i).myParts(j).sPos.Length
                                        dHeight = myProducts(i).myParts(j).sPos.Height
                                    Case 5
                                        myDevice.Transform.World = Matrix.RotationYawPitchRoll(DegRad(270), DegRad(myAngle), 0) * myProducts(i).myParts(j).mPos
                                        dWidth = myProducts(i).myParts(j).sPos.Length
                                        dHeight = myProducts(i).myParts(j).sPos.Height
                                    Case 6
                                        myDevice.Transform.World = Matrix.RotationYawPitchRoll(DegRad(90), DegRad(myAngle), 0) * myProducts(i).myParts(j).mPos
                                        dWidth = myProducts(i).myParts(j).sPos.Length
                                        dHeight = myProducts(i).myParts(j).sPos.Height
                                    Case Else
                                        myDevice.Transform.World = Matrix.RotationYawPitchRoll(0, DegRad(myAngle), 0) * myProducts(i).myParts(j).mPos
                                        dWidth = myProducts(i).myParts(j).sPos.Width
                                        dHeight = myProducts(i).myParts(j).sPos.Height
                                End Select

                                If bHasSideNumbers Then
                                    ' Label colour is the COLID2 value GetID returns for the
                                    ' current texture row.
                                    Dim colour As Integer = GetID("COLID2", "AGTEXTURES", "SYSTEXTURE = " & textureID, myDadMain)
                                    Dim myTextBrush As New SolidBrush(Color.FromArgb(colour))
                                    ' The texture image is reloaded from disk for every part on
                                    ' every frame and stretched over the whole surface when the
                                    ' texture checkbox is ticked. This wipes lines drawn for the
                                    ' previous part before this part's lines are drawn.
                                    img = Image.FromFile(imgPath)
                                    If myStockStruc.frmStock.btStrucChkTexture.EditValue = True Then
                                        myGrafix.DrawImage(img, 0, 0, myGrafix.VisibleClipBounds.Width, myGrafix.VisibleClipBounds.Height)

                                    End If
                                    img.Dispose()
                                    ' Part and side labels sit at 9/16 of the width, at 5/12 and
                                    ' 7/12 of the height. Example: on a 512 × 384 texture that is
                                    ' x 288 with y 160 and 224.
                                    myLeft = myGrafix.VisibleClipBounds.Width * 0.5625
                                    myTop = myGrafix.VisibleClipBounds.Height * (5 / 12)

                                    If myStockStruc.frmStock.btStrucChkPartLabels.EditValue = True Then
                                        myGrafix.DrawString(myProducts(i).myParts(j).PartNo, myFont, myTextBrush, myLeft, myTop)
                                    End If

                                    myTop = myGrafix.VisibleClipBounds.Height * (7 / 12)
                                    If myStockStruc.frmStock.btStrucChkSideLabels.EditValue = True Then
                                        myGrafix.DrawString("Side: " & myProducts(i).myParts(j).sPos.faceNum, myFont, myTextBrush, myLeft, myTop)
                                    End If

                                    itemRecord.ActiveConnection = myDadMain.myConnection

                                    myRight = myGrafix.VisibleClipBounds.Width / 4
                                    myBottom = myGrafix.VisibleClipBounds.Height / 3
                                    ' Route coordinates are scaled so the part's face size fills
                                    ' one grid cell. Example: 512 pixels wide over a face 400 long
                                    ' gives 128 / 400 = 0.32 pixels per unit.
                                    xUnit = myRight / dWidth
                                    yUnit = myBottom / dHeight

                                    myLeft = myGrafix.VisibleClipBounds.Width / 2
                                    myTop = myGrafix.VisibleClipBounds.Height / 3
                                    Dim myLeft2 As Integer = myGrafix.VisibleClipBounds.Width * (3 / 4)
                                    Dim myTop2 As Integer = myGrafix.VisibleClipBounds.Height / 3

                                    ' Route lines for this stock item and this part's side, each
                                    ' with its route type's colour. When a work type is selected
                                    ' on the host, only that route code is kept. Quotes in the
                                    ' route name are doubled before it goes into the SQL.
                                    myNo = "SELECT     agROUTETYPETYPES.sCOL, agSTOCKSTRUCTURE.startX, agSTOCKSTRUCTURE.startY, agSTOCKSTRUCTURE.startZ, agSTOCKSTRUCTURE.endX, "
                                    myNo &= " agSTOCKSTRUCTURE.endY, agSTOCKSTRUCTURE.endZ, agSTOCKSTRUCTURE.sideNumber"
                                    myNo &= " FROM         agSTOCKSTRUCTURE INNER JOIN"
                                    myNo &= " agROUTETYPETYPES ON agSTOCKSTRUCTURE.RouteCode = agROUTETYPETYPES.SYSROUTETYPETYPES"
                                    myNo = myNo & " WHERE SSTOCKID = " & mastStockID & " AND SIDENUMBER = " & myProducts(i).myParts(j).sPos.faceNum
                                    Dim myRoute As Integer = 0
                                    If Not myStockStruc.ucStockStructCont Is Nothing Then
                                        myRoute = GetID("SYSROUTETYPETYPES", "AGROUTETYPETYPES", "ROUTENAME = '" & myStockStruc.ucStockStructCont.cbWorkType.Text.Replace("'", "''") & "'", myDadMain)
                                    End If
                                    If myRoute > 0 Then
                                        myNo = myNo & " AND ROUTECODE = " & myRoute
                                    End If

                                    itemRecord.Open(myNo)

                                    Dim x1 As Integer
                                    Dim y1 As Integer
                                    Dim x2 As Integer
                                    Dim y2 As Integer

                                    If Not itemRecord.EOF Then
                                        itemRecord.MoveFirst()
                                        While Not itemRecord.EOF

                                            ' Maps a route point into the cell. Example: startX
                                            ' 100 at 0.32 pixels per unit gives 32, plus the
                                            ' cell's left edge of 256, so 288.
                                            x1 = (itemRecord.Fields("startX").Value * xUnit) + myLeft
                                            y1 = (itemRecord.Fields("startY").Value * yUnit) + myTop
                                            x2 = (itemRecord.Fields("endX").Value * xUnit) + myLeft
                                            y2 = (itemRecord.Fields("endY").Value * yUnit) + myTop
                                            ' A null or zero route colour draws black.
                                            If FixNullInt(itemRecord.Fields("sCOL").Value) = 0 Then
                                                myPen.Color = Color.Black
                                            Else
                                                myPen.Color = Color.FromArgb(CType(itemRecord.Fields("sCOL").Value, Integer))
                                            End If
                                            myGrafix.DrawLine(myPen, x1, y1, x2, y2)
                                            itemRecord.MoveNext()
                                        End While
                                    End If
                                    itemRecord.Close()
                                    ' A part without a side number is not drawn in this branch.
                                    If myProducts(i).myParts(j).sPos.faceNum > 0 Then
                                        myProducts(i).myParts(j).mMesh.DrawSubset(0)

                                    End If
                                Else
                                    ' Items without side numbers draw their box directly; its
                                    ' texture holds the lines drawn earlier by drawOnImage.
                                    myProducts(i).myParts(j).mMesh.DrawSubset(0)

                                End If
                                ' The GDI+ Graphics and the surface are released for each part, so
                                ' the next part gets them again.
                                myGrafix.Dispose()
                                mySurf.Dispose()

                            End If
                        End If

                    Next
                Next


                ' Second pass: empty slots, turned only by their Direction yaw. Occupied parts
                ' also set fill mode and world matrix here but draw nothing, because only an
                ' EmptySlot of 1 reaches DrawSubset.
                For i As Short = myProducts.Length - 1 To 0 Step -1
                    For j As Integer = 0 To myProducts(i).myParts.Length - 1
                        If myProducts(i).ShowPart Then
                            If myProducts(i).myParts(j).EmptySlot = 1 Then
                                myDevice.SetTexture(0, txEmptySlot)
                            End If

                            If myStockStruc.frmStock.btStrucChkTexture.EditValue = True Then
                                myDevice.RenderState.FillMode = FillMode.Solid
                            Else
                                myDevice.RenderState.FillMode = FillMode.WireFrame
                            End If

                            myDevice.Transform.World = Matrix.RotationYawPitchRoll(DegRad(myProducts(i).myParts(j).sPos.Direction), 0, 0) * myProducts(i).myParts(j).mPos

                            If myProducts(i).myParts(j).EmptySlot = 1 Then
                                If ShowEmptyS Then

                                    myProducts(i).myParts(j).mMesh.DrawSubset(0)
                                End If
                            End If
                        End If
                    Next
                Next

            Catch ex As Exception
            End Try
            ' Closes the scene and shows the back buffer. Errors are swallowed, so a lost device
            ' shows as a missed frame.
            myDevice.EndScene()
            myDevice.Present()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Draws only in 3D mode. The 2D panels repaint through their own Paint handlers.
    ''' </summary>
    Public Sub Render()
        If RenderType Then
            Render3D()
        End If
    End Sub

    ''' <summary>
    ''' Copies a Mesh.Box mesh into a same-sized mesh whose vertices also carry a colour. Positions
    ''' and normals are copied unchanged. The explicit index lists cover vertices 0 to 23, four per
    ''' face: positions 0 and 1 of each group of four get Col1, and positions 2 and 3 get Col2, so
    ''' every face shades between the two colours.
    ''' </summary>
    Public Function ColouredBox(ByVal box As Mesh, ByVal Col1 As Color, ByVal Col2 As Color) As Mesh
        'create a copy with the structure of the cube vertices array together with empty color array
        Dim clonedBox As New Mesh(box.NumberFaces, box.NumberVertices, MeshFlags.Managed, CustomVertex.PositionNormalColored.Format, box.Device)
        Dim verticeIndexes(0) As Integer
        verticeIndexes(0) = box.NumberVertices
        ' Locking with a one-element rank array returns the vertex buffer as a typed array of that
        ' many vertices.
        Dim bv() As CustomVertex.PositionNormal = box.VertexBuffer.Lock(0, GetType(CustomVertex.PositionNormal), LockFlags.None, verticeIndexes)
        Dim cv() As CustomVertex.PositionNormalColored = clonedBox.VertexBuffer.Lock(0, GetType(CustomVertex.PositionNormalColored), LockFlags.None, verticeIndexes)

        For i As Integer = 0 To bv.Length - 1
            Dim sourceVertex As New CustomVertex.PositionNormal
            sourceVertex = bv(i)
            Dim destinationVertex As New CustomVertex.PositionNormalColored
            ' Vertices are structures, so this reads a copy. SetValue below writes the changed
            ' copy back into the locked array.
            destinationVertex = cv(i)
            destinationVertex.X = sourceVertex.X
            destinationVertex.Y = sourceVertex.Y
            destinationVertex.Z = sourceVertex.Z
            destinationVertex.Nx = sourceVertex.Nx
            destinationVertex.Ny = sourceVertex.Ny
            destinationVertex.Nz = sourceVertex.Nz
            If (i = 1) Or (i = 5) Or (i = 9) Or (i = 13) Or (i = 17) Or (i = 21) Then
                destinationVertex.Color = Col1.ToArgb
            ElseIf (i = 2) Or (i = 6) Or (i = 10) Or (i = 14) Or (i = 18) Or (i = 22) Then
                destinationVertex.Color = Col2.ToArgb
            ElseIf (i = 3) Or (i = 7) Or (i = 11) Or (i = 15) Or (i = 19) Or (i = 23) Then
                destinationVertex.Color = Col2.ToArgb
            ElseIf (i = 4) Or (i = 8) Or (i = 12) Or (i = 16) Or (i = 20) Or (i = 0) Then
                destinationVertex.Color = Col1.ToArgb
            End If
            cv.SetValue(destinationVertex, i)
        Next
        ' Both buffers must be unlocked before either mesh is drawn.
        clonedBox.VertexBuffer.Unlock()
        box.VertexBuffer.Unlock()
        Dim indexes(0) As Integer
        ' One 16-bit index triple per face is copied into the clone, so it keeps the source box's
        ' triangles.
        indexes(0) = box.NumberFaces * 3
        Dim ind() As Short = box.LockIndexBuffer(GetType(Short), LockFlags.None, indexes)
        clonedBox.IndexBuffer.SetData(ind, 0, LockFlags.None)
        box.UnlockIndexBuffer()

        Return clonedBox
    End Function

    ''' <summary>
    ''' Draws this part's route lines in red onto the given surface. Raw coordinates are offset by
    ''' the cell at column 2, row 1 without scaling. The work type is read from ucStockStructCont
    ''' directly, so that control must exist. The method disposes the surface it was given, so the
    ''' caller must not use it afterwards.
    ''' </summary>
    Public Sub drawOnSides(ByVal mySurf As Surface, ByVal k As Integer, ByVal i As Integer)
        Dim x1 As Integer
        Dim y1 As Integer
        Dim x2 As Integer
        Dim y2 As Integer
        Dim itemRecord As New ADODB.Recordset
        Dim myRecordset As ADODB.Recordset = itemRecord
        Dim myGrafix As Graphics = mySurf.GetGraphics
        Dim myNo As String
        Dim boxWidth As Integer = myProducts(k).myParts(i).sPos.Width
        Dim boxHeight As Integer = myProducts(k).myParts(i).sPos.Height
        myRecordset.ActiveConnection = myDadMain.myConnection

        Dim myRight As Integer = myGrafix.VisibleClipBounds.Width / 4
        Dim myBottom As Integer = myGrafix.VisibleClipBounds.Height / 3
        Dim WidthUnit As Double = myRight / boxWidth
        Dim HeightUnit As Double = myBottom / boxHeight


        Dim myLeft As Integer = myGrafix.VisibleClipBounds.Width / 2
        Dim myTop As Integer = myGrafix.VisibleClipBounds.Height / 3
        Dim myLeft2 As Integer = myGrafix.VisibleClipBounds.Width * (3 / 4)
        Dim myTop2 As Integer = myGrafix.VisibleClipBounds.Height / 3

        myNo = "SELECT * FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & mastStockID & " AND SIDENUMBER = " & myProducts(k).myParts(i).sPos.faceNum
        Dim myRoute As Integer = GetID("SYSROUTETYPETYPES", "AGROUTETYPETYPES", "ROUTENAME = '" & myStockStruc.ucStockStructCont.cbWorkType.Text.Replace("'", "''") & "'", myDadMain)
        If myRoute > 0 Then
            myNo &= " AND ROUTECODE = " & myRoute
        End If

        myRecordset.Open(myNo)


        If Not myRecordset.EOF Then
            myRecordset.MoveFirst()
            While Not myRecordset.EOF
                x1 = myLeft + myRecordset.Fields("startX").Value
                y1 = myTop + myRecordset.Fields("startY").Value
                x2 = myLeft + myRecordset.Fields("endX").Value
                y2 = myTop + myRecordset.Fields("endY").Value
                myGrafix.DrawLine(Pens.Red, x1, y1, x2, y2)
                myRecordset.MoveNext()
            End While
        End If
        myRecordset.Close()
        myGrafix.Dispose()
        mySurf.Dispose()

    End Sub
    ''' <summary>
    ''' Lays out all six sides of the item as a cross-shaped net on txCont and draws every route
    ''' line of stockID in its side's cell, coloured by route type, plus side numbers when enabled.
    ''' When txCont is missing it first resolves and loads the texture. Any exception ends drawing
    ''' quietly.
    ''' </summary>
    Public Sub drawOnImage(ByVal stockID As Integer, ByVal Mydad As frmBellerophon)
        Dim x1 As Integer
        Dim y1 As Integer
        Dim x2 As Integer
        Dim y2 As Integer
        Dim myGrafix As Graphics

        Dim screenLeft As Integer = 0
        Dim screenTop As Integer
        Dim myRight As Integer
        Dim myBottom As Integer

        Dim myWorkSizeS As Integer = 2
        If Not myStockStruc.ucStockStructCont Is Nothing Then
            myWorkSizeS = CType(myStockStruc.workSize.EditValue, Integer)
        End If
        Dim myPen As New Pen(Brushes.Yellow, myWorkSizeS)

        If txCont Is Nothing Then
            setTexture()
            ' setTexture leaves imgPath empty when the texture has no image, so the user is told
            ' and nothing is drawn.
            If imgPath = "" Then
                cMsgBoxOK("OK", "No texture has been found. Please check there are textures available in the Stock Texture screen.", "Error", True, True)
                Exit Sub
            End If
            txCont = TextureLoader.FromFile(myDevice, imgPath)
        End If

        Dim mySurf As Surface = txCont.GetSurfaceLevel(0)
        Dim myFont As New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
        Dim img As Image = Nothing
        Try
            Dim boxWidth As Integer = myProducts(0).myParts(0).sPos.Width
            Dim boxHeight As Integer = myProducts(0).myParts(0).sPos.Height


            myGrafix = mySurf.GetGraphics
            myRight = myGrafix.VisibleClipBounds.Width / 4
            myBottom = myGrafix.VisibleClipBounds.Height / 3
            ' Cell origins of the net, with a cell of width/4 by height/3. Sides 1 to 4 run across
            ' row 1 from column 0, side 5 sits below side 2, and side 6 above it. Example: a 512 ×
            ' 384 texture gives 128-pixel cells, so side 5 starts at 128,256.
            For k As Integer = 0 To 5
                sideCoOrdinates(k, 0) = k + 1
            Next
            sideCoOrdinates(0, 1) = 0
            sideCoOrdinates(0, 2) = myBottom
            sideCoOrdinates(1, 1) = myRight
            sideCoOrdinates(1, 2) = myBottom
            sideCoOrdinates(2, 1) = myRight * 2
            sideCoOrdinates(2, 2) = myBottom
            sideCoOrdinates(3, 1) = myRight * 3
            sideCoOrdinates(3, 2) = myBottom
            sideCoOrdinates(4, 1) = myRight
            sideCoOrdinates(4, 2) = myBottom * 2
            sideCoOrdinates(5, 1) = myRight
            sideCoOrdinates(5, 2) = 0

            Dim WidthUnit As Double = myRight / boxWidth
            Dim HeightUnit As Double = myBottom / boxHeight

            ' These two values are passed to DrawString as y and x respectively. The side digit
            ' for side 1 lands at half a cell across and one and a half cells down, the centre of
            ' its cell, and the other digits are offset by whole cells from there.
            Dim myLeft As Integer = myBottom * 1.5
            Dim myTop As Integer = myRight / 2

            Dim colour As Integer = GetID("COLID2", "AGTEXTURES", "SYSTEXTURE = " & textureID, myDadMain)
            Dim myTextBrush As New SolidBrush(Color.FromArgb(colour))

            If myStockStruc.frmStock.btStrucChkSideLabels.EditValue = True Then
                myGrafix.DrawString("1", myFont, myTextBrush, myTop, myLeft) : myGrafix.DrawString("2", myFont, myTextBrush, myTop + myRight, myLeft) : myGrafix.DrawString("3", myFont, myTextBrush, myTop + (myRight * 2), myLeft) : myGrafix.DrawString("4", myFont, myTextBrush, myTop + (myRight * 3), myLeft) : myGrafix.DrawString("5", myFont, myTextBrush, myTop + myRight, myLeft + myBottom) : myGrafix.DrawString("6", myFont, myTextBrush, myTop + myRight, myLeft - myBottom)
            End If
            Dim myNoS As String
            myNoS = "SELECT     agROUTETYPETYPES.sCOL, agSTOCKSTRUCTURE.startX, agSTOCKSTRUCTURE.startY, agSTOCKSTRUCTURE.startZ, agSTOCKSTRUCTURE.endX, "
            myNoS &= " agSTOCKSTRUCTURE.endY, agSTOCKSTRUCTURE.endZ, agSTOCKSTRUCTURE.sideNumber"
            myNoS &= " FROM       agSTOCKSTRUCTURE INNER JOIN"
            myNoS &= " agROUTETYPETYPES ON agSTOCKSTRUCTURE.RouteCode = agROUTETYPETYPES.SYSROUTETYPETYPES"

            myNoS = myNoS & " WHERE SSTOCKID = " & stockID
            Dim myRoute As Integer = 0
            If Not myStockStruc.ucStockStructCont Is Nothing Then
                myRoute = FixNullInt(GetID("SYSROUTETYPETYPES", "AGROUTETYPETYPES", "ROUTENAME = '" & myStockStruc.ucStockStructCont.cbWorkType.Text.Replace("'", "''") & "'", myDadMain))
            End If
            If myRoute > 0 Then
                myNoS = myNoS & " AND ROUTECODE = " & myRoute
            End If
            ' Sorting by side keeps rows of one side together. Each row still picks its own face
            ' size in the Select below.
            myNoS = myNoS & " ORDER BY SIDENUMBER"
            Dim mySideNum As Integer = 0
            Dim itemRecord As New ADODB.Recordset
            Dim myRecordset As ADODB.Recordset = itemRecord
            myRecordset.ActiveConnection = Mydad.myConnection
            myRecordset.Open(myNoS)
            If Not myRecordset.EOF Then
                myRecordset.MoveFirst()
                While Not myRecordset.EOF
                    mySideNum = FixNullInt(myRecordset.Fields("SIDENUMBER").Value)
                    ' Face size per side: sides 1 and 3 use Length by Height, sides 2 and 4 use
                    ' Width by Height, and sides 5 and 6 use Width by Length. All are taken from
                    ' the first part.
                    Select Case mySideNum

                        Case 1 'Top
                            boxWidth = myProducts(0).myParts(0).sPos.Length
                            boxHeight = myProducts(0).myParts(0).sPos.Height
                        Case 2
                            boxWidth = myProducts(0).myParts(0).sPos.Width
                            boxHeight = myProducts(0).myParts(0).sPos.Height
                        Case 3
                            boxWidth = myProducts(0).myParts(0).sPos.Length
                            boxHeight = myProducts(0).myParts(0).sPos.Height
                        Case 4
                            boxWidth = myProducts(0).myParts(0).sPos.Width
                            boxHeight = myProducts(0).myParts(0).sPos.Height
                        Case 5
                            boxWidth = myProducts(0).myParts(0).sPos.Width
                            boxHeight = myProducts(0).myParts(0).sPos.Length
                        Case 6
                            boxWidth = myProducts(0).myParts(0).sPos.Width
                            boxHeight = myProducts(0).myParts(0).sPos.Length
                        Case Else
                            boxWidth = myProducts(0).myParts(0).sPos.Width
                            boxHeight = myProducts(0).myParts(0).sPos.Height
                    End Select
                    If FixNullInt(myRecordset.Fields("sCOL").Value) = 0 Then
                        myPen.Color = Color.Black
                    Else
                        myPen.Color = Color.FromArgb(CType(myRecordset.Fields("sCOL").Value, Integer))
                    End If
                    WidthUnit = myRight / boxWidth
                    HeightUnit = myBottom / boxHeight

                    ' Example: side 2 with Width 400 and Height 300 in a 128-pixel cell scales by
                    ' 0.32 and about 0.427, so start 100,150 maps to 128+32, 128+64, which is
                    ' 160,192. Side 0, or a null read as 0, gives index -1, which throws and the
                    ' catch ends drawing. Side 7 reads the unfilled row 6, whose origin is 0,0.
                    x1 = sideCoOrdinates(mySideNum - 1, 1) + (WidthUnit * myRecordset.Fields("startX").Value)
                    y1 = sideCoOrdinates(mySideNum - 1, 2) + (HeightUnit * myRecordset.Fields("startY").Value)
                    x2 = sideCoOrdinates(mySideNum - 1, 1) + (WidthUnit * myRecordset.Fields("endX").Value)
                    y2 = sideCoOrdinates(mySideNum - 1, 2) + (HeightUnit * myRecordset.Fields("endY").Value)
                    myGrafix.DrawLine(myPen, x1, y1, x2, y2)
                    myRecordset.MoveNext()
                End While
            End If
            myRecordset.Close()

            myGrafix.Dispose()
            mySurf.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' True when AGSTOCKSTRUCTURE has any row for the stock id. sideNum does not affect the query.
    ''' </summary>
    Public Function hasWork(ByRef stockID As Integer, Optional ByVal sideNum As Integer = 0) As Boolean
        Dim myCount As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
        myCount.Connection = myDadMain.myOleConnection
        myCount.CommandText = "SELECT COUNT(SSTOCKID) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & stockID
        Dim t As Long = FixNullInt(myCount.ExecuteScalar)
        If t > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Like ColouredBox, but the copy uses colour and texture coordinates instead of normals, so
    ''' lighting cannot apply. IsArray is always False here, so the first table is used. It puts
    ''' each face's four vertices on one cell of the 4 × 3 net: vertices 20 to 23 on column 0, 8 to
    ''' 11 on column 1, 16 to 19 on column 2 and 0 to 3 on column 3 of the middle row, with 4 to 7
    ''' above column 1 and 12 to 15 below it. This is the layout drawOnImage draws sides into.
    ''' </summary>
    Public Function TexturedBox(ByVal box As Mesh, ByVal Col1 As Color, ByVal col2 As Color) As Mesh
        Dim verticeIndexes(0) As Integer
        verticeIndexes(0) = box.NumberVertices
        Dim bv() As CustomVertex.PositionNormal = box.VertexBuffer.Lock(0, GetType(CustomVertex.PositionNormal), LockFlags.None, verticeIndexes)
        Dim clonedBox As New Mesh(box.NumberFaces, box.NumberVertices, MeshFlags.Managed, CustomVertex.PositionColoredTextured.Format, box.Device)
        Dim cv() As CustomVertex.PositionColoredTextured = clonedBox.VertexBuffer.Lock(0, GetType(CustomVertex.PositionColoredTextured), LockFlags.None, verticeIndexes)
        Dim IsArray As Boolean = False
        For j As Integer = 0 To bv.Length - 1

            Dim sourceVertex As New CustomVertex.PositionNormal
            sourceVertex = bv(j)
            Dim destinationVertex As New CustomVertex.PositionColoredTextured
            destinationVertex = cv(j)
            destinationVertex.X = sourceVertex.X
            destinationVertex.Y = sourceVertex.Y
            destinationVertex.Z = sourceVertex.Z
            If Not IsArray Then
                If j = 2 Then
                    destinationVertex.Tu = 0.75
                    destinationVertex.Tv = 0.333
                End If
                If j = 3 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 0.333
                End If
                If j = 0 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 0.666
                End If
                If j = 1 Then
                    destinationVertex.Tu = 0.75
                    destinationVertex.Tv = 0.666
                End If
                If j = 4 Then
                    destinationVertex.Tu = 0.25
                    destinationVertex.Tv = 0
                End If
                If j = 5 Then
                    destinationVertex.Tu = 0.5
                    destinationVertex.Tv = 0
                End If
                If j = 6 Then
                    destinationVertex.Tu = 0.5
                    destinationVertex.Tv = 0.333
                End If
                If j = 7 Then
                    destinationVertex.Tu = 0.25
                    destinationVertex.Tv = 0.333
                End If
                If j = 8 Then
                    destinationVertex.Tu = 0.25
                    destinationVertex.Tv = 0.333
                End If
                If j = 9 Then
                    destinationVertex.Tu = 0.5
                    destinationVertex.Tv = 0.333
                End If
                If j = 10 Then
                    destinationVertex.Tu = 0.5
                    destinationVertex.Tv = 0.666
                End If
                If j = 11 Then
                    destinationVertex.Tu = 0.25
                    destinationVertex.Tv = 0.666
                End If
                If j = 14 Then
                    destinationVertex.Tu = 0.25
                    destinationVertex.Tv = 0.666
                End If
                If j = 15 Then
                    destinationVertex.Tu = 0.5
                    destinationVertex.Tv = 0.666
                End If
                If j = 12 Then
                    destinationVertex.Tu = 0.5
                    destinationVertex.Tv = 1
                End If
                If j = 13 Then
                    destinationVertex.Tu = 0.25
                    destinationVertex.Tv = 1
                End If
                If j = 18 Then
                    destinationVertex.Tu = 0.5
                    destinationVertex.Tv = 0.333
                End If
                If j = 19 Then
                    destinationVertex.Tu = 0.75
                    destinationVertex.Tv = 0.333
                End If
                If j = 16 Then
                    destinationVertex.Tu = 0.75
                    destinationVertex.Tv = 0.666
                End If
                If j = 17 Then
                    destinationVertex.Tu = 0.5
                    destinationVertex.Tv = 0.666
                End If

                If j = 21 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 0.333
                End If
                If j = 22 Then
                    destinationVertex.Tu = 0.25
                    destinationVertex.Tv = 0.333
                End If
                If j = 23 Then
                    destinationVertex.Tu = 0.25
                    destinationVertex.Tv = 0.666
                End If
                If j = 20 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 0.666
                End If
            Else

                ' Alternative table that maps the whole texture, 0 to 1, onto every face.
                If j = 2 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 0
                End If
                If j = 3 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 0
                End If
                If j = 0 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 1
                End If
                If j = 1 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 1
                End If
                If j = 4 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 0
                End If
                If j = 5 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 0
                End If
                If j = 6 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 1
                End If
                If j = 7 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 1
                End If
                If j = 8 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 0
                End If
                If j = 9 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 0
                End If
                If j = 10 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 1
                End If
                If j = 11 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 1
                End If

                If j = 14 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 0
                End If
                If j = 15 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 0
                End If
                If j = 12 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 1
                End If
                If j = 13 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 1
                End If
                If j = 18 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 0
                End If
                If j = 19 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 0
                End If
                If j = 16 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 1
                End If
                If j = 17 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 1
                End If

                If j = 21 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 0
                End If
                If j = 22 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 0
                End If
                If j = 23 Then
                    destinationVertex.Tu = 1
                    destinationVertex.Tv = 1
                End If
                If j = 20 Then
                    destinationVertex.Tu = 0
                    destinationVertex.Tv = 1
                End If
            End If


            If (j = 1) Or (j = 5) Or (j = 9) Or (j = 13) Or (j = 17) Or (j = 21) Then
                destinationVertex.Color = Col1.ToArgb
            ElseIf (j = 2) Or (j = 6) Or (j = 10) Or (j = 14) Or (j = 18) Or (j = 22) Then
                destinationVertex.Color = col2.ToArgb
            ElseIf (j = 3) Or (j = 7) Or (j = 11) Or (j = 15) Or (j = 19) Or (j = 23) Then
                destinationVertex.Color = col2.ToArgb
            ElseIf (j = 4) Or (j = 8) Or (j = 12) Or (j = 16) Or (j = 20) Or (j = 0) Then
                destinationVertex.Color = Col1.ToArgb
            End If

            cv.SetValue(destinationVertex, j)
        Next
        clonedBox.VertexBuffer.Unlock()
        box.VertexBuffer.Unlock()
        ' The array is reused to ask for faces × 3 indices when locking the index buffer.
        verticeIndexes(0) = box.NumberFaces * 3
        Dim instan As Short
        ' The Short variable exists only to supply the element type for the 16-bit index lock.
        Dim ind() As Short = box.LockIndexBuffer(instan.GetType, LockFlags.None, verticeIndexes)
        clonedBox.IndexBuffer.SetData(ind, 0, LockFlags.None)
        box.UnlockIndexBuffer()
        Return clonedBox
    End Function
    ''' <summary>
    ''' Releases the camera and disposes every part mesh. In 2D mode meshes are Nothing, so the
    ''' first Dispose throws and the catch ends the loop.
    ''' </summary>
    Public Sub EmergencyFinalize()
        Try
            MyBase.Finalize()
            mobjCamera = Nothing
            For i As Short = 0 To myProducts.Length - 1
                For j As Integer = 0 To myProducts(i).myParts.Length - 1
                    myProducts(i).myParts(j).mMesh.Dispose()
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Order matters: parts are positioned and their meshes built first, then textures are
    ''' reloaded, lighting turned off and the view set. Every step needs the current device, so this
    ''' runs from OnDeviceReset.
    ''' </summary>
    Public Sub InitializeDirect3D()
        CreateConts()
        If RenderType Then
            CreateMaterials()
            CreateLights()
            InitializeView()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds everything that belongs to the device after creation or reset, unless a resize is
    ''' in progress. It then picks the best texture filter the hardware reports: anisotropic, else
    ''' linear, else the default for magnify and minify separately.
    ''' </summary>
    Public Sub OnDeviceReset(ByVal Sender As Object, ByVal e As EventArgs)
        If RenderType Then
            If Not bresizing Then
                Try


                    InitializeDirect3D()

                    'Mipmap Code
                    If myDevice.DeviceCaps.TextureFilterCaps.SupportsMagnifyAnisotropic Then
                        myDevice.SamplerState(0).MagFilter = TextureFilter.Anisotropic
                    ElseIf myDevice.DeviceCaps.TextureFilterCaps.SupportsMagnifyLinear Then
                        myDevice.SamplerState(0).MagFilter = TextureFilter.Linear
                    End If
                    If myDevice.DeviceCaps.TextureFilterCaps.SupportsMinifyAnisotropic Then
                        myDevice.SamplerState(0).MinFilter = TextureFilter.Anisotropic
                    ElseIf myDevice.DeviceCaps.TextureFilterCaps.SupportsMinifyLinear Then
                        myDevice.SamplerState(0).MinFilter = TextureFilter.Linear
                    End If
                Catch ex As Exception
                End Try
            End If

        End If
    End Sub

    Private Sub ptCanvas3D_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles Me.Invalidated
        If Not RenderType Then Render()
    End Sub

    ''' <summary>
    ''' Builds the view matrix from the scroll bars and renders a frame, once Start is set and no
    ''' resize is in progress. Yaw comes from sbXROTATE, pitch from sbZRotate and roll from
    ''' sbRotateY. The scene is then shifted by (-sbMoveX, sbMoveY) and pushed sbZoom units along
    ''' the view's Z. Example: zoom 800 puts the rotated origin 800 units in front of the eye.
    ''' </summary>
    Sub PaintME()

        If Start And Not bresizing Then
            Try

                Dim myMat As New Matrix
                xPos = -sbMoveX.Value
                yPos = sbMoveY.Value
                myMat = Matrix.RotationYawPitchRoll(Geometry.DegreeToRadian(sbXROTATE.Value), Geometry.DegreeToRadian(sbZRotate.Value), Geometry.DegreeToRadian(sbRotateY.Value)) * Matrix.Translation(xPos, yPos, sbZoom.Value)
                With myDevice
                    .Transform.View = myMat
                End With

                Render()

            Catch ex As Exception
            End Try

        End If
    End Sub

    Private Sub ptCanvas3D_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Painting the control repaints the Direct3D canvas only in 3D mode.
        If RenderType Then PaintME()
    End Sub

    Private Sub pCanvas_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pCanvas.MouseWheel
        ' One wheel notch up (Delta 120) lowers zoom by 120, bringing the scene closer; the result
        ' is clamped to the bar's range. Example: 500 becomes 380, and 150 becomes the minimum
        ' 100.
        sbZoom.Value = Math.Max(sbZoom.Minimum, Math.Min(sbZoom.Maximum, sbZoom.Value - e.Delta))
    End Sub

    Private Sub sbZoom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbZoom.ValueChanged
        ' In 2D mode the zoom value is the panel size, so the panels are rebuilt, and the host's
        ' zoom bar gets the value divided by ten, for example 300 becomes 30.
        If Not RenderType Then
            Render2D()
            If myStockStruc Is Nothing Then

            Else
                myStockStruc.zoomBar.EditValue = sbZoom.Value / 10
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns the eight corners of the part's box around vPos. The x corners lie at X - Length/2
    ''' and the y corners at X + Length/2; in each group, corners 1 and 2 are at the top and 3 and 4
    ''' at the bottom, with 1 and 4 at Z - Width/2 and 2 and 3 at Z + Width/2. Adjuster raises the x
    ''' end and lowers the y end by the same amount. Example: vPos 0,0,0 with L 100, H 40, W 60 and
    ''' Adjuster 0 gives x1 = (-50, 20, -30).
    ''' </summary>
    Private Function MeshToVerts(ByVal MyBox As PartData, ByVal Adjuster As Double) As Verts
        With MeshToVerts
            .x1.X = MyBox.vPos.X - (MyBox.sPos.Length / 2)
            .x1.Y = MyBox.vPos.Y + (MyBox.sPos.Height / 2) + Adjuster
            .x1.Z = MyBox.vPos.Z - (MyBox.sPos.Width / 2)

            .x2.X = MyBox.vPos.X - (MyBox.sPos.Length / 2)
            .x2.Y = MyBox.vPos.Y + (MyBox.sPos.Height / 2) + Adjuster
            .x2.Z = MyBox.vPos.Z + (MyBox.sPos.Width / 2)

            .x3.X = MyBox.vPos.X - (MyBox.sPos.Length / 2)
            .x3.Y = MyBox.vPos.Y - (MyBox.sPos.Height / 2) + Adjuster
            .x3.Z = MyBox.vPos.Z + (MyBox.sPos.Width / 2)

            .x4.X = MyBox.vPos.X - (MyBox.sPos.Length / 2)
            .x4.Y = MyBox.vPos.Y - (MyBox.sPos.Height / 2) + Adjuster
            .x4.Z = MyBox.vPos.Z - (MyBox.sPos.Width / 2)

            .y1.X = MyBox.vPos.X + (MyBox.sPos.Length / 2)
            .y1.Y = MyBox.vPos.Y + (MyBox.sPos.Height / 2) - Adjuster
            .y1.Z = MyBox.vPos.Z - (MyBox.sPos.Width / 2)

            .y2.X = MyBox.vPos.X + (MyBox.sPos.Length / 2)
            .y2.Y = MyBox.vPos.Y + (MyBox.sPos.Height / 2) - Adjuster
            .y2.Z = MyBox.vPos.Z + (MyBox.sPos.Width / 2)

            .y3.X = MyBox.vPos.X + (MyBox.sPos.Length / 2)
            .y3.Y = MyBox.vPos.Y - (MyBox.sPos.Height / 2) - Adjuster
            .y3.Z = MyBox.vPos.Z + (MyBox.sPos.Width / 2)

            .y4.X = MyBox.vPos.X + (MyBox.sPos.Length / 2)
            .y4.Y = MyBox.vPos.Y - (MyBox.sPos.Height / 2) - Adjuster
            .y4.Z = MyBox.vPos.Z - (MyBox.sPos.Width / 2)
        End With
    End Function
    ''' <summary>
    ''' Groups corners into four-corner faces. DoesLineIntersectFace only uses the axis-aligned
    ''' bounds of each face's corners.
    ''' </summary>
    Private Function GetMyFaces(ByVal MyVerts As Verts) As Face()
        Dim theFaces(5) As Face

        'front back
        theFaces(0).c1 = MyVerts.x1
        theFaces(0).c2 = MyVerts.x2
        theFaces(0).c3 = MyVerts.x3
        theFaces(0).c4 = MyVerts.x4

        theFaces(1).c1 = MyVerts.y1
        theFaces(1).c2 = MyVerts.y2
        theFaces(1).c3 = MyVerts.y3
        theFaces(1).c4 = MyVerts.y4

        'top bottom
        theFaces(0).c1 = MyVerts.x1
        theFaces(0).c2 = MyVerts.x2
        theFaces(0).c3 = MyVerts.y2
        theFaces(0).c4 = MyVerts.y1

        theFaces(3).c1 = MyVerts.x4
        theFaces(3).c2 = MyVerts.x3
        theFaces(3).c3 = MyVerts.y3
        theFaces(3).c4 = MyVerts.y4

        'L/R faces
        theFaces(4).c1 = MyVerts.x2
        theFaces(4).c2 = MyVerts.y2
        theFaces(4).c3 = MyVerts.y3
        theFaces(4).c4 = MyVerts.x3

        theFaces(5).c1 = MyVerts.x1
        theFaces(5).c2 = MyVerts.y1
        theFaces(5).c3 = MyVerts.y4
        theFaces(5).c4 = MyVerts.x4

        Return theFaces

    End Function
    ''' <summary>
    ''' Pairs corners into 12 segments, the lines MeshCollide tests against the other box's faces.
    ''' </summary>
    Private Function GetMyLines(ByVal MyVerts As Verts) As Line()
        Dim theLines(11) As Line

        theLines(0).p1 = MyVerts.x1
        theLines(0).p2 = MyVerts.x2
        theLines(1).p1 = MyVerts.x3
        theLines(1).p2 = MyVerts.x4

        theLines(2).p1 = MyVerts.y1
        theLines(2).p2 = MyVerts.y2
        theLines(3).p1 = MyVerts.y3
        theLines(3).p2 = MyVerts.y4

        theLines(4).p1 = MyVerts.x1
        theLines(4).p2 = MyVerts.x2
        theLines(5).p1 = MyVerts.y2
        theLines(5).p2 = MyVerts.y1

        theLines(6).p1 = MyVerts.x4
        theLines(6).p2 = MyVerts.x3
        theLines(7).p1 = MyVerts.y3
        theLines(7).p2 = MyVerts.y4

        theLines(8).p1 = MyVerts.x2
        theLines(8).p2 = MyVerts.y2
        theLines(9).p1 = MyVerts.y3
        theLines(9).p2 = MyVerts.x3


        theLines(10).p1 = MyVerts.x1
        theLines(10).p2 = MyVerts.y1
        theLines(11).p1 = MyVerts.y4
        theLines(11).p2 = MyVerts.x4

        Return theLines

    End Function
    ''' <summary>
    ''' fDst1 and fdst2 are the signed distances of the segment ends from an axis plane. A
    ''' non-negative product means both ends lie on one side or touch the plane, so there is no
    ''' crossing. Otherwise the crossing is found by linear interpolation. Example: distances -2 and
    ''' 6 give t = 2 / 8 = 0.25, a quarter of the way from p1.
    ''' </summary>
    Private Function GetIntersection(ByVal fDst1 As Double, _
                                     ByVal fdst2 As Double, _
                                     ByVal p1 As Microsoft.DirectX.Vector3, _
                                     ByVal p2 As Microsoft.DirectX.Vector3, _
                                     ByRef hit As Microsoft.DirectX.Vector3) As Integer

        If (fDst1 * fdst2 >= 0) Then Return 0 'did not intersect.
        If (fDst1 = fdst2) Then Return 0 'did not intersect.

        hit = p1 + (p2 - p1) * (-fDst1 / (fdst2 - fDst1))

        ' Returns 1 or 0, not a Boolean. The caller's AndAlso treats non-zero as True.
        Return 1 'did intersect.

    End Function
    ''' <summary>
    ''' Axis names the plane that was crossed: 1 for an X plane, 2 for Y, 3 for Z. The hit must then
    ''' lie strictly inside the box on the other two axes, so points on an edge do not count.
    ''' </summary>
    Private Function InBox(ByVal b1 As Microsoft.DirectX.Vector3, ByVal b2 As Microsoft.DirectX.Vector3, ByVal Axis As Integer, ByRef hit As Microsoft.DirectX.Vector3) As Integer
        If Axis = 1 AndAlso hit.Z > b1.Z AndAlso hit.Z < b2.Z AndAlso hit.Y > b1.Y AndAlso hit.Y < b2.Y Then Return 1
        If Axis = 2 AndAlso hit.Z > b1.Z AndAlso hit.Z < b2.Z AndAlso hit.X > b1.X AndAlso hit.X < b2.X Then Return 1
        If Axis = 3 AndAlso hit.X > b1.X AndAlso hit.X < b2.X AndAlso hit.Y > b1.Y AndAlso hit.Y < b2.Y Then Return 1
        Return 0
    End Function

    ''' <summary>
    ''' Slab test of a segment against the axis-aligned box around the face's corners. A face lying
    ''' flat in a plane has equal min and max on that plane's axis, so only the plane-crossing tests
    ''' at the end can succeed for it.
    ''' </summary>
    Private Function DoesLineIntersectFace(ByVal myLine As Line, ByVal myFace As Face) As Boolean
        Dim b1 As Vector3
        Dim b2 As Vector3
        Dim hit As Vector3

        hit.X = 0
        hit.Y = 0
        hit.Z = 0

        ' Starting bounds of ±99999 mean coordinates beyond that range are clipped to it.
        b1.X = 99999
        b1.Y = 99999
        b1.Z = 99999

        If myFace.c1.X < b1.X Then b1.X = myFace.c1.X
        If myFace.c2.X < b1.X Then b1.X = myFace.c2.X
        If myFace.c3.X < b1.X Then b1.X = myFace.c3.X
        If myFace.c4.X < b1.X Then b1.X = myFace.c4.X
        If myFace.c1.Y < b1.Y Then b1.Y = myFace.c1.Y
        If myFace.c2.Y < b1.Y Then b1.Y = myFace.c2.Y
        If myFace.c3.Y < b1.Y Then b1.Y = myFace.c3.Y
        If myFace.c4.Y < b1.Y Then b1.Y = myFace.c4.Y
        If myFace.c1.Z < b1.Z Then b1.Z = myFace.c1.Z
        If myFace.c2.Z < b1.Z Then b1.Z = myFace.c2.Z
        If myFace.c3.Z < b1.Z Then b1.Z = myFace.c3.Z
        If myFace.c4.Z < b1.Z Then b1.Z = myFace.c4.Z

        b2.X = -99999
        b2.Y = -99999
        b2.Z = -99999

        If myFace.c1.X > b2.X Then b2.X = myFace.c1.X
        If myFace.c2.X > b2.X Then b2.X = myFace.c2.X
        If myFace.c3.X > b2.X Then b2.X = myFace.c3.X
        If myFace.c4.X > b2.X Then b2.X = myFace.c4.X
        If myFace.c1.Y > b2.Y Then b2.Y = myFace.c1.Y
        If myFace.c2.Y > b2.Y Then b2.Y = myFace.c2.Y
        If myFace.c3.Y > b2.Y Then b2.Y = myFace.c3.Y
        If myFace.c4.Y > b2.Y Then b2.Y = myFace.c4.Y
        If myFace.c1.Z > b2.Z Then b2.Z = myFace.c1.Z
        If myFace.c2.Z > b2.Z Then b2.Z = myFace.c2.Z
        If myFace.c3.Z > b2.Z Then b2.Z = myFace.c3.Z
        If myFace.c4.Z > b2.Z Then b2.Z = myFace.c4.Z

        ' Both ends beyond the same side of the box on any axis means the segment cannot touch it.
        If (myLine.p2.X < b1.X And myLine.p1.X < b1.X) Then Return False
        If (myLine.p2.X > b2.X And myLine.p1.X > b2.X) Then Return False
        If (myLine.p2.Y < b1.Y And myLine.p1.Y < b1.Y) Then Return False
        If (myLine.p2.Y > b2.Y And myLine.p1.Y > b2.Y) Then Return False
        If (myLine.p2.Z < b1.Z And myLine.p1.Z < b1.Z) Then Return False
        If (myLine.p2.Z > b2.Z And myLine.p1.Z > b2.Z) Then Return False

        ' A start point strictly inside the box counts as a hit.
        If (myLine.p1.X > b1.X And myLine.p1.X < b2.X And _
            myLine.p1.Y > b1.Y And myLine.p1.Y < b2.Y And _
            myLine.p1.Z > b1.Z And myLine.p1.Z < b2.Z) Then
            hit = myLine.p1
            Return True
        End If

        ' Tries the six box planes, low then high on each axis. OrElse stops at the first crossing
        ' that also falls within the face's bounds.
        If (GetIntersection(myLine.p1.X - b1.X, myLine.p2.X - b1.X, myLine.p1, myLine.p2, hit) AndAlso InBox(b1, b2, 1, hit)) OrElse _
           (GetIntersection(myLine.p1.Y - b1.Y, myLine.p2.Y - b1.Y, myLine.p1, myLine.p2, hit) AndAlso InBox(b1, b2, 2, hit)) OrElse _
           (GetIntersection(myLine.p1.Z - b1.Z, myLine.p2.Z - b1.Z, myLine.p1, myLine.p2, hit) AndAlso InBox(b1, b2, 3, hit)) OrElse _
           (GetIntersection(myLine.p1.X - b2.X, myLine.p2.X - b2.X, myLine.p1, myLine.p2, hit) AndAlso InBox(b1, b2, 1, hit)) OrElse _
           (GetIntersection(myLine.p1.Y - b2.Y, myLine.p2.Y - b2.Y, myLine.p1, myLine.p2, hit) AndAlso InBox(b1, b2, 2, hit)) OrElse _
           (GetIntersection(myLine.p1.Z - b2.Z, myLine.p2.Z - b2.Z, myLine.p1, myLine.p2, hit) AndAlso InBox(b1, b2, 3, hit)) Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' True when any of the 12 edges of the test box crosses any of the 6 faces of the collide box,
    ''' at most 72 checks, stopping at the first hit. Only this direction is tested, the edges of
    ''' TestVerts against the faces of CollideVerts.
    ''' </summary>
    Private Function MeshCollide(ByVal CollideVerts As Verts, ByVal TestVerts As Verts) As Boolean
        Dim iCount As Integer = 0
        Dim blnCollide As Boolean = False

        Dim theFaces() As Face
        theFaces = GetMyFaces(CollideVerts)

        Dim theLines() As Line
        theLines = GetMyLines(TestVerts)

        While iCount < 6 And Not blnCollide
            Dim jCount As Integer = 0
            While jCount < 12 And Not blnCollide
                blnCollide = DoesLineIntersectFace(theLines(jCount), theFaces(iCount))
                If blnCollide Then Return blnCollide
                jCount += 1
            End While
            iCount += 1
        End While

        Return blnCollide
    End Function
    ''' <summary>
    ''' Corner names follow MeshToVerts: x corners sit at the low-X end and y corners at the high-X
    ''' end.
    ''' </summary>
    Private Structure Verts
        Dim x1 As Vector3
        Dim x2 As Vector3
        Dim x3 As Vector3
        Dim x4 As Vector3
        Dim y1 As Vector3
        Dim y2 As Vector3
        Dim y3 As Vector3
        Dim y4 As Vector3
    End Structure
    Private Structure Face
        Dim c1 As Vector3
        Dim c2 As Vector3
        Dim c3 As Vector3
        Dim c4 As Vector3
    End Structure
    Private Structure Line
        Dim p1 As Vector3
        Dim p2 As Vector3
    End Structure
    ''' <summary>
    ''' Reloads the item and turns the view to face one side: side 1 is 0/0, 2 is 90/0, 3 is 180/0,
    ''' 4 is -90/0, 5 is 90/90 and 6 is 90/-90 for sbXROTATE and sbRotateY. These values overwrite
    ''' the pose DrawParts sets through rotate. lookingAtFace maps the same pairs back to side
    ''' numbers. A side of 0 or less only records the number.
    ''' </summary>
    Sub highlightSide(ByVal sideNum As Integer, ByVal stockNum As Integer, ByVal myDad As frmBellerophon)
        sideNumber = sideNum
        If sideNum > 0 Then
            DrawParts(myDad, stockNum)
            Select Case sideNum
                Case 1
                    sbXROTATE.Value = 0
                    sbRotateY.Value = 0
                Case 2
                    sbXROTATE.Value = 90
                    sbRotateY.Value = 0
                Case 3
                    sbXROTATE.Value = 180
                    sbRotateY.Value = 0
                Case 4
                    sbXROTATE.Value = -90
                    sbRotateY.Value = 0
                Case 5
                    sbXROTATE.Value = 90
                    sbRotateY.Value = 90
                Case 6
                    sbXROTATE.Value = 90
                    sbRotateY.Value = -90
            End Select
            PaintME()
        End If

    End Sub
    ''' <summary>
    ''' True when the item has bill-of-materials rows on side sNum, or on any side above 0 when sNum
    ''' is 0.
    ''' </summary>
    Public Function itemHasSides(ByVal partID As Long, Optional ByVal sNum As Integer = 0) As Boolean
        Dim hasSides As Boolean = False
        Dim mySideCheck As New System.Data.OleDb.OleDbCommand
        mySideCheck.Connection = myDadMain.myOleConnection

        If sNum > 0 Then
            mySideCheck.CommandText = "SELECT COUNT(SIDENUMBER) FROM S3BILLOFMATERIALS WHERE BSTOCKID = " & partID & " AND SIDENUMBER = " & sNum
        Else
            mySideCheck.CommandText = "SELECT COUNT(SIDENUMBER) FROM S3BILLOFMATERIALS WHERE BSTOCKID = " & partID & " AND SIDENUMBER > 0"
        End If
        If FixNullInt(mySideCheck.ExecuteScalar) > 0 Then
            hasSides = True
        End If
        Return hasSides
    End Function

    ''' <summary>
    ''' Loads the item's overall sizes into partX, partY and partZ from sx, sy and sz. If no row
    ''' exists the previous values are kept.
    ''' </summary>
    Sub setDimensions(ByVal Mydad As frmBellerophon, ByVal PartID As Long)
        Dim myNo As String = ""
        Dim itemRecord As ADODB.Recordset
        itemRecord = New ADODB.RecordsetClass
        myNo = "SELECT * from s3STOCKSTRUCTURE where SSTOCKID = " & PartID.ToString
        itemRecord.ActiveConnection = Mydad.myConnection
        itemRecord.Open(myNo)
        If Not itemRecord.EOF Then
            itemRecord.MoveFirst()
            partX = itemRecord.Fields("sx").Value
            partY = itemRecord.Fields("sy").Value
            partZ = itemRecord.Fields("sz").Value
        End If
        itemRecord.Close()
    End Sub
    ''' <summary>
    ''' Counts the parent's rows on one side with all three offsets zero. DrawParts places exactly
    ''' these parts automatically, and the count picks the layout: one centred, two split, more
    ''' spread out.
    ''' </summary>
    Public Function doorCheck(ByVal sStockID As Integer, ByVal sNum As Integer) As Integer
        Dim myCount As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
        myCount.Connection = myDadMain.myOleConnection
        myCount.CommandText = "SELECT COUNT(BSTOCKID) FROM S3BILLOFMATERIALS WHERE BSTOCKID = " & sStockID & " AND SIDENUMBER = " & sNum & " AND OFFSETX = 0 AND OFFSETY = 0 AND OFFSETZ = 0"
        Return FixNullInt(myCount.ExecuteScalar)
    End Function
    ''' <summary>
    ''' Comma-joined handing codes of the zero-offset rows on one side, for example "L, R", or an
    ''' empty string when there are none. DrawParts compares the result with a single code, which
    ''' matches only when exactly one row has a handing.
    ''' </summary>
    Public Function checkHanding(ByVal sStockID As Integer, ByVal sNum As Integer) As String
        Dim handingList As String = ""
        Dim myItems As New ADODB.Recordset
        myItems.ActiveConnection = myDadMain.myConnection
        myItems.Open("SELECT s3ORDERHANDING.hCODE FROM s3BILLOFMATERIALS INNER JOIN s3ORDERHANDING ON s3BILLOFMATERIALS.bHANDING = s3ORDERHANDING.SYSID WHERE BSTOCKID = " & sStockID & " AND SIDENUMBER = " & sNum & " AND OFFSETX = 0 AND OFFSETY = 0 AND OFFSETZ = 0")

        If Not myItems.EOF Then
            myItems.MoveFirst()
            handingList = FixNull(myItems.Fields("hCODE").Value)
            myItems.MoveNext()
            While Not myItems.EOF
                handingList &= ", " & FixNull(myItems.Fields("hCODE").Value)
                myItems.MoveNext()
            End While
        End If
        myItems.Close()
        Return handingList
    End Function

    ''' <summary>
    ''' Overwrites the stored position of one part of product 0. mPos and vPos change only when
    ''' CreateConts or CreateACont runs again.
    ''' </summary>
    Public Sub setPosition(ByVal partCount As Integer, ByVal xPos As Integer, ByVal yPos As Integer, ByVal zPos As Integer)

        myProducts(0).myParts(partCount).sPos.X = xPos
        myProducts(0).myParts(partCount).sPos.Y = yPos
        myProducts(0).myParts(partCount).sPos.Z = zPos

    End Sub

    ''' <summary>
    ''' mMesh is the box, and tMesh and tMesh2 are the slot and tier label meshes. mPos and vPos
    ''' hold the centred world position as a matrix and as a vector. Dist is the last pick distance,
    ''' with 100,000,000 meaning a miss. EmptySlot 1 marks an empty slot. Col1 and Col2 are the
    ''' vertex colours, and sPos holds the database sizes and placement.
    ''' </summary>
    Public Structure PartData
        Dim mMesh As Mesh

        Dim tMesh As Mesh
        Dim tMesh2 As Mesh
        Dim mPos As Matrix
        Dim vPos As Vector3
        Dim Dist As Double
        Dim EmptySlot As Byte
        Dim Col1 As Color
        Dim Col2 As Color
        Dim sPos As PartPos
        Dim weight As Double
        Dim PartNo As String
        Dim handing As String
        Dim SYSCONT As Long
    End Structure
    ''' <summary>
    ''' X, Y, Z is the part's centre before centring, and Height, Width, Length its box sizes.
    ''' faceNum is its side and angle its pitch in degrees. A label of "@@" means no label.
    ''' Direction is the yaw used for empty slots, and StarStack is the horizontal position of the
    ''' tier label in 2D.
    ''' </summary>
    Public Structure PartPos
        Dim Height As Double
        Dim Width As Double
        Dim Length As Double
        Dim X As Double
        Dim Y As Double
        Dim Z As Double
        Dim angle As Integer
        Dim faceNum As Integer
        Dim Slotlab As String
        Dim TierLab As String
        Dim Direction As Double
        Dim StarStack As Double
    End Structure
    Public Structure StowagePos
        Dim iBay As Integer
        Dim iSlot As Integer

    End Structure

    ''' <summary>
    ''' Loads item PartID and its parts, places each part, creates the device, sets the initial zoom
    ''' and pose, and renders. xPloder multiplies the parent sizes used for placing parts; above 1
    ''' the factor becomes 1 + xPloder/5, and items without side numbers always use 1. bRotate
    ''' applies the preset pose before and after rendering. Any exception is shown in a message box.
    ''' </summary>
    Sub DrawParts(ByVal Mydad As frmBellerophon, ByVal PartID As Long, Optional ByVal sNumber As Integer = 0, Optional ByVal xPloder As Single = 1, Optional ByVal bRotate As Boolean = True)
        Dim myProdID As Short = -1
        Dim myProdName As String = ""
        Dim maxLength As Double = 0
        ' Resets to a single empty product, dropping any parts from an earlier call.
        ReDim myProducts(0)
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim maxUnit As String = ""
        Try
            bHasWork = hasWork(PartID)
            bHasSideNumbers = itemHasSides(PartID)
            mastStockID = PartID
            setDimensions(Mydad, PartID)

            Dim myNo As String = ""
            Dim itemRecord1 As New ADODB.Recordset
            ' Without side numbers, the item's own structure row becomes one box. With them, child
            ' rows come from the bill of materials joined to their structure, description and
            ' optional handing. They are sorted by side so that the sideIndex count below works.
            If Not bHasSideNumbers Then
                xPloder = 1
                myNo = "SELECT * from s3STOCKSTRUCTURE where SSTOCKID = " & PartID.ToString
            Else
                myNo = "SELECT     *"
                myNo &= " FROM  s3BILLOFMATERIALS INNER JOIN"
                myNo &= " s3STOCKSTRUCTURE ON s3BILLOFMATERIALS.bCHILD = s3STOCKSTRUCTURE.sSTOCKID INNER JOIN"
                myNo &= " s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN"
                myNo &= " s3ORDERHANDING ON s3BILLOFMATERIALS.bHANDING = s3ORDERHANDING.SYSID"
                myNo = myNo & " where s3BILLOFMATERIALS.BSTOCKID = " & PartID.ToString & " ORDER BY SIDENUMBER"
            End If

            itemRecord1.ActiveConnection = Mydad.myConnection
            itemRecord1.Open(myNo)
            ' MoveFirst on an empty result throws, which ends the load in the message-box catch.
            itemRecord1.MoveFirst()

            Dim sideNo As Integer = 0
            If bHasSideNumbers Then
                sideNo = (FixNullInt(itemRecord1.Fields("SIDENUMBER").Value))
            End If

            Dim partCount As Integer = 0
            Dim myProdNo As Short = 0
            Dim myExtraNo As String = ""
            Dim itemRecord2 As New ADODB.Recordset
            myExtraNo = "SELECT * from s3STOCKSTRUCTURE WHERE sSTOCKID = " & PartID.ToString
            itemRecord2.ActiveConnection = Mydad.myConnection
            itemRecord2.Open(myExtraNo)

            Dim mOLW As Double
            Dim MOBW As Double
            Dim MOBH As Double

            If Not itemRecord2.EOF Then
                itemRecord2.MoveFirst()
                ' Parent sizes used for placement: mOLW from sz, MOBW from sy and MOBH from sx.
                ' Example: sz 1000 gives mOLW 2000 with xPloder 5, because the factor is 1 + 5/5 =
                ' 2; it gives 1000 with xPloder 1 and 500 with xPloder 0.5.
                If xPloder > 1 Then
                    mOLW = itemRecord2.Fields("sz").Value * (1 + (xPloder / 5))
                    MOBW = itemRecord2.Fields("sy").Value * (1 + (xPloder / 5))
                    MOBH = itemRecord2.Fields("sx").Value * (1 + (xPloder / 5))
                Else
                    mOLW = itemRecord2.Fields("sz").Value * xPloder
                    MOBW = itemRecord2.Fields("sy").Value * xPloder
                    MOBH = itemRecord2.Fields("sx").Value * xPloder

                End If
            End If
            ' If the parent row is missing or all its sizes are zero, nothing is loaded and the
            ' device is left untouched.
            If mOLW + MOBW + MOBH = 0 Then ' Prevent blankies
                itemRecord2.Close()
                itemRecord1.Close()
                Exit Sub
            End If
            itemRecord2.Close()

            Dim sideIndex As Integer = 0
            While Not itemRecord1.EOF
                i = 0
                j = 0

                ' sideIndex is the 1-based position of a row within its side's run, and it
                ' restarts when the side changes. Example: sides 2, 2, 2, 3 give 1, 2, 3, 1.
                If bHasSideNumbers Then
                    If Not sideNo = (FixNullInt(itemRecord1.Fields("SIDENUMBER").Value)) Then
                        sideNo = (FixNullInt(itemRecord1.Fields("SIDENUMBER").Value))
                        sideIndex = 0
                    End If
                    sideIndex += 1
                End If

                ReDim Preserve myProducts(0).myParts(partCount)
                ' Child sizes are renamed here: sy becomes itemL, sz becomes itemW and sx becomes
                ' itemH. maxLength keeps the largest, which later sets the zoom. Example: 200, 50
                ' and 80 give maxLength 200.
                Dim itemL As Double = itemRecord1.Fields("sy").Value
                Dim itemW As Double = itemRecord1.Fields("sz").Value
                Dim itemH As Double = itemRecord1.Fields("sx").Value
                If itemL >= itemW And itemL >= itemH Then ' Item is high!
                    maxLength = itemL
                    maxUnit = "Height"
                ElseIf itemW >= itemL And itemW >= itemH Then ' Item is deep!
                    maxLength = itemW
                    maxUnit = "Width"
                ElseIf itemH >= itemL And itemH >= itemW Then ' Item is tall
                    maxLength = itemH
                    maxUnit = "Length"
                End If


                Dim cmd2 As New System.Data.OleDb.OleDbCommand
                cmd2.Connection = myDadMain.myOleConnection
                cmd2.CommandText = "SELECT COUNT(SIDENUMBER) FROM S3BILLOFMATERIALS WHERE BSTOCKID = " & PartID & " AND SIDENUMBER > 0"

                ' Per-side placement is used only when the parent has more than one side row.
                ' Otherwise the part sits at the origin, with Width and Length swapped compared
                ' with the per-side case.
                If itemHasSides(PartID) And FixNullInt(cmd2.ExecuteScalar) > 1 Then

                    ' Both lookups are keyed on this row's parent and side. They count and list
                    ' its zero-offset siblings.
                    Dim myCount As Integer = doorCheck(FixNullInt(itemRecord1.Fields("bSTOCKID").Value), FixNullInt(itemRecord1.Fields("SIDENUMBER").Value))
                    Dim myHand As String = checkHanding(FixNullInt(itemRecord1.Fields("bSTOCKID").Value), FixNullInt(itemRecord1.Fields("SIDENUMBER").Value))
                    myProducts(0).myParts(partCount).sPos.angle = (FixNullInt(itemRecord1.Fields("ANGLE").Value))
                    Select Case FixNullInt(itemRecord1.Fields("SIDENUMBER").Value)

                        ' Side 1 is the face at Z = MOBH/2. A lone zero-offset part is centred on
                        ' it, and handing R or L moves it a quarter of mOLW along ±X. Any other
                        ' handing with more parts leaves the position at 0. Non-zero offsets are
                        ' measured from the face, with OFFSETZ pushing inward.
                        Case 1 'Top
                            ' If the offsets are 0
                            If FixNullInt(itemRecord1.Fields("OFFSETX").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETY").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETZ").Value) = 0 Then
                                If myCount = 1 Then
                                    myProducts(0).myParts(partCount).sPos.X = 0
                                    myProducts(0).myParts(partCount).sPos.Y = 0
                                    myProducts(0).myParts(partCount).sPos.Z = MOBH / 2
                                ElseIf FixNull(itemRecord1.Fields("HCODE").Value) = "R" Then
                                    myProducts(0).myParts(partCount).sPos.X = mOLW / 4
                                    myProducts(0).myParts(partCount).sPos.Y = 0
                                    myProducts(0).myParts(partCount).sPos.Z = MOBH / 2
                                ElseIf FixNull(itemRecord1.Fields("HCODE").Value) = "L" Then
                                    myProducts(0).myParts(partCount).sPos.X = -mOLW / 4
                                    myProducts(0).myParts(partCount).sPos.Y = 0
                                    myProducts(0).myParts(partCount).sPos.Z = MOBH / 2

                                End If

                            Else
                                myProducts(0).myParts(partCount).sPos.X = FixNullInt(itemRecord1.Fields("OFFSETX").Value)
                                myProducts(0).myParts(partCount).sPos.Y = FixNullInt(itemRecord1.Fields("OFFSETY").Value)
                                myProducts(0).myParts(partCount).sPos.Z = MOBH / 2 - FixNullInt(itemRecord1.Fields("OFFSETZ").Value)

                            End If


                        ' Side 2 is the face at X = mOLW/2. One part is centred on it. With two, a
                        ' part longer than half the item's X size is split along Y at ±MOBW/4 by
                        ' sideIndex. Otherwise the row's own handing, then the side's joined
                        ' handing, then sideIndex choose ±MOBH/4 along Z. Example: MOBW 800 puts
                        ' the first of two long parts at Y 200 and the second at -200.
                        Case 2
                            If FixNullInt(itemRecord1.Fields("OFFSETX").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETY").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETZ").Value) = 0 Then
                                If myCount = 1 Then
                                    myProducts(0).myParts(partCount).sPos.X = (mOLW / 2)
                                    myProducts(0).myParts(partCount).sPos.Y = 0
                                    myProducts(0).myParts(partCount).sPos.Z = 0
                                ElseIf myCount = 2 Then

                                    If itemH = partX Or itemH > partX / 2 Then
                                        If sideIndex = 1 Then
                                            myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                            myProducts(0).myParts(partCount).sPos.Y = (MOBW / 4)
                                            myProducts(0).myParts(partCount).sPos.Z = 0
                                        Else
                                            myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                            myProducts(0).myParts(partCount).sPos.Y = -(MOBW / 4)
                                            myProducts(0).myParts(partCount).sPos.Z = 0
                                        End If

                                    ElseIf FixNull(itemRecord1.Fields("HCODE").Value) = "R" Then
                                        myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                        myProducts(0).myParts(partCount).sPos.Y = 0
                                        myProducts(0).myParts(partCount).sPos.Z = MOBH / 4

                                    ElseIf FixNull(itemRecord1.Fields("HCODE").Value) = "L" Then
                                        myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                        myProducts(0).myParts(partCount).sPos.Y = 0
                                        myProducts(0).myParts(partCount).sPos.Z = -MOBH / 4

                                    ElseIf myHand = "L" Then
                                        myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                        myProducts(0).myParts(partCount).sPos.Y = 0
                                        myProducts(0).myParts(partCount).sPos.Z = MOBH / 4
                                    ElseIf myHand = "R" Then
                                        myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                        myProducts(0).myParts(partCount).sPos.Y = 0
                                        myProducts(0).myParts(partCount).sPos.Z = -MOBH / 4
                                    ElseIf sideIndex = 1 Then
                                        myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                        myProducts(0).myParts(partCount).sPos.Y = 0
                                        myProducts(0).myParts(partCount).sPos.Z = MOBH / 4
                                    Else
                                        myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                        myProducts(0).myParts(partCount).sPos.Y = 0
                                        myProducts(0).myParts(partCount).sPos.Z = -MOBH / 4
                                    End If

                                Else

                                    ' With three or more long parts, sideIndex 1 to 5 sit at -0.4,
                                    ' -0.2, 0, 0.2 and 0.4 of MOBW along Y. Example: MOBW 1000
                                    ' gives -400, -200, 0, 200, 400. A sixth or later part keeps
                                    ' position 0.
                                    If itemH = partX Or itemH > partX / 2 Then
                                        If sideIndex = 1 Then
                                            myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                            myProducts(0).myParts(partCount).sPos.Y = -MOBW * 0.4
                                            myProducts(0).myParts(partCount).sPos.Z = 0
                                        ElseIf sideIndex = 2 Then
                                            myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                            myProducts(0).myParts(partCount).sPos.Y = -MOBW * 0.2
                                            myProducts(0).myParts(partCount).sPos.Z = 0
                                        ElseIf sideIndex = 3 Then
                                            myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                            myProducts(0).myParts(partCount).sPos.Y = 0
                                            myProducts(0).myParts(partCount).sPos.Z = 0
                                        ElseIf sideIndex = 4 Then
                                            myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                            myProducts(0).myParts(partCount).sPos.Y = (MOBW * 0.2)
                                            myProducts(0).myParts(partCount).sPos.Z = 0
                                        ElseIf sideIndex = 5 Then
                                            myProducts(0).myParts(partCount).sPos.X = mOLW / 2
                                            myProducts(0).myParts(partCount).sPos.Y = (MOBW * 0.4)
                                            myProducts(0).myParts(partCount).sPos.Z = 0

                                        End If
                                    Else
                                        ' Shorter parts step along Z by MOBH / (2 × myCount). With
                                        ' MOBH 600 and three parts, the first goes to 100, the
                                        ' second to 0 and the third to -300.
                                        If sideIndex = 1 Then
                                            myProducts(0).myParts(partCount).sPos.X = (mOLW / 2)
                                            myProducts(0).myParts(partCount).sPos.Y = 0
                                            myProducts(0).myParts(partCount).sPos.Z = MOBH / (myCount * 2)
                                        ElseIf sideIndex < Math.Ceiling(myCount / 2) Then
                                            myProducts(0).myParts(partCount).sPos.X = (mOLW / 2)
                                            myProducts(0).myParts(partCount).sPos.Y = 0
                                            myProducts(0).myParts(partCount).sPos.Z = (MOBH * (sideIndex / (myCount * 2)))
                                        ElseIf sideIndex = Math.Ceiling(myCount / 2) Then
                                            myProducts(0).myParts(partCount).sPos.X = (mOLW / 2)
                                            myProducts(0).myParts(partCount).sPos.Y = 0
                                            myProducts(0).myParts(partCount).sPos.Z = 0
                                        ElseIf sideIndex > Math.Ceiling(myCount / 2) Then
                                            myProducts(0).myParts(partCount).sPos.X = (mOLW / 2)
                                            myProducts(0).myParts(partCount).sPos.Y = 0
                                            myProducts(0).myParts(partCount).sPos.Z = -MOBH * (sideIndex / (myCount * 2))
                                        End If
                                    End If

                                End If

                            Else
                                ' Explicit offsets on side 2 are measured inward from the face
                                ' along X, and taken as given on Y and Z.
                                myProducts(0).myParts(partCount).sPos.X = (mOLW / 2) - FixNullInt(itemRecord1.Fields("OFFSETX").Value)
                                myProducts(0).myParts(partCount).sPos.Y = FixNullInt(itemRecord1.Fields("OFFSETY").Value)
                                myProducts(0).myParts(partCount).sPos.Z = FixNullInt(itemRecord1.Fields("OFFSETZ").Value)

                            End If

                        ' Side 3 is the face opposite side 1, at Z = -MOBH/2; OFFSETZ moves inward
                        ' from it.
                        Case 3

                            If FixNullInt(itemRecord1.Fields("OFFSETX").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETY").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETZ").Value) = 0 Then
                                myProducts(0).myParts(partCount).sPos.X = 0
                                myProducts(0).myParts(partCount).sPos.Y = 0
                                myProducts(0).myParts(partCount).sPos.Z = -MOBH / 2
                            Else
                                myProducts(0).myParts(partCount).sPos.X = FixNullInt(itemRecord1.Fields("OFFSETX").Value)
                                myProducts(0).myParts(partCount).sPos.Y = FixNullInt(itemRecord1.Fields("OFFSETY").Value)
                                myProducts(0).myParts(partCount).sPos.Z = -MOBH / 2 + FixNullInt(itemRecord1.Fields("OFFSETZ").Value)

                            End If

                        ' Side 4 is the face opposite side 2, at X = -mOLW/2; OFFSETX moves inward
                        ' from it.
                        Case 4

                            If FixNullInt(itemRecord1.Fields("OFFSETX").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETY").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETZ").Value) = 0 Then
                                myProducts(0).myParts(partCount).sPos.X = -mOLW / 2
                                myProducts(0).myParts(partCount).sPos.Y = 0
                                myProducts(0).myParts(partCount).sPos.Z = 0
                            Else
                                myProducts(0).myParts(partCount).sPos.X = -(mOLW / 2) + FixNullInt(itemRecord1.Fields("OFFSETX").Value)
                                myProducts(0).myParts(partCount).sPos.Y = FixNullInt(itemRecord1.Fields("OFFSETY").Value)
                                myProducts(0).myParts(partCount).sPos.Z = FixNullInt(itemRecord1.Fields("OFFSETZ").Value)

                            End If


                        ' Sides 5 and 6 are the faces at Y = -MOBW/2 and +MOBW/2; OFFSETY moves
                        ' each inward.
                        Case 5

                            If FixNullInt(itemRecord1.Fields("OFFSETX").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETY").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETZ").Value) = 0 Then
                                myProducts(0).myParts(partCount).sPos.X = 0
                                myProducts(0).myParts(partCount).sPos.Y = -MOBW / 2
                                myProducts(0).myParts(partCount).sPos.Z = 0
                            Else
                                myProducts(0).myParts(partCount).sPos.X = FixNullInt(itemRecord1.Fields("OFFSETX").Value)
                                myProducts(0).myParts(partCount).sPos.Y = -MOBW / 2 + FixNullInt(itemRecord1.Fields("OFFSETY").Value)
                                myProducts(0).myParts(partCount).sPos.Z = FixNullInt(itemRecord1.Fields("OFFSETZ").Value)

                            End If

                        Case 6

                            If FixNullInt(itemRecord1.Fields("OFFSETX").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETY").Value) = 0 And FixNullInt(itemRecord1.Fields("OFFSETZ").Value) = 0 Then
                                myProducts(0).myParts(partCount).sPos.X = 0
                                myProducts(0).myParts(partCount).sPos.Y = (MOBW / 2)
                                myProducts(0).myParts(partCount).sPos.Z = 0
                            Else
                                myProducts(0).myParts(partCount).sPos.X = FixNullInt(itemRecord1.Fields("OFFSETX").Value)
                                myProducts(0).myParts(partCount).sPos.Y = MOBW / 2 - FixNullInt(itemRecord1.Fields("OFFSETY").Value)
                                myProducts(0).myParts(partCount).sPos.Z = FixNullInt(itemRecord1.Fields("OFFSETZ").Value)

                            End If

                    End Select
                    ' The side number stored here chooses the part's yaw in Render3D and its route
                    ' query.
                    myProducts(0).myParts(partCount).sPos.faceNum = FixNullInt(itemRecord1.Fields("SIDENUMBER").Value)
                    myProducts(0).myParts(partCount).Col1 = Color.FromArgb(colourID)
                    myProducts(0).myParts(partCount).Col2 = Color.FromArgb(colourID)
                    myProducts(0).myParts(partCount).PartNo = itemRecord1.Fields("sOURCODE").Value.ToString
                    ' Marks the part occupied, so Render3D draws it in the first pass.
                    myProducts(0).myParts(partCount).EmptySlot = 2

                    myProducts(0).myParts(partCount).sPos.Height = itemL
                    myProducts(0).myParts(partCount).sPos.Width = itemW
                    myProducts(0).myParts(partCount).sPos.Length = itemH

                    myProducts(0).ShowPart = True
                Else
                    myProducts(0).myParts(partCount).sPos.X = 0
                    myProducts(0).myParts(partCount).sPos.Y = 0
                    myProducts(0).myParts(partCount).sPos.Z = 0
                    myProducts(0).myParts(partCount).Col1 = Color.FromArgb(colourID)
                    myProducts(0).myParts(partCount).Col2 = Color.FromArgb(colourID)
                    myProducts(0).myParts(partCount).sPos.Direction = 0
                    myProducts(0).myParts(partCount).EmptySlot = 2

                    myProducts(0).myParts(partCount).sPos.Height = itemL
                    myProducts(0).myParts(partCount).sPos.Width = itemH
                    myProducts(0).myParts(partCount).sPos.Length = itemW

                    myProducts(0).ShowPart = True
                End If

                partCount += 1

                itemRecord1.MoveNext()
            End While
            itemRecord1.Close()
            If bDebug Then MsgBox("Calling One Time Init")
            ' Creating the device positions the parts and builds their meshes: in 3D through the
            ' reset handler's call to CreateConts, in 2D through CreateConts directly.
            Dim myInit As Boolean = OneTimeInit()
            If bDebug Then MsgBox("One Time Init returns: " & myInit.ToString)
            If Not myInit Then
                If bDebug Then MsgBox("One Time Init Failed Going to 2D")
                myStockStruc.b3DEnabled = False
                Exit Sub
            End If

            ' From here PaintME is allowed to render.
            Start = True
            Dim MaxY As Double = -99999
            Dim MinY As Double = 99999
            Dim MaxZ As Double = -9999
            Dim MinZ As Double = 9999

            Dim maxX As Double = -99999
            Dim iCount As Integer
            Dim jCount As Integer = 0
            For iCount = 0 To myProducts.Length - 1
                For jCount = 0 To myProducts(0).myParts.Length - 1
                    If myProducts(iCount).myParts(jCount).sPos.Z < MinZ Then MinZ = myProducts(iCount).myParts(jCount).sPos.Z
                    If myProducts(iCount).myParts(jCount).sPos.Z > MaxZ Then MaxZ = myProducts(iCount).myParts(jCount).sPos.Z

                    If myProducts(iCount).myParts(jCount).sPos.X > maxX Then maxX = myProducts(iCount).myParts(jCount).sPos.X
                Next
                For jCount = 0 To myProducts(0).myParts.Length - 1
                    If myProducts(iCount).myParts(jCount).sPos.Y < MinY Then MinY = myProducts(iCount).myParts(jCount).sPos.Y
                    If myProducts(iCount).myParts(jCount).sPos.Y > MaxY Then MaxY = myProducts(iCount).myParts(jCount).sPos.Y

                    If myProducts(iCount).myParts(jCount).sPos.X > maxX Then maxX = myProducts(iCount).myParts(jCount).sPos.X
                Next
            Next

            MaxY = MaxY
            MaxY = MaxY - MinY + 15
            MaxZ = MaxZ * 2 + 15
            If MaxZ > MaxY Then
            ElseIf (MaxY + maxLength) < sbZoom.Minimum Then
            End If

            ' Items without side numbers get every route line drawn onto the shared texture before
            ' the first frame.
            If Not bHasSideNumbers Then
                If bDebug Then MsgBox("Calling draw on image")
                drawOnImage(PartID, Mydad)
                If bDebug Then MsgBox("Draw on image done")
            End If

            Dim myMultiplier As Integer = 0
            ' This local shadows the field and is copied into Me.initZoom below.
            Dim initZoom As Integer = 0
            Dim midPoint As Double
            ' The face is judged from the bars as they stand before rotate runs in this call. No
            ' match gives 0, which leaves the size and midPoint at 0.
            Dim whatFace As Integer = lookingAtFace()


            ' For the face being looked at, midPoint is half the item's size along the viewing
            ' axis, and the larger of the other two sizes is kept.
            Select Case whatFace
                Case 1
                    If partZ >= partY Then
                        myMultiplier = partZ
                    Else
                        myMultiplier = partY
                    End If
                    midPoint = partX / 2
                Case 2
                    If partX >= partY Then
                        myMultiplier = partX
                    Else
                        myMultiplier = partY
                    End If
                    midPoint = partZ / 2
                Case 3
                    If partZ >= partY Then
                        myMultiplier = partZ
                    Else
                        myMultiplier = partY
                    End If
                    midPoint = partX / 2
                Case 4
                    If partX >= partY Then
                        myMultiplier = partX
                    Else
                        myMultiplier = partY
                    End If
                    midPoint = partZ / 2
                Case 5
                    If partX >= partZ Then
                        myMultiplier = partX
                    Else
                        myMultiplier = partZ
                    End If
                    midPoint = partY / 2
                Case 6
                    If partX >= partZ Then
                        myMultiplier = partX
                    Else
                        myMultiplier = partZ
                    End If
                    midPoint = partY / 2
            End Select
            ' Distance that fits maxLength in view. Large items divide by tan 45°, which is 1.
            ' Others divide by tan 22.5°, about 0.414, then add midPoint and a further tenth, with
            ' each step rounded to an Integer. Example: maxLength 200 and midPoint 100 give 483,
            ' then 583, then 641.
            If partX > 900 Or partY > 900 Or partZ > 900 Then
                initZoom = maxLength / Math.Tan(Math.PI / 4)
                initZoom += midPoint
            Else
                initZoom = maxLength / Math.Tan(Math.PI / 8)
                initZoom += midPoint
                initZoom += initZoom / 10
            End If

            Me.initZoom = initZoom

            ' A distance above the bar's maximum raises the maximum to 115 percent of it, for
            ' example 2400 gives 2760. One below the minimum lowers the minimum to it. The bar
            ' itself is set only when xPloder is 1.
            If initZoom > sbZoom.Maximum Then
                sbZoom.Maximum = initZoom + (initZoom * 0.15)
                initZoom = Me.initZoom
            ElseIf initZoom < sbZoom.Minimum Then
                sbZoom.Minimum = initZoom
            End If
            If xPloder = 1 Then sbZoom.Value = initZoom


            ' rotate always ends by setting sbXROTATE 90, sbRotateY 0 and both pans to 0, so the
            ' first frame is drawn from the side-2 pose.
            If bRotate Then
                rotate()
            End If
            Invalidate()
            Me.Invalidate()
            If bDebug Then MsgBox("Calling render()")
            Render()
            If bRotate Then
                rotate()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' The first three branches choose a pose from the order of the item's three sizes. The four
    ''' assignments at the end then set sbXROTATE 90, sbRotateY 0 and both pans to 0 in every case,
    ''' so the result is always that pose.
    ''' </summary>
    Sub rotate()
        If (partX >= partZ And partZ >= partY) Or (partZ >= partX And partX >= partY) Then
            sbXROTATE.Value = 90
            sbRotateY.Value = 90
            sbMoveX.Value = 0
            sbMoveY.Value = 0
        ElseIf (partX >= partY And partY >= partZ) Or (partY >= partX And partX >= partZ) Then
            sbXROTATE.Value = 0
            sbRotateY.Value = 0
            sbMoveX.Value = 0
            sbMoveY.Value = 0
        ElseIf (partY >= partZ And partZ >= partX) Or (partZ >= partY And partY >= partX) Then
            sbXROTATE.Value = 90
            sbRotateY.Value = 0
            sbMoveX.Value = 0
            sbMoveY.Value = 0
        Else
        End If
        sbXROTATE.Value = 90
        sbRotateY.Value = 0
        sbMoveX.Value = 0
        sbMoveY.Value = 0
    End Sub

    ''' <summary>
    ''' With textID 0, this finds the host record's material type and reads COLID1 of the texture
    ''' linked to that material, falling back to the texture marked default. With a textID given, it
    ''' reads that texture's COLID1 directly. The result is stored in colourID and returned, and 0
    ''' means none was found.
    ''' </summary>
    Public Function getColour(Optional ByVal textID As Integer = 0) As Integer
        Dim cmd As New System.Data.OleDb.OleDbCommand
        cmd.Connection = myDadMain.myOleConnection
        Dim myMatID As Integer = 0
        Dim mySQL As String = ""
        Dim myVar As String = ""
        If textID = 0 Then
            If myMatID = 0 Then
                cmd.CommandText = "SELECT SMATERIALTYPE FROM s3STOCKSTRUCTURE WHERE SSTOCKID = " & myStockStruc.frmStock.recordID
                myMatID = FixNullInt(cmd.ExecuteScalar)
            End If
            mySQL = "SELECT  COLID1 "
            mySQL &= " FROM         agMATERIALTEXTURES INNER JOIN"
            mySQL &= " agTEXTURES ON agMATERIALTEXTURES.textID = agTEXTURES.sysTexture"
            mySQL &= " WHERE MATID = " & myMatID
            textID = GetID("TEXTID", "agMATERIALTEXTURES", "MATID = " & myMatID, myDadMain)
            cmd.CommandText = mySQL

            colourID = FixNullInt(cmd.ExecuteScalar)
            If colourID = 0 Then

                mySQL = "SELECT COLID1 FROM AGTEXTURES WHERE BDEFAULT = 'TRUE'"
                cmd.CommandText = mySQL

                colourID = FixNullInt(cmd.ExecuteScalar)
            End If
        Else
            mySQL = "SELECT COLID1 FROM AGTEXTURES WHERE SYSTEXTURE = " & textID
            cmd.CommandText = mySQL

            colourID = FixNullInt(cmd.ExecuteScalar)
        End If
        Return colourID
    End Function
    ''' <summary>
    ''' Resolves the texture for a material, looked up from the host record when matTypeID is 0,
    ''' falling back to the default texture. If that texture has an image, the host writes it to a
    ''' temporary file and imgPath and textureID are set. The local colourID shadows the field, so
    ''' the field is not changed here.
    ''' </summary>
    Public Sub setTexture(Optional ByVal matTypeID As Integer = 0, Optional ByVal bTwoD As Boolean = False)
        Dim cmd As New System.Data.OleDb.OleDbCommand
        cmd.Connection = myDadMain.myOleConnection
        Dim colourID As Integer = 0
        Dim myMatID As Integer = matTypeID
        Dim myTextureID As Integer = 0
        If myMatID = 0 Then
            cmd.CommandText = "SELECT SMATERIALTYPE FROM s3STOCKSTRUCTURE WHERE SSTOCKID = " & myStockStruc.frmStock.recordID
            myMatID = FixNullInt(cmd.ExecuteScalar)
        End If

        myTextureID = GetID("TEXTID", "agMATERIALTEXTURES", "MATID = " & myMatID, myDadMain)
        If myTextureID = 0 Then
            myTextureID = GetID("SYSTEXTURE", "AGTEXTURES", "BDEFAULT = 'TRUE'", myDadMain)
        End If
        If hasImage(myTextureID) Then
            textureID = myTextureID
            Try
                ' If writing the file throws, for example when it is still in use, up to two other
                ' file names are tried in turn. A failure on the third propagates to the caller.
                myStockStruc.GetTextureFromDB("iTEXTURE", "AGTEXTURES", "SYSTEXTURE = " & myTextureID, cnstFILEPATH & "s3TmpImg.tmp", myDadMain)
                imgPath = cnstFILEPATH & "s3TmpImg.tmp"
            Catch ex As Exception
                Try
                    myStockStruc.GetTextureFromDB("iTEXTURE", "AGTEXTURES", "SYSTEXTURE = " & myTextureID, cnstFILEPATH & "s3TmpImg1.tmp", myDadMain)
                    imgPath = cnstFILEPATH & "s3TmpImg1.tmp"
                Catch ex2 As Exception
                    myStockStruc.GetTextureFromDB("iTEXTURE", "AGTEXTURES", "SYSTEXTURE = " & myTextureID, cnstFILEPATH & "s3TmpImg2.tmp", myDadMain)
                    imgPath = cnstFILEPATH & "s3TmpImg2.tmp"
                End Try

            End Try
            cmd.CommandText = "SELECT  COLID1 FROM AGTEXTURES WHERE SYSTEXTURE = " & myTextureID
            colourID = FixNullInt(cmd.ExecuteScalar)
        End If


    End Sub
    ''' <summary>
    ''' True when the texture row exists and has image data. The ByRef parameter is only read.
    ''' </summary>
    Public Function hasImage(ByRef textureID As Integer) As Boolean
        Dim cmd As New System.Data.OleDb.OleDbCommand
        cmd.Connection = myDadMain.myOleConnection
        cmd.CommandText = "SELECT COUNT(SYSTEXTURE) FROM AGTEXTURES WHERE SYSTEXTURE = " & textureID & " AND ITEXTURE IS NOT NULL "
        If FixNullInt(cmd.ExecuteScalar) = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Textures belong to the device, so each reset disposes the old ones and loads new ones: the
    ''' empty-slot texture from a fixed file and txCont from imgPath. If the first load throws, the
    ''' second is skipped and both stay Nothing.
    ''' </summary>
    Public Sub CreateMaterials()
        If RenderType Then
            If Not txEmptySlot Is Nothing Then txEmptySlot.Dispose()
            If Not txCont Is Nothing Then txCont.Dispose()
            txEmptySlot = Nothing
            txBlack = Nothing
            txCont = Nothing
            Try

                txEmptySlot = TextureLoader.FromFile(myDevice, "c:\empty3.TGA")
                txCont = TextureLoader.FromFile(myDevice, imgPath)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reverse of highlightSide's pose table. Returns the side whose exact sbXROTATE and sbRotateY
    ''' pair the bars show, or 0 for any other pose.
    ''' </summary>
    Function lookingAtFace() As Integer
        Dim lookingAt As Integer = 0

        If sbXROTATE.Value = 90 Then
            If sbRotateY.Value = 90 Then
                lookingAt = 5
            ElseIf sbRotateY.Value = -90 Then
                lookingAt = 6
            ElseIf sbRotateY.Value = 0 Then
                lookingAt = 2
            End If

        ElseIf sbXROTATE.Value = 180 And sbRotateY.Value = 0 Then
            lookingAt = 3
        ElseIf sbXROTATE.Value = -90 And sbRotateY.Value = 0 Then
            lookingAt = 4
        ElseIf sbXROTATE.Value = 0 And sbRotateY.Value = 0 Then
            lookingAt = 1
        End If

        Return lookingAt
    End Function
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Picks a label colour that contrasts with colourID. Brightness is (299 R + 587 G + 114 B) /
    ''' 1000, and white is 255. A difference below 125 means a light colour, so navy is returned;
    ''' otherwise antique white. Example: grey 200,200,200 gives a difference of 55, so navy. The
    ''' caller owns the returned brush and should dispose it.
    ''' </summary>
    Public Function getBrush() As SolidBrush
        Dim B1 As Short = CType(Color.FromArgb(FixNullInt(colourID)).R.ToString, Short)
        Dim g1 As Short = CType(Color.FromArgb(FixNullInt(colourID)).G.ToString, Short)
        Dim r1 As Short = CType(Color.FromArgb(FixNullInt(colourID)).B.ToString, Short)

        Dim B2 As Short = CType(Color.White.R.ToString, Short)
        Dim g2 As Short = CType(Color.White.G.ToString, Short)
        Dim r2 As Short = CType(Color.White.B.ToString, Short)

        ' Despite the names, B1 holds red and r1 holds blue, so the weights fall on the right
        ' channels.
        Dim i1 As Long = (B1 * 299 + g1 * 587 + r1 * 114) / 1000
        Dim i2 As Long = (B2 * 299 + g2 * 587 + r2 * 114) / 1000

        Dim myDiff As Long = i2 - i1

        If myDiff < 125 Then
            Dim brushCol As New SolidBrush(System.Drawing.Color.Navy)
            Return brushCol
        Else

            Dim brushCol As New SolidBrush(System.Drawing.Color.AntiqueWhite)
            Return brushCol
        End If

    End Function
End Class
