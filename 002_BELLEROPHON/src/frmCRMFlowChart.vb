' Draws a flow chart of the enabled tasks of one task type in agTaskAdmin: each task is a
' read-only text box naming it and its success and failure children, linked to them by blue and
' red arrows. getTasks must run first, once myDad, taskType, frmWidth and frmHeight are set; it
' picks the grid, places boxes on pnlFlow and records each id, position and child ids in arTasks.
' pnlFlow_Paint routes the links from that table, finding child boxes through getChildCoOrd. The
' save button and text-size box print a screen capture or rebuild the chart in a nested copy of
' this form.
#Region "Imports"
Imports System.Data.OleDb
Imports Bellerophon.BellerophonTaskMan
Imports ADODB
Imports zalnonexBusinessVisualBasic.BellerophonVB
#End Region

''' <summary>
''' Each instance holds one layout. A rescaled or re-fonted chart is not relaid in place: it is
''' built in a new instance whose public fields are copied over before that instance's getTasks
''' call.
''' </summary>
Public Class frmCRMFlowChart

    ''' <summary>
    ''' Main form that supplies the ADODB connection (myConnection) used by every recordset, the
    ''' OleDb connection (myOleConnection) used for the count command, and nbcMain, whose width Load
    ''' subtracts. It must be set before Load or getTasks runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' A fresh menu instance, read only for its RibSysMenu height when Load sizes the chart area.
    ''' </summary>
    Public myMum As New mySysMenu
    ''' <summary>
    ''' Created with the form. btnSave_Click clears its XtraTabPage2 and puts the scaled copy of the
    ''' chart there.
    ''' </summary>
    Public frmTask As New frmNewTask()
    ''' <summary>
    ''' True selects the fit-to-window layout and width-based row wrapping in getTasks and makes
    ''' btnSave print. It is also the only state in which a text-size change rebuilds the chart.
    ''' getTasks forces it on for fewer than three tasks.
    ''' </summary>
    Public printRequest As Boolean = False
    ''' <summary>
    ''' Matched against stasktype in both task queries, with single quotes doubled. It is also shown
    ''' upper-cased in the chart title.
    ''' </summary>
    Public taskType As String = ""
    ''' <summary>
    ''' Width in pixels that the chart may fill. Load sets it from the screen, or the code building
    ''' a nested copy copies it in. getTasks reads it to size the panel and, in the fit-to-window
    ''' layout, the boxes.
    ''' </summary>
    Public frmWidth As Integer
    ''' <summary>
    ''' Point size for box text. 0 means none chosen yet, and getTasks turns it into 8. The
    ''' text-size handlers only accept values below 15.
    ''' </summary>
    Public textSize As Single = 0
    ''' <summary>
    ''' Height counterpart of frmWidth. It is private, but nested-copy code can still assign it on
    ''' another instance because that code is in the same class.
    ''' </summary>
    Dim frmHeight As Integer

    ''' <summary>
    ''' Capture taken by PrintForm and drawn by the PrintPage handler, so it has to exist before
    ''' Print is called.
    ''' </summary>
    Dim m_PrintBitmap As Bitmap

    ''' <summary>
    ''' Per-task table written by getTasks and read by pnlFlow_Paint and getChildCoOrd. Column 0 is
    ''' the task id, 1 and 2 the box's top-left X and Y, 3 the success child id and 4 the failure
    ''' child id; column 5 is never written. getTasks re-dimensions it to numFound * 3 + 1 rows, but
    ''' only rows 0 to numFound - 1 are ever read.
    ''' </summary>
    Dim arTasks(3, 5) As Integer
    ''' <summary>
    ''' Number of enabled tasks of taskType, taken from the count query. It bounds every loop over
    ''' arTasks, so while it is 0, including before getTasks runs, the paint code draws the legend
    ''' but no links.
    ''' </summary>
    Dim numFound As Integer = 0
    ''' <summary>
    ''' Box size in pixels. The scrollable layout keeps 100; the fit-to-window layout recomputes
    ''' both values from the form size.
    ''' </summary>
    Dim bw As Integer = 100
    Dim bh As Integer = 100
    ''' <summary>
    ''' Pixel spacing between box rows and columns. The route code scales its vertical detour
    ''' offsets by vertGap, so changing it moves those tracks. getTasks can enlarge horiGap to
    ''' spread a row over a wider panel.
    ''' </summary>
    Dim vertGap As Integer = 100
    Dim horiGap As Integer = 100
    ''' <summary>
    ''' Boxes per row: the square root of numFound rounded up, or numFound itself below three. In
    ''' print layout rows wrap on panel width instead, and this value only feeds the box-size
    ''' formula.
    ''' </summary>
    Dim numAcross As Integer = 0

    Dim childSuccessLineDrawn As Boolean = False
    Dim childFailureLineDrawn As Boolean = False
    ''' <summary>
    ''' Outputs of getChildCoOrd: the top-left of the box searched for, or 0,0 when that task has no
    ''' box. The paint code reads the pair matching its success flag right after each call.
    ''' </summary>
    Dim childFailureX As Integer = 0
    Dim childFailureY As Integer = 0
    Dim childSuccessX As Integer = 0
    Dim childSuccessY As Integer = 0
    ''' <summary>
    ''' Segment counter for pnlFlow_Paint. It is reset to 0 at the start of each paint and raised
    ''' once per segment drawn, and arLinesDrawn is re-dimensioned to match each time.
    ''' </summary>
    Dim arSize As Integer = 0
    Dim arLinesDrawn(arSize, 2) As Integer

    Public g As Graphics
    ''' <summary>
    ''' Colour of the pen created at the top of each paint. Every link pass also overwrites it with
    ''' random red, green and blue values.
    ''' </summary>
    Dim penColor As New Color
    Dim red As Integer
    Dim green As Integer
    Dim blue As Integer

    ''' <summary>
    ''' Pixel size that getTasks gives pnlFlow. GetFormImage also uses it as the capture size when
    ''' the window frame is left out.
    ''' </summary>
    Dim w As Integer
    Dim h As Integer
    Dim taskID As Integer = 0
    Dim vertLimit As Integer = 0
    Dim printHeight As Integer = 0
    Dim printWidth As Integer = 0

    ''' <summary>
    ''' Win32 block copy between two device contexts. GetFormImage uses it with SRCCOPY to move the
    ''' window's pixels into a bitmap.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" Alias "BitBlt" (ByVal hdcDest As IntPtr, _
       ByVal nXDest As Integer, _
       ByVal nYDest As Integer, _
       ByVal nWidth As Integer, _
       ByVal nHeight As Integer, _
       ByVal hdcSrc As IntPtr, _
       ByVal nXSrc As Integer, _
       ByVal nYSrc As Integer, _
       ByVal dwRop As Integer) As Boolean
    ''' <summary>
    ''' Returns a device context covering the whole window, frame and title bar included. It is used
    ''' for the framed capture.
    ''' </summary>
    Private Declare Auto Function GetWindowDC Lib "user32" Alias "GetWindowDC" (ByVal hwnd As IntPtr) As IntPtr
    Const SRCCOPY As Int32 = &HCC0020 ' (DWORD) dest = source


    ''' <summary>
    ''' Returns the idField value from the first row of table matching value in column, or "" when
    ''' no row matches. getTasks uses it to turn a child id into a name. Example: ("agtaskadmin",
    ''' "systaskadmin", "42", "staskname", "") runs Select staskname from agtaskadmin where
    ''' systaskadmin = '42' and returns that task's name, or "" if no task has id 42.
    ''' </summary>
    Public Function lookupID(ByVal table As String, ByVal column As String, ByVal value As String, ByVal idField As String, ByVal myRole As String) As String
        Dim tempCmd As New OleDbCommand()
        tempCmd.Connection = myDad.myOleConnection
        Dim mySQL As String
        Dim tmp As String = value
        Dim myRS As New ADODB.Recordset()
        ' Single quotes are doubled so a value such as it's stays inside the literal. Table,
        ' column and idField are inserted as they are, so they must be plain identifiers.
        tmp = value.Replace("'", "''")
        ' An empty value turns the test into LIKE '%%', which matches every row whose column is
        ' not null, so the first such row's idField is returned.
        If value.Length = 0 Then
            mySQL = "Select " + idField + " from " + table + " where " + column + "  like '%" + tmp + "%'"
        Else
            mySQL = "Select " + idField + " from " + table + " where " + column + " = '" + tmp + "'"
        End If
        myRS.ActiveConnection = myDad.myConnection
        myRS.Open(mySQL)
        ' Only the first matching row is used, and its field value is converted to the String
        ' return type.
        If Not myRS.EOF Then
            myRS.MoveFirst()
            Return myRS.Fields(idField).Value
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' The query builds rows linked to one task id written into the SQL: the task itself, every
    ''' task naming it as success or failure child, and, after the union, its own success and
    ''' failure children. The local arTasks declared here shadows the class field.
    ''' </summary>
    Public Sub displayLinkedTasks(ByVal taskID As Integer)

        Dim mysql As String = "select systaskadmin, staskname, ichildsuccess, ichildfailure from agtaskadmin where "
        mysql += "systaskadmin = 72509852 or systaskadmin in "
        mysql += "(select systaskadmin from agtaskadmin where ichildsuccess = 72509852 or ichildfailure = 72509852) "
        mysql += "union "
        mysql += "select systaskadmin, staskname, ichildsuccess, ichildfailure from agtaskadmin where "
        mysql += "systaskadmin = (select ichildsuccess from agtaskadmin where systaskadmin = 72509852) or "
        mysql += "systaskadmin = (select ichildfailure from agtaskadmin where systaskadmin = 72509852) "
        Dim myRS As New Recordset
        myRS.ActiveConnection = myDad.myConnection
        myRS.Open(mysql)

        Dim arSize As Integer = 0
        Dim arTasks(arSize, 4) As String

        If Not myRS.EOF Then

            arSize += 1
            ReDim arTasks(arSize, 4)

        End If

    End Sub


    ''' <summary>
    ''' Loads the tasks of taskType, chooses a layout, and adds one box per task to pnlFlow. It
    ''' records each box's id, position and child ids in arTasks for the paint code. Calling it
    ''' again adds a second set of boxes, since pnlFlow is never cleared here, and it starts from
    ''' the horiGap, bw and bh left by the earlier call. Each task costs six extra queries: two
    ''' child-id reads for the labels, two name lookups, and two more reads of the same ids for
    ''' arTasks.
    ''' </summary>
    Public Sub getTasks()

        Dim tempCmd As New OleDbCommand
        tempCmd.Connection = myDad.myOleConnection
        Dim mySQL2, logString As String
        ' 0 means no size was chosen, so the default of 8 is applied before being shown in
        ' cbTextSize.
        If textSize = 0 Then
            textSize = 8
        End If
        cbTextSize.Text = textSize

        LabelControl1.Text = "Flow Chart for " & taskType.ToUpper & " tasks."
        Dim recCount As Integer = 0
        Dim recCount2 As Integer = 0

        pnlFlow.Location = New Point(0, 0)
        g = Me.CreateGraphics()
        Dim mySQL As String
        Dim myRS As New Recordset()

        myRS.ActiveConnection = myDad.myConnection
        ' Ordering by taskOrder fixes the reading order of the boxes: left to right, then down a
        ' row. taskDisabled is compared with the text 'False'.
        mySQL = "select systaskadmin, staskname, ichildsuccess, ichildfailure from agtaskadmin where "
        mySQL += "stasktype = '" + taskType.Replace("'", "''") + "' and taskDisabled = 'False' "
        mySQL += " order by taskOrder "

        ' The count query uses the same filter as the data query, so numFound counts the rows that
        ' loop will read. That lets arTasks be sized before the recordset opens.
        mySQL2 = "select count(systaskadmin) as count1 from agtaskadmin where "
        mySQL2 += "stasktype = '" + taskType.Replace("'", "''") + "' and taskDisabled = 'False' "
        tempCmd.CommandText = mySQL2

        ' A failing count is swallowed. numFound then keeps its earlier value, which is 0 on a new
        ' instance, and nothing is laid out.
        Try
            numFound = FixNullInt(tempCmd.ExecuteScalar)
        Catch ex As Exception
        End Try

        If numFound > 0 Then

            ' With up to nine tasks the button reads Print. The scrollable branch below relabels
            ' it Scale Chart for ten or more.
            If numFound < 10 Then
                btnSave.Text = "Print"
            End If

            ' Fewer than three tasks go in one row and force print layout. Otherwise numAcross is
            ' the square root rounded up. 9 gives 3. 13 (3.61, rounds to 4) takes the second test
            ' and gives 4. 12 (3.46, rounds to 3) takes the last branch and gives 3 + 1 = 4. The
            ' root of a whole non-square number never ends in exactly .5, so Math.Round's midpoint
            ' rule never decides a case.
            If numFound < 3 Then
                numAcross = numFound
                printRequest = True
            ElseIf Math.Round(Math.Sqrt(numFound)) = Math.Sqrt(numFound) Then
                numAcross = Math.Round(Math.Sqrt(numFound))
            ElseIf Math.Round(Math.Sqrt(numFound)) > Math.Sqrt(numFound) Then
                numAcross = Math.Round(Math.Round(Math.Sqrt(numFound)))
            Else
                numAcross = Math.Round(Math.Round(Math.Sqrt(numFound)) + 1)
            End If

            ' Ten or more tasks outside print layout get fixed 100-pixel boxes on a panel that may
            ' exceed the view. XtraScrollableControl1 fills the form so the panel can scroll.
            ' Example: 16 tasks give numAcross 4, w = 4 * 200 + 20 = 820 and h = 800.
            If (Not printRequest) And (numFound > 9) Then
                btnSave.Text = "Scale Chart"
                w = (numAcross * (bw + horiGap)) + 20
                h = (numAcross * (bh + vertGap))

                ' A grid narrower than the form is widened to it, and the spare width is shared
                ' out as gaps. With frmWidth 1200 and numAcross 4, horiGap = (1195 - 400) / 4 =
                ' 198.75, stored as 199. A grid wider than the form keeps horiGap 100 and scrolls.
                If w < frmWidth Then
                    w = frmWidth
                    horiGap = ((w - 5) - (numAcross * bw)) / numAcross
                Else
                    horiGap = 100
                End If
                If h < frmHeight Then
                    h = frmHeight
                End If

                pnlFlow.Size = New Size(w, h)
                XtraScrollableControl1.Dock = DockStyle.Fill

            Else

                ' Print layout, or up to nine tasks: the panel matches the form, and boxes and
                ' gaps shrink to fit. Screen size minus form size is the margin Load took off, and
                ' that margin is removed twice more here.
                w = frmWidth
                h = frmHeight

                pnlFlow.Size = New Size(w, h)
                XtraScrollableControl1.Size = New Size(w, h)
                ' The height is split into numAcross box rows and numAcross + 1 equal gaps; the
                ' width into numAcross boxes and numAcross gaps. Example: screen 1080 high,
                ' frmHeight 900, numAcross 3 gives (900 - 360) / 7 = 77.1, so bh is 77. Screen
                ' 1920 wide, frmWidth 1600 gives (1600 - 640) / 6 = 160, so bw is 160.
                bh = CInt(((frmHeight - ((Screen.PrimaryScreen.Bounds.Height - frmHeight) * 2)) / (numAcross + (numAcross + 1))))
                bw = CInt(((frmWidth - ((Screen.PrimaryScreen.Bounds.Width - frmWidth) * 2)) / (numAcross * 2)))
                horiGap = bw
                vertGap = bh
                btnSave.Text = "Print"

            End If

            logString = "Box width: " & bw & " Box height: " & bh & " Vert Gap: " & vertGap & " Hori Gap: " & horiGap & " Width: " & w & " Height: " & h & " PrintReq: " & printRequest

            logString = "Panel width: " & w & ". Number of boxes across: " & numAcross & " Actual panel width: " & pnlFlow.DisplayRectangle.Width

            recCount2 = 0
            ' Allocates numFound * 3 + 1 rows of six columns; each task fills one row.
            ReDim arTasks(numFound * 3, 5)
            myRS.Open(mySQL)
            If Not myRS.EOF Then
                Dim across As Integer = 0
                myRS.MoveFirst()
                ' The first box goes at X 5, Y 100. Every box X is therefore at least 5, which the
                ' paint code relies on: a child X of 0 means no box was found.
                Dim startX As Integer = 5
                Dim startY As Integer = 100
                Dim aLinesCross As Integer = 0

                While Not myRS.EOF
                    across += 1
                    ' aLinesCross steps through columns 0 to 4 of the current row, five steps per
                    ' task. It is reset here because the previous task left it at 5.
                    If aLinesCross = 5 Then
                        aLinesCross = 0
                    End If
                    ' A new box per task. Its Height, not bh, is what the row wrap below adds.
                    Dim textRS As New RichTextBox()
                    arTasks(recCount2, aLinesCross) = CInt(myRS.Fields("sysTaskAdmin").Value)
                    aLinesCross += 1
                    textRS.Size = New Size(bw, bh)

                    Dim mySucc, myFail As String
                    ' The child is looked up by its id. A child id of 0, or one with no task row,
                    ' therefore gives "" and is shown as NO TASK. Names are upper-cased for
                    ' display only.
                    mySucc = lookupID("agtaskadmin", "systaskadmin", CStr(getChildSuccess(CInt(myRS.Fields("sysTaskAdmin").Value))), "staskname", "").ToUpper
                    myFail = lookupID("agtaskadmin", "systaskadmin", CStr(getChildFailure(CInt(myRS.Fields("sysTaskAdmin").Value))), "staskname", "").ToUpper
                    If mySucc.Length = 0 Then
                        mySucc = "NO TASK"
                    End If
                    If myFail.Length = 0 Then
                        myFail = "NO TASK"
                    End If
                    textRS.Location = New Point(startX, startY)
                    textRS.BorderStyle = BorderStyle.FixedSingle
                    pnlFlow.Controls.Add(textRS)
                    textRS.Name = "box" & aLinesCross
                    textRS.Multiline = True
                    textRS.ReadOnly = True
                    textRS.WordWrap = True
                    textRS.Text = "Name:"
                    ' Each box has three lines: Name:, Succ: and Fail:, each followed by an
                    ' upper-cased name. The font code below finds and bolds those labels.
                    textRS.Text = textRS.Text + myRS.Fields("sTaskName").Value.ToString.ToUpper + Environment.NewLine
                    textRS.Text = textRS.Text + "Succ: "
                    textRS.Text = textRS.Text + mySucc + Environment.NewLine
                    textRS.Text = textRS.Text + "Fail: "
                    textRS.Text = textRS.Text + myFail

                    ' Screen layout sets all text at textSize with the three labels bold at the
                    ' same size. Find selects the first match, and the following SelectionFont
                    ' applies to that selection.
                    If Not printRequest Then
                        textRS.Font = New Font("Tahoma", textSize, FontStyle.Regular)
                        textRS.Find("Name:")
                        textRS.SelectionFont = New Font("Tahoma", textSize, FontStyle.Bold)
                        textRS.Find("Succ:")
                        textRS.SelectionFont = New Font("Tahoma", textSize, FontStyle.Bold)
                        textRS.Find("Fail:")
                        textRS.SelectionFont = New Font("Tahoma", textSize, FontStyle.Bold)
                    Else
                        ' Print layout lets the longest of the three names choose the label font.
                        ' Example: names ALPHA, NO TASK and BETA give a longest length of 7, under
                        ' 13, so labels are bold 7.5 point whatever textSize is. With a name of 13
                        ' or more characters, labels stay at textSize.
                        Dim fontReg, fontBold As Font
                        Dim taskName As String

                        fontReg = New Font("Tahoma", textSize, FontStyle.Regular)

                        If mySucc.Length > myFail.Length Then
                            taskName = mySucc
                        Else
                            taskName = myFail
                        End If
                        If taskName.Length < myRS.Fields("sTaskName").Value.ToString.Length Then
                            taskName = myRS.Fields("sTaskName").Value.ToString
                        End If
                        If taskName.Length < 13 Then
                            fontReg = New Font("Tahoma", textSize, FontStyle.Regular)
                            fontBold = New Font("Tahoma", 7.5, FontStyle.Bold)
                        Else
                            fontReg = New Font("Tahoma", textSize, FontStyle.Regular)
                            fontBold = New Font("Tahoma", textSize, FontStyle.Bold)
                        End If

                        textRS.Font = fontReg
                        textRS.Find("Name:")
                        textRS.SelectionFont = fontBold
                        textRS.Find("Succ:")
                        textRS.SelectionFont = fontBold
                        textRS.Find("Fail:")
                        textRS.SelectionFont = fontBold
                    End If
                    ' The box's own position is stored before startX advances, so columns 1 and 2
                    ' hold this box's top-left corner.
                    arTasks(recCount2, aLinesCross) = startX
                    aLinesCross += 1
                    arTasks(recCount2, aLinesCross) = startY
                    aLinesCross += 1


                    ' The next box goes one box width plus one gap to the right.
                    startX += (bw + horiGap)
                    If Not printRequest Then

                        ' Screen layout wraps after numAcross boxes. Example: bw 100, horiGap 199
                        ' and numAcross 4 put boxes at X 5, 304, 603 and 902. The fifth box starts
                        ' a new row at X 5, Y 100 + 100 + 100 = 300.
                        If across = numAcross Then
                            across = 0
                            startY = startY + textRS.Height + vertGap
                            startX = 5
                        End If

                    Else
                        ' Print layout wraps when one more box plus one and a half gaps would pass
                        ' the panel width w. Example: w 1600, bw and horiGap 160. The box at 965
                        ' gives 965 + 320 + 240 = 1525, so the next box goes at 1285. That one
                        ' gives 1845 > 1600, so the row holds five boxes.
                        If (textRS.Location.X + (2 * textRS.Width)) + (horiGap * 1.5) > w Then
                            across = 0
                            startY = startY + textRS.Height + vertGap
                            startX = 5
                        End If
                    End If

                    ' Columns 3 and 4 get the child ids, read again from the database. The paint
                    ' code treats 0 or less as no child.
                    arTasks(recCount2, aLinesCross) = getChildSuccess(CInt(myRS.Fields("sysTaskAdmin").Value))
                    aLinesCross += 1
                    arTasks(recCount2, aLinesCross) = getChildFailure(CInt(myRS.Fields("sysTaskAdmin").Value))
                    aLinesCross += 1

                    recCount2 += 1

                    myRS.MoveNext()

                End While

            End If
            ' The recordset is only opened when numFound is above zero, so it is only closed then.
            myRS.Close()

        End If

        recCount = 0

    End Sub

    ''' <summary>
    ''' Returns the success child id stored on a task. The id must exist: unlike lookupID, there is
    ''' no EOF check before MoveFirst.
    ''' </summary>
    Public Function getChildSuccess(ByVal taskID As Integer) As Integer
        Dim myRS As New Recordset()
        myRS.ActiveConnection = myDad.myConnection
        myRS.Open("Select iChildSuccess from agTaskAdmin where sysTaskAdmin = " + CStr(taskID))
        myRS.MoveFirst()
        Return CInt(myRS.Fields("iChildSuccess").Value)
    End Function

    Public Sub drawLine(ByVal x As Integer, ByVal y As Integer)
        Dim linePen As New Pen(penColor)
        linePen.Width = 2
        linePen.EndCap = Drawing2D.LineCap.ArrowAnchor
    End Sub

    ''' <summary>
    ''' Failure counterpart of getChildSuccess, with the same requirement that the task row exist.
    ''' </summary>
    Public Function getChildFailure(ByVal taskID As Integer) As Integer
        Dim myRS As New Recordset()
        myRS.ActiveConnection = myDad.myConnection
        myRS.Open("Select iChildFailure from agTaskAdmin where sysTaskAdmin = " + CStr(taskID))
        myRS.MoveFirst()
        Return CInt(myRS.Fields("iChildFailure").Value)
    End Function

    ''' <summary>
    ''' Searches arTasks rows 0 to numFound - 1 for taskID and writes that box's top-left into the
    ''' success or failure field pair. An id in several rows yields the last match. A task with no
    ''' box, such as a disabled task or one of another type, yields 0,0.
    ''' </summary>
    Public Sub getChildCoOrd(ByVal taskID As Integer, ByVal success As Boolean)
        Dim count As Integer = 0
        Dim tID, tX, tY As Integer
        tID = 0
        tX = 0
        tY = 0
        For count = 0 To numFound - 1
            If arTasks(count, 0) = taskID Then
                tX = arTasks(count, 1)
                tY = arTasks(count, 2)
            End If
        Next

        If success Then
            childSuccessX = tX
            childSuccessY = tY
        Else
            childFailureX = tX
            childFailureY = tY
        End If

    End Sub

    ''' <summary>
    ''' Draws the legend and every link on each repaint of pnlFlow, recomputing all routes from
    ''' arTasks. The side a link leaves from depends on where the child lies: same column, left or
    ''' right, and above, below or in the same row. Success and failure use different offsets, so
    ''' their paths run on separate tracks. A route is a first segment (tmpX,tmpY)-(tmpCX,tmpCY)
    ''' plus up to four more, Q, V, W and Z, each from X,Y to CX,CY. A segment whose start X is 0 is
    ''' left out.
    ''' </summary>
    Private Sub pnlFlow_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlFlow.Paint

        Dim linePen As New Pen(penColor)

        linePen.Width = 5
        linePen.Brush = Brushes.Blue
        linePen.EndCap = Drawing2D.LineCap.ArrowAnchor
        ' The legend is a blue arrow beside keyS and a red one beside keyF, 5 pixels below each
        ' label's top, from X 50 to 100.
        pnlFlow.CreateGraphics.DrawLine(linePen, 50, keyS.Location.Y + 5, 100, keyS.Location.Y + 5)
        linePen.Brush = Brushes.Red
        pnlFlow.CreateGraphics.DrawLine(linePen, 50, keyF.Location.Y + 5, 100, keyF.Location.Y + 5)

        Dim rand As New Random

        red = 0
        green = 0
        blue = 0

        linePen.LineJoin = Drawing2D.LineJoin.Bevel
        linePen.EndCap = Drawing2D.LineCap.ArrowAnchor

        ' The segment count restarts on every paint.
        arSize = 0

        Dim recCount2 As Integer = 0

        For recCount2 = 0 To numFound - 1

            Dim taskID, startX, startY, childTaskID, failureChildID As Integer
            ' Unpacks the row that getTasks wrote for this box.
            taskID = arTasks(recCount2, 0)
            startX = arTasks(recCount2, 1)
            startY = arTasks(recCount2, 2)
            vertLimit = startY
            childTaskID = arTasks(recCount2, 3)
            failureChildID = arTasks(recCount2, 4)
            Dim childFound As Boolean = False
            Dim childLine As String = ""
            Dim leftRight As Integer = 0

            Dim child1X, child1Y As Integer
            child1X = 0
            child1Y = 0

            ' Route points start at 0 for each task. Each branch below sets only the points its
            ' route needs.
            Dim tmpX, tmpY, tmpCX, tmpCY As Integer
            Dim tmpQX, tmpQY, tmpQCX, tmpQCY As Integer
            Dim tmpVX, tmpVY, tmpVCX, tmpVCY As Integer
            Dim tmpWX, tmpWY, tmpWCX, tmpWCY As Integer
            Dim tmpZX, tmpZY, tmpZCX, tmpZCY As Integer
            tmpX = 0
            tmpY = 0
            tmpQX = 0
            tmpQY = 0
            tmpVX = 0
            tmpVY = 0
            tmpWX = 0
            tmpWY = 0
            tmpZX = 0
            tmpZY = 0
            tmpCX = 0
            tmpCY = 0
            tmpQCX = 0
            tmpQCY = 0
            tmpVCX = 0
            tmpVCY = 0
            tmpWCX = 0
            tmpWCY = 0
            tmpZCX = 0
            tmpZCY = 0

            ' Each task is visited twice: cc = 0 for its success child (column 3) and cc = 1 for
            ' its failure child (column 4). A zero child id draws nothing for that pass, nor does a
            ' child with no box on this chart, whose position getChildCoOrd gives as 0,0.
            For cc As Integer = 0 To 1
                ' A new random colour is chosen for each pass and stored in penColor. The link pen
                ' itself takes its colour from the blue or red brush set below.
                red = rand.Next(0, 254)
                green = rand.Next(0, 254)
                blue = rand.Next(0, 254)
                penColor = Color.FromArgb(255, red, green, blue)
                ' A row whose task id is not positive draws nothing.
                If taskID > 0 Then
                    If cc = 0 Then
                        If childTaskID > 0 Then
                            childFound = True
                            getChildCoOrd(childTaskID, True)
                            child1X = childSuccessX
                            child1Y = childSuccessY
                            linePen.Brush = Brushes.Blue
                            childLine = "success"
                        Else
                            childFound = False
                            childLine = ""
                        End If
                    Else
                        If failureChildID > 0 Then
                            childFound = True
                            getChildCoOrd(failureChildID, False)
                            child1X = childFailureX
                            child1Y = childFailureY
                            linePen.Brush = Brushes.Red
                            childLine = "failure"
                        Else
                            childFound = False
                            childLine = ""
                        End If
                    End If

                    ' Both tests are needed. child1X is 0 only when getChildCoOrd found no box,
                    ' because every box starts at X 5 or more.
                    If childFound And child1X > 0 Then
                        Dim tmpX1, tmpY1, tmpCX1, tmpCY1 As Integer

                        tmpX1 = 0
                        tmpY1 = 0
                        tmpCX1 = 0
                        tmpCY1 = 0

                        ' The child is in the same column.
                        If startX = child1X Then
                            If (startY) < child1Y Then
                                ' A child more than one row below gets a detour round the right of
                                ' the column. Example (success; bw, bh and vertGap 100; parent
                                ' (5,100), child (5,500)): 200 < 500, and tmpY1 = 17.6, stored as
                                ' 18. The route runs (65,200)-(65,218), right to (123,218), down
                                ' to (123,482), left to (65,482), then down into the child's top
                                ' at (65,500).
                                If (startY + (bh + vertGap)) < child1Y Then
                                    If childLine = "success" Then
                                        tmpY1 = vertGap * 0.17647058823529413
                                        tmpX = CInt(startX + (bw * 0.6))
                                        tmpY = startY + bh
                                        tmpCX = tmpX
                                        tmpCY = startY + bh + tmpY1
                                        tmpQX = tmpCX
                                        tmpQY = tmpCY
                                        tmpQCX = CInt(startX + bw + (bw * 0.17647058823529413))
                                        tmpQCY = tmpQY
                                        tmpVX = tmpQCX
                                        tmpVY = tmpQCY
                                        tmpVCX = tmpVX
                                        tmpVCY = child1Y - tmpY1
                                        tmpWX = tmpVCX
                                        tmpWY = tmpVCY
                                        tmpWCX = tmpX
                                        tmpWCY = tmpWY
                                        tmpZX = tmpWCX
                                        tmpZY = tmpWCY
                                        tmpZCX = tmpZX
                                        tmpZCY = child1Y
                                    Else
                                        ' Failure leaves at 80% of the width and uses larger
                                        ' offsets. In the same example it starts at X 85, drops
                                        ' 24, and runs down at X 129, outside the success track at
                                        ' 123.
                                        tmpY1 = vertGap * 0.23529411764705882
                                        tmpX = CInt(startX + (bw * 0.8))
                                        tmpY = startY + bh
                                        tmpCX = tmpX
                                        tmpCY = tmpY + tmpY1
                                        tmpQX = tmpCX
                                        tmpQY = tmpCY
                                        tmpQCX = CInt(startX + bw + (bw * 0.23529411764705882))
                                        tmpQCY = tmpQY
                                        tmpVX = tmpQCX
                                        tmpVY = tmpQCY
                                        tmpVCX = tmpVX
                                        tmpVCY = child1Y - tmpY1
                                        tmpWX = tmpVCX
                                        tmpWY = tmpVCY
                                        tmpWCX = tmpX
                                        tmpWCY = tmpWY
                                        tmpZX = tmpWCX
                                        tmpZY = tmpWCY
                                        tmpZCX = tmpX
                                        tmpZCY = child1Y
                                    End If

                                Else
                                    ' A child in the next row down gets one straight arrow from
                                    ' the parent's bottom edge to the child's top. Success leaves
                                    ' at 60% of the width, failure at 80%. Every later segment is
                                    ' zeroed, so only the first is drawn.
                                    If childLine = "success" Then
                                        tmpX = CInt(startX + (bw * 0.6))
                                        tmpY = startY + bh
                                        tmpCX = tmpX
                                        tmpCY = child1Y
                                    Else
                                        tmpX = CInt(startX + (bw * 0.8))
                                        tmpY = startY + bh
                                        tmpCX = tmpX
                                        tmpCY = child1Y
                                    End If
                                    tmpQY = 0
                                    tmpVY = 0
                                    tmpWY = 0
                                    tmpZY = 0
                                    tmpQX = 0
                                    tmpVX = 0
                                    tmpWX = 0
                                    tmpZX = 0
                                    tmpQCY = 0
                                    tmpVCY = 0
                                    tmpWCY = 0
                                    tmpZCY = 0
                                    tmpQCX = 0
                                    tmpVCX = 0
                                    tmpWCX = 0
                                    tmpZCX = 0
                                End If
                            Else
                                ' A child above gets the mirrored routes. They leave the parent's
                                ' top edge at 20% (success) or 40% (failure) of the width and end
                                ' on the child's bottom edge at child1Y + bh.
                                If startY > child1Y Then
                                    ' More than one row up takes the right-hand detour. Example
                                    ' (success, sizes 100, parent (5,500), child (5,100)): tmpY1 =
                                    ' 6. The route runs (25,500) up to (25,494), right to
                                    ' (111,494), up to (111,206), left to (25,206), then up into
                                    ' the child's bottom at (25,200).
                                    If (startY - (bh + vertGap)) > child1Y Then
                                        If childLine = "success" Then
                                            tmpY1 = vertGap * 0.058823529411764705
                                            tmpX = CInt(startX + (bw * 0.2))
                                            tmpY = startY
                                            tmpCX = tmpX
                                            tmpCY = tmpY - tmpY1
                                            tmpQX = tmpCX
                                            tmpQY = tmpCY
                                            tmpQCX = CInt(startX + bw + (bw * 0.058823529411764705))
                                            tmpQCY = tmpQY
                                            tmpVX = tmpQCX
                                            tmpVY = tmpQCY
                                            tmpVCX = tmpVX
                                            tmpVCY = child1Y + bh + tmpY1
                                            tmpWX = tmpVCX
                                            tmpWY = tmpVCY
                                            tmpWCX = tmpX
                                            tmpWCY = tmpWY
                                            tmpZX = tmpX
                                            tmpZY = tmpWCY
                                            tmpZCX = tmpZX
                                            tmpZCY = child1Y + bh
                                        Else
                                            tmpY1 = vertGap * 0.11764705882352941
                                            tmpX = CInt(startX + (bw * 0.4))
                                            tmpY = startY
                                            tmpCX = tmpX
                                            tmpCY = tmpY - tmpY1
                                            tmpQX = tmpCX
                                            tmpQY = tmpCY
                                            tmpQCX = CInt(startX + bw + (bw * 0.11764705882352941))
                                            tmpQCY = tmpQY
                                            tmpVX = tmpQCX
                                            tmpVY = tmpQCY
                                            tmpVCX = tmpVX
                                            tmpVCY = child1Y + bh + tmpY1
                                            tmpWX = tmpVCX
                                            tmpWY = tmpVCY
                                            tmpWCX = tmpX
                                            tmpWCY = tmpWY
                                            tmpZX = tmpX
                                            tmpZY = tmpWCY
                                            tmpZCX = tmpZX
                                            tmpZCY = child1Y + bh
                                        End If
                                    Else
                                        ' One row up gives a single straight arrow from the
                                        ' parent's top to the child's bottom.
                                        If childLine = "success" Then
                                            tmpX = CInt(startX + (bw / 5))
                                            tmpY = startY
                                            tmpCX = tmpX
                                            tmpCY = (child1Y + bh)
                                        Else
                                            tmpX = CInt(startX + (bw * 0.4))
                                            tmpY = startY
                                            tmpCX = tmpX
                                            tmpCY = (child1Y + bh)
                                        End If
                                        tmpQY = 0
                                        tmpVY = 0
                                        tmpWY = 0
                                        tmpZY = 0
                                        tmpQX = 0
                                        tmpVX = 0
                                        tmpWX = 0
                                        tmpZX = 0
                                        tmpQCY = 0
                                        tmpVCY = 0
                                        tmpWCY = 0
                                        tmpZCY = 0
                                        tmpQCX = 0
                                        tmpVCX = 0
                                        tmpWCX = 0
                                        tmpZCX = 0

                                    End If
                                End If
                            End If
                        Else
                            ' The child is to the left, so links leave the parent's left edge at
                            ' startX.
                            If startX > child1X Then
                                If startY = child1Y Then
                                    ' In the same row, when startX - 2 * bw is still right of
                                    ' child1X, the route goes over the row and comes down beside
                                    ' the child. Example (success, sizes 100, parent (405,100),
                                    ' child (5,100)): tmpY1 = 29. The route runs (405,125) left to
                                    ' (376,125), up to (376,71), left to (134,71), down to
                                    ' (134,125), then left into the child's right edge at
                                    ' (105,125).
                                    If (startX - (bw * 2)) > child1X Then
                                        If childLine = "success" Then
                                            tmpY1 = vertGap * 0.29411764705882354
                                            tmpX = startX
                                            tmpY = CInt(startY + (bh * 0.25))
                                            tmpCX = CInt(tmpX - (bw * 0.29411764705882354))
                                            tmpCY = tmpY
                                            tmpQX = tmpCX
                                            tmpQY = tmpCY
                                            tmpQCX = tmpQX
                                            tmpQCY = startY - tmpY1
                                            tmpVX = tmpQCX
                                            tmpVY = tmpQCY
                                            tmpVCX = CInt(child1X + bw + (bw * 0.29411764705882354))
                                            tmpVCY = child1Y - tmpY1
                                            tmpWX = tmpVCX
                                            tmpWY = tmpVCY
                                            tmpWCX = tmpWX
                                            tmpWCY = tmpY
                                            tmpZX = tmpWCX
                                            tmpZY = tmpWCY
                                            tmpZCX = child1X + bw
                                            tmpZCY = tmpZY
                                        Else
                                            ' Failure leaves lower on the edge, at a third of the
                                            ' height. Its route runs higher and wider than the
                                            ' success route.
                                            If childLine = "failure" Then
                                                tmpY1 = vertGap * 0.35294117647058826
                                                tmpX = startX
                                                tmpY = CInt(startY + (bh * 0.3333333333333333))
                                                tmpCX = CInt(tmpX - (bw * 0.35294117647058826))
                                                tmpCY = tmpY
                                                tmpQX = tmpCX
                                                tmpQY = tmpCY
                                                tmpQCX = tmpQX
                                                tmpQCY = startY - tmpY1
                                                tmpVX = tmpQCX
                                                tmpVY = tmpQCY
                                                tmpVCX = CInt(child1X + bw + (bw * 0.35294117647058826))
                                                tmpVCY = child1Y - tmpY1
                                                tmpWX = tmpVCX
                                                tmpWY = tmpVCY
                                                tmpWCX = tmpWX
                                                tmpWCY = tmpY
                                                tmpZX = tmpWCX
                                                tmpZY = tmpWCY
                                                tmpZCX = child1X + bw
                                                tmpZCY = tmpZY
                                            End If
                                        End If
                                    Else
                                        ' A neighbour in the same row gets one straight arrow from
                                        ' the parent's left edge to the child's right edge, at a
                                        ' quarter (success) or a third (failure) of the height.
                                        ' Example: parent at X 205, child at X 5, bw 100. 205 -
                                        ' 200 = 5 is not greater than 5, so the arrow runs
                                        ' (205,125) to (105,125).
                                        If childLine = "success" Then
                                            tmpX = startX
                                            tmpY = CInt(startY + (bh * 0.25))
                                            tmpCX = child1X + bw
                                            tmpCY = tmpY
                                        Else
                                            tmpX = startX
                                            tmpY = CInt(startY + (bh * 0.3333333333333333))
                                            tmpCX = child1X + bw
                                            tmpCY = tmpY
                                        End If
                                        tmpQY = 0
                                        tmpVY = 0
                                        tmpWY = 0
                                        tmpZY = 0
                                        tmpQX = 0
                                        tmpVX = 0
                                        tmpWX = 0
                                        tmpZX = 0
                                        tmpQCY = 0
                                        tmpVCY = 0
                                        tmpWCY = 0
                                        tmpZCY = 0
                                        tmpQCX = 0
                                        tmpVCX = 0
                                        tmpWCX = 0
                                        tmpZCX = 0

                                    End If
                                Else
                                    ' Left and above: the route leaves low on the left edge, goes
                                    ' left, up to just above the parent's row, left to a point
                                    ' inside the child's width, then up into its bottom edge. Z is
                                    ' zeroed, so W carries the arrow. Example (success, sizes 100,
                                    ' parent (405,300), child (5,100)): tmpY1 = 53. The route runs
                                    ' (405,358) to (352,358), up to (352,247), left to (58,247),
                                    ' then up to (58,200).
                                    If startY > child1Y Then
                                        If childLine = "success" Then
                                            tmpY1 = vertGap * 0.5294117647058824
                                            tmpX = startX
                                            tmpY = CInt(startY + (bh * 0.5833333333333334))
                                            tmpCX = CInt(tmpX - (bw * 0.5294117647058824))
                                            tmpCY = tmpY
                                            tmpQX = tmpCX
                                            tmpQY = tmpCY
                                            tmpQCX = tmpQX
                                            tmpQCY = startY - tmpY1
                                            tmpVX = tmpQCX
                                            tmpVY = tmpQCY
                                            tmpVCX = CInt(child1X + (bw * 0.5294117647058824))
                                            tmpVCY = tmpVY
                                            tmpWX = tmpVCX
                                            tmpWY = tmpVCY
                                            tmpWCX = tmpWX
                                            tmpWCY = child1Y + bh
                                        Else
                                            tmpY1 = vertGap * 0.5882352941176471
                                            tmpX = startX
                                            tmpY = CInt(startY + (bh * 0.6666666666666666))
                                            tmpCX = CInt(tmpX - (bw * 0.47058823529411764))
                                            tmpCY = tmpY
                                            tmpQX = tmpCX
                                            tmpQY = tmpCY
                                            tmpQCX = tmpQX
                                            tmpQCY = startY - tmpY1
                                            tmpVX = tmpQCX
                                            tmpVY = tmpQCY
                                            tmpVCX = CInt(child1X + (bw * 0.47058823529411764))
                                            tmpVCY = tmpVY
                                            tmpWX = tmpVCX
                                            tmpWY = tmpVCY
                                            tmpWCX = tmpWX
                                            tmpWCY = child1Y + bh
                                        End If
                                        tmpZX = 0
                                        tmpZY = 0
                                        tmpZCX = 0
                                        tmpZCY = 0
                                    Else
                                        ' Left and below: the same shape turned downward, leaving
                                        ' near the bottom of the left edge and ending on the
                                        ' child's top. Example (success, parent (405,100), child
                                        ' (5,300)): tmpY1 = 76. The route runs (405,192) to
                                        ' (329,192), down to (329,224), left to (81,224), then
                                        ' down to (81,300).
                                        If startY < child1Y Then
                                            If childLine = "success" Then
                                                tmpY1 = vertGap * 0.7647058823529411
                                                tmpX = startX
                                                tmpY = CInt(startY + (bh * 0.9166666666666666))
                                                tmpCX = CInt(tmpX - (bw * 0.7647058823529411))
                                                tmpCY = tmpY
                                                tmpQX = tmpCX
                                                tmpQY = tmpCY
                                                tmpQCX = tmpQX
                                                tmpQCY = child1Y - tmpY1
                                                tmpVX = tmpQCX
                                                tmpVY = tmpQCY
                                                tmpVCX = CInt(child1X + (bw * 0.7647058823529411))
                                                tmpVCY = tmpVY
                                                tmpWX = tmpVCX
                                                tmpWY = tmpVCY
                                                tmpWCX = tmpVCX
                                                tmpWCY = child1Y
                                            Else
                                                tmpY1 = vertGap * 0.8235294117647058
                                                tmpX = startX
                                                tmpY = CInt(startY + (bh * 1.0))
                                                tmpCX = CInt(tmpX - (bw * 0.8235294117647058))
                                                tmpCY = tmpY
                                                tmpQX = tmpCX
                                                tmpQY = tmpCY
                                                tmpQCX = tmpQX
                                                tmpQCY = child1Y - tmpY1
                                                tmpVX = tmpQCX
                                                tmpVY = tmpQCY
                                                tmpVCX = CInt(child1X + (bw * 0.8235294117647058))
                                                tmpVCY = tmpVY
                                                tmpWX = tmpVCX
                                                tmpWY = tmpVCY
                                                tmpWCX = tmpVCX
                                                tmpWCY = child1Y
                                            End If
                                            tmpZX = 0
                                            tmpZY = 0
                                            tmpZCX = 0
                                            tmpZCY = 0
                                        End If
                                    End If
                                End If
                            Else
                                ' The child is to the right, so links leave the parent's right
                                ' edge at startX + bw.
                                If startX < child1X Then
                                    If startY = child1Y Then
                                        ' In the same row with startX + 2 * bw still left of
                                        ' child1X, the route passes below the row. Example
                                        ' (success, sizes 100, parent (5,100), child (405,100)):
                                        ' tmpY1 = 41. The route runs (105,108) right to (146,108),
                                        ' down to (146,249), right to (364,249), up to (364,108),
                                        ' then right into the child's left edge at (405,108).
                                        If (startX + (bw * 2)) < child1X Then
                                            If childLine = "success" Then
                                                tmpY1 = vertGap * 0.4117647058823529
                                                tmpX = startX + bw
                                                tmpY = CInt(startY + (bh * 0.08333333333333333))
                                                tmpCX = CInt(tmpX + (bw * 0.4117647058823529))
                                                tmpCY = tmpY
                                                tmpQX = tmpCX
                                                tmpQY = tmpCY
                                                tmpQCX = tmpQX
                                                tmpQCY = tmpQY + bh + tmpY1
                                                tmpVX = tmpQCX
                                                tmpVY = tmpQCY
                                                tmpVCX = CInt(child1X - (bw * 0.4117647058823529))
                                                tmpVCY = tmpVY
                                                tmpWX = tmpVCX
                                                tmpWY = tmpVCY
                                                tmpWCX = CInt(child1X - (bw * 0.4117647058823529))
                                                tmpWCY = tmpY
                                                tmpZX = tmpWCX
                                                tmpZY = tmpWCY
                                                tmpZCX = child1X
                                                tmpZCY = tmpZY
                                            Else
                                                ' Failure leaves lower on the edge and runs wider
                                                ' and deeper than the success route.
                                                If childLine = "failure" Then
                                                    tmpY1 = vertGap * 0.47058823529411764
                                                    tmpX = startX + bw
                                                    tmpY = CInt(startY + (bh * 0.16666666666666666))
                                                    tmpCX = CInt(tmpX + (bw * 0.47058823529411764))
                                                    tmpCY = tmpY
                                                    tmpQX = tmpCX
                                                    tmpQY = tmpCY
                                                    tmpQCX = tmpQX
                                                    tmpQCY = tmpQY + bh + tmpY1
                                                    tmpVX = tmpQCX
                                                    tmpVY = tmpQCY
                                                    tmpVCX = CInt(child1X - (bw * 0.47058823529411764))
                                                    tmpVCY = tmpVY
                                                    tmpWX = tmpVCX
                                                    tmpWY = tmpVCY
                                                    tmpWCX = CInt(child1X - (bw * 0.47058823529411764))
                                                    tmpWCY = tmpY
                                                    tmpZX = tmpWCX
                                                    tmpZY = tmpWCY
                                                    tmpZCX = child1X
                                                    tmpZCY = tmpZY
                                                End If
                                            End If
                                        Else
                                            ' A neighbour to the right in the same row gets one
                                            ' straight arrow from the parent's right edge to the
                                            ' child's left edge.
                                            If childLine = "success" Then
                                                tmpX = startX + bw
                                                tmpY = CInt(startY + (bh * 0.08333333333333333))
                                                tmpCX = child1X
                                                tmpCY = tmpY
                                            Else
                                                tmpX = startX + bw
                                                tmpY = CInt(startY + (bh * 0.16666666666666666))
                                                tmpCX = child1X
                                                tmpCY = tmpY
                                            End If
                                            tmpQY = 0
                                            tmpVY = 0
                                            tmpWY = 0
                                            tmpZY = 0
                                            tmpQX = 0
                                            tmpVX = 0
                                            tmpWX = 0
                                            tmpZX = 0
                                            tmpQCY = 0
                                            tmpVCY = 0
                                            tmpWCY = 0
                                            tmpZCY = 0
                                            tmpQCX = 0
                                            tmpVCX = 0
                                            tmpWCX = 0
                                            tmpZCX = 0

                                        End If
                                    Else
                                        ' Right and above: the route leaves the right edge at
                                        ' about 42% (success) or 50% (failure) of the height.
                                        If startY > child1Y Then
                                            If childLine = "success" Then
                                                tmpY1 = vertGap * 0.6470588235294118
                                                ' A child further than two box widths away gets five
                                                ' segments: right, up by tmpY1, right to a point bh
                                                ' times the fraction short of the child, vertically
                                                ' to the child's level, then right into its left
                                                ' edge. Example (success, sizes 100, parent (5,300),
                                                ' child (405,100)): tmpY1 = 65. The route runs
                                                ' (105,342) to (170,342), up to (170,277), right to
                                                ' (340,277), up to (340,165), then right to
                                                ' (405,165).
                                                If (startX + (2 * bw)) < child1X Then
                                                    tmpX = startX + bw
                                                    tmpY = CInt(startY + (bh * 0.4166666666666667))
                                                    tmpCX = CInt(tmpX + (bw * 0.6470588235294118))
                                                    tmpCY = tmpY
                                                    tmpQX = tmpCX
                                                    tmpQY = tmpCY
                                                    tmpQCX = tmpQX
                                                    tmpQCY = tmpQY - tmpY1
                                                    tmpVX = tmpQCX
                                                    tmpVY = tmpQCY
                                                    tmpVCX = CInt(child1X - (bh * 0.6470588235294118))
                                                    tmpVCY = tmpVY
                                                    tmpWX = tmpVCX
                                                    tmpWY = tmpVCY
                                                    tmpWCX = tmpWX
                                                    tmpWCY = CInt(child1Y + (bh * 0.6470588235294118))
                                                    tmpZX = tmpWCX
                                                    tmpZY = tmpWCY
                                                    tmpZCX = child1X
                                                    tmpZCY = tmpZY
                                                Else
                                                    ' A closer child gets three segments: a short step
                                                    ' right, a vertical run to near the child's top, and
                                                    ' a move right into its left edge. W and Z are
                                                    ' zeroed, so V carries the arrow. Example: parent
                                                    ' (5,300), child (205,100) gives (105,342) to
                                                    ' (119,342), up to (119,111), then right to
                                                    ' (205,111).
                                                    tmpX = startX + bw
                                                    tmpY = CInt(startY + (bh * 0.4166666666666667))
                                                    tmpCX = CInt(tmpX + (bw * 0.14285714285714285))
                                                    tmpCY = tmpY
                                                    tmpQX = tmpCX
                                                    tmpQY = tmpCY
                                                    tmpQCX = tmpQX
                                                    tmpQCY = CInt(child1Y + (bh * 0.1111111111111111))
                                                    tmpVX = tmpQCX
                                                    tmpVY = tmpQCY
                                                    tmpVCX = child1X
                                                    tmpVCY = tmpVY
                                                    tmpWX = 0
                                                    tmpWY = 0
                                                    tmpWCX = 0
                                                    tmpWCY = 0
                                                    tmpZX = 0
                                                    tmpZY = 0
                                                    tmpZCX = 0
                                                    tmpZCY = 0
                                                End If
                                            Else
                                                ' Failure leaves at half the height, steps further
                                                ' right, and meets the child lower than the success
                                                ' route does.
                                                tmpY1 = vertGap * 0.7058823529411765
                                                If (startX + (2 * bw)) < child1X Then
                                                    tmpX = startX + bw
                                                    tmpY = CInt(startY + (bh * 0.5))
                                                    tmpCX = CInt(tmpX + (bw * 0.2857142857142857))
                                                    tmpCY = tmpY
                                                    tmpQX = tmpCX
                                                    tmpQY = tmpCY
                                                    tmpQCX = tmpQX
                                                    tmpQCY = tmpQY - tmpY1
                                                    tmpVX = tmpQCX
                                                    tmpVY = tmpQCY
                                                    tmpVCX = CInt(child1X - (bh * 0.2857142857142857))
                                                    tmpVCY = tmpVY
                                                    tmpWX = tmpVCX
                                                    tmpWY = tmpVCY
                                                    tmpWCX = tmpWX
                                                    tmpWCY = CInt(child1Y + (bh * 0.2857142857142857))
                                                    tmpZX = tmpWCX
                                                    tmpZY = tmpWCY
                                                    tmpZCX = child1X
                                                    tmpZCY = tmpZY
                                                Else
                                                    tmpX = startX + bw
                                                    tmpY = CInt(startY + (bh * 0.5))
                                                    tmpCX = CInt(tmpX + (bw * 0.2857142857142857))
                                                    tmpCY = tmpY
                                                    tmpQX = tmpCX
                                                    tmpQY = tmpCY
                                                    tmpQCX = tmpQX
                                                    tmpQCY = CInt(child1Y + (bh * 0.2222222222222222))
                                                    tmpVX = tmpQCX
                                                    tmpVY = tmpQCY
                                                    tmpVCX = child1X
                                                    tmpVCY = tmpVY
                                                    tmpWX = 0
                                                    tmpWY = 0
                                                    tmpWCX = 0
                                                    tmpWCY = 0
                                                    tmpZX = 0
                                                    tmpZY = 0
                                                    tmpZCX = 0
                                                    tmpZCY = 0
                                                End If
                                            End If

                                        Else
                                            ' Right and below: the same shapes turned downward.
                                            ' They leave at 75% (success) or about 83% (failure)
                                            ' of the height and meet the child's left edge at
                                            ' about 71% or 86% of its height.
                                            If startY < child1Y Then
                                                If childLine = "success" Then
                                                    tmpY1 = vertGap * 0.8823529411764706
                                                    If (startX + (2 * bw)) < child1X Then
                                                        tmpX = startX + bw
                                                        tmpY = CInt(startY + (bh * 0.75))
                                                        tmpCX = CInt(tmpX + (bw * 0.7142857142857143))
                                                        tmpCY = tmpY
                                                        tmpQX = tmpCX
                                                        tmpQY = tmpCY
                                                        tmpQCX = tmpQX
                                                        tmpQCY = tmpQY + tmpY1
                                                        tmpVX = tmpQCX
                                                        tmpVY = tmpQCY
                                                        tmpVCX = CInt(child1X - (bw * 0.7142857142857143))
                                                        tmpVCY = tmpVY
                                                        tmpWX = tmpVCX
                                                        tmpWY = tmpVCY
                                                        tmpWCX = tmpWX
                                                        tmpWCY = CInt(child1Y + (bh * 0.7142857142857143))
                                                        tmpZX = tmpWCX
                                                        tmpZY = tmpWCY
                                                        tmpZCX = child1X
                                                        tmpZCY = tmpZY
                                                    Else
                                                        ' A close child below gets a step right, a run down
                                                        ' to the entry height, and a move right into the
                                                        ' left edge.
                                                        tmpX = startX + bw
                                                        tmpY = CInt(startY + (bh * 0.75))
                                                        tmpCX = CInt(tmpX + (bw * 0.7142857142857143))
                                                        tmpCY = tmpY
                                                        tmpQX = tmpCX
                                                        tmpQY = tmpCY
                                                        tmpQCX = tmpQX
                                                        tmpQCY = CInt(child1Y + (bh * 0.7142857142857143))
                                                        tmpVX = tmpQCX
                                                        tmpVY = tmpQCY
                                                        tmpVCX = child1X
                                                        tmpVCY = CInt(child1Y + (bh * 0.7142857142857143))
                                                        tmpWX = 0
                                                        tmpWY = 0
                                                        tmpWCX = 0
                                                        tmpWCY = 0
                                                        tmpZX = 0
                                                        tmpZY = 0
                                                        tmpZCX = 0
                                                        tmpZCY = 0
                                                    End If
                                                Else
                                                    tmpY1 = vertGap * 0.9411764705882353
                                                    If (startX + (2 * bw)) < child1X Then
                                                        tmpX = startX + bw
                                                        tmpY = CInt(startY + (bh * 0.8333333333333334))
                                                        tmpCX = CInt(tmpX + (bw * 0.8571428571428571))
                                                        tmpCY = tmpY
                                                        tmpQX = tmpCX
                                                        tmpQY = tmpCY
                                                        tmpQCX = tmpQX
                                                        tmpQCY = tmpQY + tmpY1
                                                        tmpVX = tmpQCX
                                                        tmpVY = tmpQCY
                                                        tmpVCX = CInt(child1X - (bw * 0.8571428571428571))
                                                        tmpVCY = tmpVY
                                                        tmpWX = tmpVCX
                                                        tmpWY = tmpVCY
                                                        tmpWCX = tmpWX
                                                        tmpWCY = CInt(child1Y + (bh * 0.8571428571428571))
                                                        tmpZX = tmpWCX
                                                        tmpZY = tmpWCY
                                                        tmpZCX = child1X
                                                        tmpZCY = tmpZY
                                                    Else
                                                        tmpX = startX + bw
                                                        tmpY = CInt(startY + (bh * 0.8333333333333334))
                                                        tmpCX = CInt(tmpX + (bw * 0.8571428571428571))
                                                        tmpCY = tmpY
                                                        tmpQX = tmpCX
                                                        tmpQY = tmpCY
                                                        tmpQCX = tmpQX
                                                        tmpQCY = CInt(child1Y + (bh * 0.8571428571428571))
                                                        tmpVX = tmpQCX
                                                        tmpVY = tmpQCY
                                                        tmpVCX = child1X
                                                        tmpVCY = CInt(child1Y + (bh * 0.8571428571428571))
                                                        tmpWX = 0
                                                        tmpWY = 0
                                                        tmpWCX = 0
                                                        tmpWCY = 0
                                                        tmpZX = 0
                                                        tmpZY = 0
                                                        tmpZCX = 0
                                                        tmpZCY = 0
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' Pen rule for every segment: one followed by another is drawn 2 pixels
                        ' wide with no cap; the last segment of a route is 3 wide with an arrow
                        ' head. The first segment checks Q, V checks W, W checks Z, and Z always
                        ' ends the route.
                        If tmpQX > 0 Then
                            linePen.Width = 2
                            linePen.EndCap = Drawing2D.LineCap.NoAnchor
                        Else
                            linePen.Width = 3
                            linePen.EndCap = Drawing2D.LineCap.ArrowAnchor
                        End If

                        ' Each drawn segment raises arSize. arLinesDrawn is re-dimensioned to
                        ' arSize + 1 rows before the segment's end points go into row arSize - 1.
                        arSize += 1
                        ReDim arLinesDrawn(arSize, 4)
                        arLinesDrawn(arSize - 1, 0) = tmpX
                        arLinesDrawn(arSize - 1, 1) = tmpY
                        arLinesDrawn(arSize - 1, 2) = tmpCX
                        arLinesDrawn(arSize - 1, 3) = tmpCY

                        Dim Q1, Q2, Q3, Q4 As Point
                        Q1 = New Point
                        Q2 = New Point
                        Q3 = New Point
                        Q4 = New Point
                        Q1.X = tmpX
                        Q1.Y = tmpY
                        Q2.X = tmpX + 5
                        Q2.Y = tmpY + 5
                        Q3.X = tmpCX
                        Q3.Y = tmpCY
                        Q4.X = tmpCX + 5
                        Q4.Y = tmpCY + 5

                        ' The first segment of a found link is always drawn. Later segments are
                        ' drawn only when their start X is above 0.
                        pnlFlow.CreateGraphics.DrawLine(linePen, tmpX, tmpY, tmpCX, tmpCY)
                        If tmpQX > 0 Then
                            arSize += 1
                            ReDim arLinesDrawn(arSize, 4)
                            arLinesDrawn(arSize - 1, 0) = tmpQX
                            arLinesDrawn(arSize - 1, 1) = tmpQY
                            arLinesDrawn(arSize - 1, 2) = tmpQCX
                            arLinesDrawn(arSize - 1, 3) = tmpQCY

                            Q1.X = tmpQX
                            Q1.Y = tmpQY
                            Q2.X = tmpQX + 5
                            Q2.Y = tmpQY + 5
                            Q3.X = tmpQCX
                            Q3.Y = tmpQCY
                            Q4.X = tmpQCX + 5
                            Q4.Y = tmpQCY + 5

                            pnlFlow.CreateGraphics.DrawLine(linePen, tmpQX, tmpQY, tmpQCX, tmpQCY)
                        End If

                        If tmpVX > 0 Then
                            arSize += 1
                            ReDim arLinesDrawn(arSize, 4)
                            arLinesDrawn(arSize - 1, 0) = tmpVX
                            arLinesDrawn(arSize - 1, 1) = tmpVY
                            arLinesDrawn(arSize - 1, 2) = tmpVCX
                            arLinesDrawn(arSize - 1, 3) = tmpVCY

                            ' V is the last segment when W is absent.
                            If tmpWX > 0 Then
                                linePen.Width = 2
                                linePen.EndCap = Drawing2D.LineCap.NoAnchor
                            Else
                                linePen.Width = 3
                                linePen.EndCap = Drawing2D.LineCap.ArrowAnchor
                            End If

                            Q1.X = tmpVX
                            Q1.Y = tmpVY
                            Q2.X = tmpVX + 5
                            Q2.Y = tmpVY + 5
                            Q3.X = tmpVCX
                            Q3.Y = tmpVCY
                            Q4.X = tmpVCX + 5
                            Q4.Y = tmpVCY + 5

                            pnlFlow.CreateGraphics.DrawLine(linePen, tmpVX, tmpVY, tmpVCX, tmpVCY)
                        End If

                        If tmpWX > 0 Then
                            arSize += 1
                            ReDim arLinesDrawn(arSize, 4)
                            arLinesDrawn(arSize - 1, 0) = tmpWX
                            arLinesDrawn(arSize - 1, 1) = tmpWY
                            arLinesDrawn(arSize - 1, 2) = tmpWCX
                            arLinesDrawn(arSize - 1, 3) = tmpWCY

                            If tmpZX > 0 Then
                                linePen.Width = 2
                                linePen.EndCap = Drawing2D.LineCap.NoAnchor
                            Else
                                linePen.Width = 3
                                linePen.EndCap = Drawing2D.LineCap.ArrowAnchor
                            End If

                            Q1.X = tmpWX
                            Q1.Y = tmpWY
                            Q2.X = tmpWX + 5
                            Q2.Y = tmpWY + 5
                            Q3.X = tmpWCX
                            Q3.Y = tmpWCY
                            Q4.X = tmpWCX + 5
                            Q4.Y = tmpWCY + 5

                            pnlFlow.CreateGraphics.DrawLine(linePen, tmpWX, tmpWY, tmpWCX, tmpWCY)
                        End If

                        ' Z, when present, always ends the route, so it always gets the arrow.
                        If tmpZX > 0 Then
                            arSize += 1
                            ReDim arLinesDrawn(arSize, 4)
                            arLinesDrawn(arSize - 1, 0) = tmpZX
                            arLinesDrawn(arSize - 1, 1) = tmpZY
                            arLinesDrawn(arSize - 1, 2) = tmpZCX
                            arLinesDrawn(arSize - 1, 3) = tmpZCY

                            linePen.Width = 3
                            linePen.EndCap = Drawing2D.LineCap.ArrowAnchor

                            Q1.X = tmpZX
                            Q1.Y = tmpZY
                            Q2.X = tmpZX + 5
                            Q2.Y = tmpZY + 5
                            Q3.X = tmpZCX
                            Q3.Y = tmpZCY
                            Q4.X = tmpZCX + 5
                            Q4.Y = tmpZCY + 5

                            pnlFlow.CreateGraphics.DrawLine(linePen, tmpZX, tmpZY, tmpZCX, tmpZCY)

                        End If
                    End If
                End If
            Next

        Next

    End Sub


    Public Sub displayLineArray(ByVal arSize As Integer)
        Dim recCount As Integer = 0
        For recCount = 0 To arSize - 1
        Next
    End Sub

    ''' <summary>
    ''' Copies the form's current pixels into a new bitmap with BitBlt, saves it as Flow.bmp under
    ''' cnstFILEPATH, and returns it. With with_decoration, the whole window including frame and
    ''' title bar is copied at the form's size. Without it, the client area is copied at the panel
    ''' size w by h that getTasks set.
    ''' </summary>
    Public Function GetFormImage(ByVal frm As Form, _
        Optional ByVal with_decoration As Boolean = True) As Bitmap

        Dim gr As Graphics = frm.CreateGraphics()

        '获取窗口大小
        Dim wid As Integer
        Dim hgt As Integer
        If with_decoration Then
            wid = frm.Width
            hgt = frm.Height
        Else
            wid = w
            hgt = h
        End If

        ' 创建该窗口大小的位图
        Dim bm As New Bitmap(wid, hgt, gr)
        ' Drawing into the bitmap goes through a device-context handle from GetHdc. That handle is
        ' released right after the copy, before the bitmap is saved.
        Dim bm_gr As Graphics = Graphics.FromImage(bm)
        ' 获取屏幕设备表面的句柄
        Dim bm_dc As IntPtr = bm_gr.GetHdc()

        '获取该窗口的设备描述表
        Dim src_dc As IntPtr
        ' The window DC includes the frame; the form's own Graphics DC covers only the client
        ' area.
        If with_decoration Then
            src_dc = GetWindowDC(frm.Handle)
        Else
            src_dc = gr.GetHdc()
        End If

        ' 拷贝窗口位图到设备表面
        BitBlt(bm_dc, 0, 0, wid, hgt, src_dc, 0, 0, SRCCOPY)

        ' Both handles taken through GetHdc are released here, once the copy is done.
        bm_gr.ReleaseHdc(bm_dc)
        If Not with_decoration Then
            gr.ReleaseHdc(src_dc)
        End If

        ' Each capture overwrites the previous file of the same name.
        bm.Save(cnstFILEPATH + "\Flow.bmp")

        Return bm
    End Function

    ''' <summary>
    ''' A new document is created for each print; its PrintPage event is handled below.
    ''' </summary>
    Private WithEvents m_PrintDocument As System.Drawing.Printing.PrintDocument
    'start printing
    Public Sub PrintForm(ByVal frm As Form, Optional ByVal with_decoration As Boolean = True)
        ' The capture is taken first, because Print raises the PrintPage handler, which draws
        ' m_PrintBitmap onto a single landscape page.
        m_PrintBitmap = GetFormImage(frm)
        m_PrintDocument = New System.Drawing.Printing.PrintDocument()
        m_PrintDocument.DefaultPageSettings.Landscape = True
        m_PrintDocument.Print()
    End Sub

    'draw image which we have in our memory, 
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        'get center of print area
        Dim printAreaCenterX As Integer = e.MarginBounds.X + e.MarginBounds.Width \ 2
        Dim printAreaCenterY As Integer = e.MarginBounds.Y + e.MarginBounds.Height \ 2
        ' DpiX / 25.4 is screen pixels per millimetre, so these are 297 by 210 millimetres in
        ' screen pixels. At 96 dpi, 3.78 * 297 = 1122.5 and 3.78 * 210 = 793.7, stored as 1123 and
        ' 794.
        printWidth = Me.CreateGraphics().DpiX / 25.4 * 297
        printHeight = Me.CreateGraphics().DpiY / 25.4 * 210
        ' The capture is stretched to that size from the page's top-left corner, not the margin
        ' bounds, and only one page is printed.
        e.Graphics.DrawImage(m_PrintBitmap, 0, 0, printWidth, printHeight)
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' The action depends on the mode getTasks set. A print-layout chart prints itself. A
    ''' scrollable chart of ten or more tasks is rebuilt, fitted to the window, in a new copy placed
    ''' in frmTask's second tab. A chart of up to nine tasks switches to print mode and clicks
    ''' again. Exceptions are swallowed, and the cursor is restored either way.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Cursor.Current = Cursors.WaitCursor
        Try


            If printRequest Then
                Me.PrintForm(Me, True)
            ElseIf numFound > 9 Then
                ' The copy gets every field getTasks reads before getTasks runs. printRequest is
                ' on, so the copy uses the fit-to-window layout with width-based wrapping.
                Dim myForm As New frmCRMFlowChart()
                ' Clearing first leaves only the newest scaled chart on that tab.
                frmTask.XtraTabPage2.Controls.Clear()
                myForm.myDad = myDad
                myForm.TopLevel = False
                myForm.Visible = True
                myForm.printRequest = True
                myForm.frmWidth = frmWidth
                myForm.frmHeight = frmHeight
                myForm.Dock = DockStyle.Fill
                myForm.BringToFront()
                myForm.taskType = taskType
                myForm.cbTextSize.Enabled = True
                myForm.textSize = textSize
                myForm.getTasks()
                frmTask.XtraTabPage2.Controls.Add(myForm)
            Else
                ' Setting printRequest before PerformClick sends the second click down the print
                ' branch, so it does not repeat. The flag stays set afterwards, so later size
                ' changes in cbTextSize rebuild this chart.
                printRequest = True
                btnSave.PerformClick()
            End If
        Catch ex As Exception

        End Try
        Cursor.Current = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Sizes the chart area from the primary screen, less myMum's ribbon height and myDad's nbcMain
    ''' width, less 25 pixels each. Example: a 1920 by 1080 screen with a 155-pixel ribbon and a
    ''' 295-pixel nbcMain gives frmHeight 900 and frmWidth 1600. myDad must be set before the form
    ''' loads.
    ''' </summary>
    Private Sub frmCRMFlowChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        frmHeight = Screen.PrimaryScreen.Bounds.Height - myMum.RibSysMenu.Height - 25
        frmWidth = Screen.PrimaryScreen.Bounds.Width - myDad.nbcMain.Width - 25

    End Sub

    ''' <summary>
    ''' Hover handler for every control. It passes the form name, the control's name and its text to
    ''' ShowHelp. sender is late-bound, so Text and Name are resolved at run time, and a missing
    ''' Text becomes Help.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myCntrl As String
        Try
            myCntrl = sender.text
        Catch ex As Exception
            myCntrl = "Help"
        End Try
        ' Empty text also falls back to Help, so ShowHelp always receives a non-empty caption.
        If myCntrl = "" Then
            myCntrl = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, myCntrl, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, attaching DoHelp to each control's MouseHover after
    ''' handling its children. Only controls present when the walk runs get the handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each Cont As Control In ParentCont.Controls
            If Cont.Controls.Count > 0 Then
                ItterateControls(Cont)
            End If
            ' A control whose handler cannot be attached is skipped instead of stopping the walk.
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Second handler on the same Load event as frmCRMFlowChart_Load.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Enter applies a typed size. Above 15, a warning is shown. Below 15 and different from the
    ''' current size, and only in print layout, the chart is rebuilt as a new nested form that
    ''' replaces all of this form's controls. Exactly 15 does nothing, and so does text that is
    ''' empty or not a number.
    ''' </summary>
    Private Sub cbTextSize_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbTextSize.KeyDown
        ' KeyDown still sees Enter even though the KeyPress filter below marks it handled, because
        ' KeyDown is raised first. IsNumeric guards the CSng conversions that follow.
        If e.KeyCode = System.Windows.Forms.Keys.Enter And IsNumeric(cbTextSize.Text) Then
            If CSng(cbTextSize.Text) > 15 Then
                cMsgBoxOK("OK", "The font size you've entered is too big please reduce it to below 15.", "Font Size Too Big", True, True)
            Else
                If CSng(cbTextSize.Text) < 15 And textSize <> CSng(cbTextSize.Text) And printRequest Then
                    Cursor.Current = Cursors.WaitCursor
                    ' The size is stored here first so the new copy receives it. The text is
                    ' converted to Single on assignment.
                    textSize = cbTextSize.Text
                    ' The copy gets every field getTasks reads before its own getTasks call builds
                    ' the chart.
                    Dim myForm As New frmCRMFlowChart()
                    myForm.myDad = myDad
                    myForm.TopLevel = False
                    myForm.Visible = True
                    myForm.printRequest = printRequest
                    myForm.frmWidth = frmWidth
                    myForm.frmHeight = frmHeight
                    myForm.Dock = DockStyle.Fill
                    myForm.BringToFront()
                    myForm.taskType = taskType
                    myForm.textSize = textSize
                    myForm.cbTextSize.Enabled = True
                    myForm.getTasks()
                    ' Clearing removes all of this form's own controls, cbTextSize and pnlFlow
                    ' included. This instance becomes a shell around the copy, and later size
                    ' changes go through the copy's cbTextSize.
                    Me.Controls.Clear()
                    Me.Controls.Add(myForm)
                    Cursor.Current = Cursors.Arrow
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only digits and Backspace get into the box, so typed sizes are whole numbers. Every other
    ''' key is marked handled and dropped.
    ''' </summary>
    Private Sub cbTextSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbTextSize.KeyPress
        If Char.IsNumber(e.KeyChar) Then
            ' if it is a number: it goes through
            Exit Sub
        End If
        If e.KeyChar = Chr(System.Windows.Forms.Keys.Back) Then
            ' if it is a backspace: it goes through
            Exit Sub
        End If

        ' Enter is dropped here too, but KeyDown has already acted on it.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Applies the same rules as the Enter handler when a size is picked from the list.
    ''' </summary>
    Private Sub cbTextSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTextSize.SelectedIndexChanged
        If Not IsNumeric(cbTextSize.Text) Then Exit Sub
        If CSng(cbTextSize.Text) > 15 Then
            cMsgBoxOK("OK", "The font size you've entered is too big please reduce it to below 15.", "Font Size Too Big", True, True)
        Else
            ' getTasks on the new copy writes textSize back into that copy's cbTextSize. If that
            ' raises this event there, the size already equals textSize, so nothing is rebuilt
            ' again.
            If CSng(cbTextSize.Text) < 15 And textSize <> CSng(cbTextSize.Text) And printRequest Then
                Cursor.Current = Cursors.WaitCursor
                textSize = cbTextSize.Text
                Dim myForm As New frmCRMFlowChart()
                myForm.myDad = myDad
                myForm.TopLevel = False
                myForm.Visible = True
                myForm.printRequest = printRequest
                myForm.frmWidth = frmWidth
                myForm.frmHeight = frmHeight
                myForm.Dock = DockStyle.Fill
                myForm.BringToFront()
                myForm.taskType = taskType
                myForm.textSize = textSize
                myForm.cbTextSize.Enabled = True
                myForm.getTasks()
                Me.Controls.Clear()
                Me.Controls.Add(myForm)
                Cursor.Current = Cursors.Arrow
            End If
        End If
    End Sub

End Class
