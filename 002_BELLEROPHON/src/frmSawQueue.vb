' Shows one saw's cutting queue for a chosen day and prints part labels. The day is kept as a
' DateTime in lbDate.Tag; FormStart, the back and forward buttons, the date label and the timer
' all set or keep that date and call RefreshCutList. RefreshCutList reads s3SAWLIST into lvCutList
' (parts still to do) and lvDone (finished parts), then CalcRemain totals both lists. The
' print-page handler reads the public fields iStockSYSCODE, lproductCode, lCodeColour and myQTY,
' so they must be set before a page is printed; it also calls GetRouting. mydad must be assigned
' before any of this, because every query runs on its connections.
Imports ADODB
Imports DevExpress.XtraBars
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTab
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraTreeList.ViewInfo
Imports System.ComponentModel
Imports System.Data.OleDb
Imports IDAutomation.Windows.Forms.LinearBarCode


Public Class frmSawQueue

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call    
    End Sub

    ''' <summary>
    ''' Owning form that supplies both database connections: the ADODB myConnection for the
    ''' recordsets and myOleConnection for ReturnColourSpecific.
    ''' </summary>
    Public mydad As frmBellerophon
    ''' <summary>
    ''' Added once for each taped edge to the displayed sizes, so a panel taped on both long sides
    ''' shows 6 more than its raw size.
    ''' </summary>
    Dim cnstEdgeTapeThickness As Int16 = 3
    ''' <summary>
    ''' Only s3SAWLIST rows whose SAW equals this number are listed.
    ''' </summary>
    Public Saw As Integer
    ''' <summary>
    ''' These four fields are read only by the print handler: the code and quantity make the heading
    ''' "code   X qty", and the colour text is the third bold line.
    ''' </summary>
    Public lCodeColour As String = ""
    Public lproductCode As String = ""
    Public iStockSYSCODE As Long
    Public myQTY As String = "0"

    ''' <summary>
    ''' Rebuilds both lists from scratch on every call. Any exception while reading rows stops the
    ''' fill where it is and is swallowed, leaving the lists partly filled; the totals are still
    ''' recalculated afterwards.
    ''' </summary>
    Public Sub RefreshCutList()
        Dim mySQL As String
        Dim myQuery As New ADODB.Recordset
        Try
            lvCutList.Items.Clear()
            lvDone.Items.Clear()
            mySQL = ""
            ' Rows with no CUTDATE match every date, so unscheduled parts show up whichever day is
            ' chosen. The filter date is written as yyyyMMdd from the DateTime in lbDate.Tag,
            ' while the label shows dd/MM/yyyy. Rows sort by batch sequence, then material, then
            ' colour, then largest X, Y and Z first.
            mySQL = "SELECT s3SAWLIST.MISSING,s3SAWLIST.SYSID as mSYSID,s3SAWLIST.CUTstatus,s3COLOURS.cCOLOR,s3COLOURS.cDESCRIPTION, s3STOCKDESCRIPTION.sOURCODE,s3STOCKDESCRIPTION.sSTOCKID, s3MATERIALTYPE.sDESCRIPTION, s3SAWLIST.QTY AS QTY, s3STOCKSTRUCTURE.sX,  s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ,s3STOCKSTRUCTURE.sEDGE1,s3STOCKSTRUCTURE.sEDGE2,s3STOCKSTRUCTURE.sEDGE3,s3STOCKSTRUCTURE.sEDGE4, s3SAWLIST.BATCHNO,s3SAWLIST.BATCHSEQ FROM s3COLOURS RIGHT OUTER JOIN s3SAWLIST ON s3COLOURS.SYSID = s3SAWLIST.COLOUR LEFT OUTER JOIN s3STOCKSTRUCTURE INNER JOIN s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID ON s3SAWLIST.PART = s3STOCKDESCRIPTION.sSTOCKID WHERE ((s3SAWLIST.CUTDATE='" & Format(lbDate.Tag, "yyyyMMdd") & "')OR (s3SAWLIST.CUTDATE is null)) AND  s3SAWLIST.SAW=" & Saw.ToString & " order by s3SAWLIST.BATCHSEQ,s3materialtype.sysid ,s3COLOURS.SYSID, s3STOCKSTRUCTURE.sX DESC, s3STOCKSTRUCTURE.sY DESC , s3STOCKSTRUCTURE.sZ DESC"
            myQuery.Open(mySQL, mydad.myConnection)
            myQuery.MoveFirst()
            While Not myQuery.EOF
                Dim mylist As New System.Windows.Forms.ListViewItem
                Dim xLen As Int16 = 0
                Dim yLen As Int16 = 0
                ' sX and sY must fit in Int16, because CShort throws above 32767 and that ends the
                ' fill for the rows after it. A part with no structure row (null sizes) shows 0.
                If Not IsDBNull(myQuery.Fields("sx").Value) Then xLen = CShort(myQuery.Fields("sx").Value)
                If Not IsDBNull(myQuery.Fields("sy").Value) Then yLen = CShort(myQuery.Fields("sy").Value)
                ' Edges 2 and 4 widen Y and edges 1 and 3 widen X. For example, sx 600 and sy 400
                ' with edges 1 and 2 set show as 603 by 403. The flags are compared as the text
                ' "True", so a null or false flag adds nothing.
                If myQuery.Fields("sEDGE2").Value.ToString = "True" Then
                    yLen += cnstEdgeTapeThickness
                End If
                If myQuery.Fields("sEDGE4").Value.ToString = "True" Then
                    yLen += cnstEdgeTapeThickness
                End If
                If myQuery.Fields("sEDGE1").Value.ToString = "True" Then
                    xLen += cnstEdgeTapeThickness
                End If
                If myQuery.Fields("sEDGE3").Value.ToString = "True" Then
                    xLen += cnstEdgeTapeThickness
                End If

                mylist.SubItems(0).Text = myQuery.Fields("cDESCRIPTION").Value.ToString
                ' The s3SAWLIST SYSID rides on the first cell's Tag, so a row can be traced back
                ' to its queue record.
                mylist.SubItems(0).Tag = myQuery.Fields("mSYSID").Value
                ' Each Add creates the next cell and the line after it fills that cell, so the
                ' order of these pairs fixes the column numbers 0 to 8 that the colouring and
                ' CalcRemain rely on.
                mylist.SubItems.Add("")
                ' cCOLOR holds an ARGB integer, so the colour cell is painted in the part's actual
                ' colour. Colour rows are outer-joined (a batch of all colours is sent as colour
                ' -1), so a null cCOLOR leaves the default back colour.
                If Not IsDBNull(myQuery.Fields("cCOLOR").Value) Then mylist.SubItems(0).BackColor = System.Drawing.Color.FromArgb(CInt(myQuery.Fields("cCOLOR").Value))
                mylist.SubItems(0).ForeColor = Color.Black

                mylist.SubItems(1).Text = myQuery.Fields("sOURCODE").Value.ToString
                mylist.SubItems(1).Tag = myQuery.Fields("sSTOCKID").Value.ToString
                mylist.SubItems.Add("")

                mylist.SubItems(2).Text = myQuery.Fields("sDESCRIPTION").Value.ToString
                mylist.SubItems.Add("")

                mylist.SubItems(3).Text = myQuery.Fields("QTY").Value.ToString
                mylist.SubItems.Add("")

                mylist.SubItems(4).Text = xLen.ToString
                ' The cell shows the size with tape, while its Tag keeps the raw database size.
                mylist.SubItems(4).Tag = myQuery.Fields("sx").Value
                mylist.SubItems.Add("")

                mylist.SubItems(5).Text = yLen.ToString
                mylist.SubItems(5).Tag = myQuery.Fields("sy").Value
                mylist.SubItems.Add("")

                mylist.SubItems(6).Text = myQuery.Fields("sz").Value.ToString
                mylist.SubItems.Add("")

                mylist.SubItems(7).Text = myQuery.Fields("BATCHNO").Value.ToString
                mylist.SubItems.Add("")

                mylist.SubItems(8).Text = myQuery.Fields("BATCHSEQ").Value.ToString
                Dim part1 As Integer
                ' Status 1 is not cut, 2 started and 3 finished. A missing part that is not cut
                ' becomes 4, and a missing part that is started becomes 5. A missing part that is
                ' finished stays 3 and goes to the done list. Any other status value puts the row
                ' in neither list.
                part1 = myQuery.Fields("CUTstatus").Value
                If myQuery.Fields("MISSING").Value = True And myQuery.Fields("CUTstatus").Value = 1 Then
                    part1 = 4
                End If
                If myQuery.Fields("MISSING").Value = True And myQuery.Fields("CUTstatus").Value = 2 Then
                    part1 = 5
                End If
                ' Without this setting the item's own style would override the per-cell colours
                ' set below.
                mylist.UseItemStyleForSubItems = False

                Select Case part1
                    Case 1
                        'not cut
                        mylist.SubItems(1).BackColor = Color.DarkRed
                        mylist.SubItems(2).BackColor = Color.DarkRed
                        mylist.SubItems(3).BackColor = Color.DarkRed
                        mylist.SubItems(4).BackColor = Color.DarkRed
                        mylist.SubItems(5).BackColor = Color.DarkRed
                        mylist.SubItems(6).BackColor = Color.DarkRed
                        mylist.Checked = False
                        lvCutList.Items.Add(mylist)
                    Case 2
                        'started
                        mylist.SubItems(1).BackColor = Color.DarkKhaki
                        mylist.SubItems(2).BackColor = Color.DarkKhaki
                        mylist.SubItems(3).BackColor = Color.DarkKhaki
                        mylist.SubItems(4).BackColor = Color.DarkKhaki
                        mylist.SubItems(5).BackColor = Color.DarkKhaki
                        mylist.SubItems(6).BackColor = Color.DarkKhaki
                        lvCutList.Items.Add(mylist)
                        ' Started rows are ticked and not-cut rows are unticked, so the tick shows
                        ' work in progress. Missing rows leave the tick at its default.
                        mylist.Checked = True
                    Case 3
                        'finished
                        mylist.SubItems(1).BackColor = Color.DarkGreen
                        mylist.SubItems(2).BackColor = Color.DarkGreen
                        mylist.SubItems(3).BackColor = Color.DarkGreen
                        mylist.SubItems(4).BackColor = Color.DarkGreen
                        mylist.SubItems(5).BackColor = Color.DarkGreen
                        mylist.SubItems(6).BackColor = Color.DarkGreen
                        ' Only finished rows go to lvDone. Since the filter also matches rows with
                        ' no CUTDATE, finished unscheduled rows appear here on every day.
                        lvDone.Items.Add(mylist)
                    Case 4
                        'Missed
                        mylist.SubItems(1).BackColor = Color.Black
                        mylist.SubItems(2).BackColor = Color.Black
                        mylist.SubItems(3).BackColor = Color.Black
                        mylist.SubItems(4).BackColor = Color.Black
                        mylist.SubItems(5).BackColor = Color.Black
                        mylist.SubItems(6).BackColor = Color.Black
                        mylist.SubItems(1).ForeColor = Color.White
                        mylist.SubItems(2).ForeColor = Color.White
                        mylist.SubItems(3).ForeColor = Color.White
                        mylist.SubItems(4).ForeColor = Color.White
                        mylist.SubItems(5).ForeColor = Color.White
                        mylist.SubItems(6).ForeColor = Color.White
                        lvCutList.Items.Add(mylist)
                    Case 5
                        'Missed
                        mylist.SubItems(1).BackColor = Color.Black
                        mylist.SubItems(2).BackColor = Color.Black
                        mylist.SubItems(3).BackColor = Color.Black
                        mylist.SubItems(4).BackColor = Color.Black
                        mylist.SubItems(5).BackColor = Color.Black
                        mylist.SubItems(6).BackColor = Color.Black
                        mylist.SubItems(1).ForeColor = Color.Red
                        mylist.SubItems(2).ForeColor = Color.Red
                        mylist.SubItems(3).ForeColor = Color.Red
                        mylist.SubItems(4).ForeColor = Color.Red
                        mylist.SubItems(5).ForeColor = Color.Red
                        mylist.SubItems(6).ForeColor = Color.Red
                        lvCutList.Items.Add(mylist)
                End Select


                myQuery.MoveNext()
            End While
            myQuery.Close()
        Catch ex As Exception
            If myQuery.State = ObjectStateEnum.adStateOpen Then myQuery.Close()
        End Try
        ' Runs even after a failed read, so the totals match whatever rows made it into the lists.
        CalcRemain()

    End Sub

    ''' <summary>
    ''' Sums the quantity column (index 3) of each list. Started and missing rows sit in lvCutList,
    ''' so they count as remaining; a list of rows with quantities 2 and 5 reads "7 parts remaining
    ''' on list".
    ''' </summary>
    Private Sub CalcRemain()
        Dim remtot As Integer = 0
        'remaining to do
        For Each myitem As ListViewItem In lvCutList.Items
            remtot += CInt(myitem.SubItems(3).Text)
        Next
        lRemain.Text = remtot.ToString & " parts remaining on list"

        'parts cut today
        remtot = 0
        For Each myitem As ListViewItem In lvDone.Items
            remtot += CInt(myitem.SubItems(3).Text)
        Next
        lCutToday.Text = remtot.ToString & " parts cut today"

    End Sub

    ''' <summary>
    ''' Entry point: sets the day to today and does the first fill. The Tag must hold a DateTime
    ''' because the navigation handlers call AddDays on it.
    ''' </summary>
    Public Sub FormStart()
        lbDate.Text = Format(Now(), "dd/MM/yyyy")
        lbDate.Tag = Now()
        RefreshCutList()
    End Sub

    ''' <summary>
    ''' Returns every route code for the stock item, each followed by ", ", so two stages give "A,
    ''' B, " and the caller trims the last two characters. No stages, or a failure while reading,
    ''' give "". An error when opening the query is not caught here.
    ''' </summary>
    Private Function GetRouting(ByVal mySYS As String) As String
        Dim mySQL As String = "SELECT  s3ROUTESTAGES.rROUTECODE FROM s3ROUTESTAGES INNER JOIN s3STOCKROUTING ON s3ROUTESTAGES.SYSID = s3STOCKROUTING.sSTAGE WHERE s3STOCKROUTING.sSTOCKID=" & mySYS
        Dim myQuery As New ADODB.Recordset
        Dim myAnswer As String = ""
        myQuery.Open(mySQL, mydad.myConnection, CursorTypeEnum.adOpenDynamic, -1)
        Try
            myQuery.MoveFirst()
            While Not myQuery.EOF
                myAnswer += myQuery.Fields("rROUTECODE").Value.ToString & ", "
                myQuery.MoveNext()
            End While
        Catch ex As Exception

        End Try
        myQuery.Close()
        Return myAnswer
    End Function

    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, _
    ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        ' The "na" defaults are what gets printed if the stock lookup fails before these fields
        ' are read.
        Dim myBarcode As String = "na"
        Dim myX As String = "na"
        Dim myY As String = "na"
        Dim myZ As String = "na"
        Dim myHanding As String = "na"
        Dim mysEDGE1 As String = ""
        Dim mysGroove As String = ""
        Dim mysGrooveSize As String = ""
        Dim myMaterial As String = "na"
        Dim myRouting As String = ""

        Dim myPrintQuery As String
        ' Reads one stock item by iStockSYSCODE. The outer joins keep the item even without a
        ' structure or material row; those columns then come back null.
        myPrintQuery = "SELECT s3STOCKDESCRIPTION.*, s3STOCKSTRUCTURE.*, s3MATERIALTYPE.sDESCRIPTION as sDESCMAT FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID WHERE s3STOCKDESCRIPTION.sSTOCKID=" & Me.iStockSYSCODE.ToString
        Dim myQUERY1 As New ADODB.Recordset
        myQUERY1.Open(myPrintQuery, mydad.myConnection, CursorTypeEnum.adOpenDynamic, -1)
        Try
            myQUERY1.MoveFirst()
            myBarcode = myQUERY1.Fields("sSHORTDESC").Value.ToString
            myX = myQUERY1.Fields("sX").Value.ToString
            myY = myQUERY1.Fields("sY").Value.ToString
            myZ = myQUERY1.Fields("sZ").Value.ToString
            myHanding = myQUERY1.Fields("sHANDING").Value.ToString
            myMaterial = myQUERY1.Fields("sDESCMAT").Value.ToString
            ' Edges are named in the order Top, Bottom, Left, Right, which is edges 1, 3, 4 and 2,
            ' not numeric order.
            If myQUERY1.Fields("sEDGE1").Value.ToString = "True" Then
                mysEDGE1 = mysEDGE1 & "Top, "
            End If
            If myQUERY1.Fields("sEDGE3").Value.ToString = "True" Then
                mysEDGE1 = mysEDGE1 & "Bottom, "
            End If
            If myQUERY1.Fields("sEDGE4").Value.ToString = "True" Then
                mysEDGE1 = mysEDGE1 & "Left, "
            End If
            If myQUERY1.Fields("sEDGE2").Value.ToString = "True" Then
                mysEDGE1 = mysEDGE1 & "Right, "
            End If
            ' A groove side is listed only when its Y value is non-zero, and the single depth
            ' shown after "d:" is always taken from groove 1's Z.
            If myQUERY1.Fields("sGROOVE1Y").Value <> 0 Then
                mysGroove = mysGroove & "T:" & myQUERY1.Fields("sGROOVE1Y").Value.ToString & ", "
            End If
            If myQUERY1.Fields("sGROOVE2Y").Value <> 0 Then
                mysGroove = mysGroove & "B:" & myQUERY1.Fields("sGROOVE2Y").Value.ToString & ", "
            End If
            If myQUERY1.Fields("sGROOVE3Y").Value <> 0 Then
                mysGroove = mysGroove & "L:" & myQUERY1.Fields("sGROOVE3Y").Value.ToString & ", "
            End If
            If myQUERY1.Fields("sGROOVE4Y").Value <> 0 Then
                mysGroove = mysGroove & "R:" & myQUERY1.Fields("sGROOVE4Y").Value.ToString & ", "
            End If
            mysGrooveSize = myQUERY1.Fields("sGROOVE1Z").Value.ToString
            Try
                ' Drops the trailing ", ". When no edge was added the length is 0, Mid gets -2 and
                ' throws, and the catch leaves the text empty so the edge line is not printed.
                mysEDGE1 = Mid(mysEDGE1, 1, mysEDGE1.Length - 2)
            Catch myError As Exception
            End Try

            Try
                mysGroove = Mid(mysGroove, 1, mysGroove.Length - 2)
            Catch myError As Exception
            End Try

            Try
                ' A routing failure is caught here, so the label still prints without a routing
                ' line.
                myRouting = GetRouting(Me.iStockSYSCODE.ToString)
                myRouting = Mid(myRouting, 1, myRouting.Length - 2)
            Catch myError As Exception

            End Try

        Catch myerror As Exception
        End Try
        myQUERY1.Close()

        'and print
        Dim g As Graphics = ppea.Graphics
        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1

        Dim labelFont As New Font(Me.lFont.Font, FontStyle.Regular)
        Dim headingFont As New Font(Me.lFont2.Font, FontStyle.Bold)
        Dim labelFontBold As New Font(Me.lFont.Font, FontStyle.Bold)
        Barcode1.RefreshPrinterDPI()
        Dim myBar As System.Drawing.Imaging.Metafile = Barcode1.Picture
        g.DrawImage(myBar, 10, 40)
        Dim lineSpacing As Int16 = 4
        g.DrawString(Me.lproductCode & "   X " & Me.myQTY, headingFont, Brushes.Black, 2, 3)
        g.DrawString(myBarcode, labelFontBold, Brushes.Black, 2, 10)
        g.DrawString(myMaterial, labelFontBold, Brushes.Black, 2, 10 + (lineSpacing * 1))
        g.DrawString(Me.lCodeColour, labelFontBold, Brushes.Black, 2, 10 + (lineSpacing * 2))
        g.DrawString("X: " & myX, labelFont, Brushes.Black, 2, 10 + (lineSpacing * 3))
        g.DrawString("Y: " & myY, labelFont, Brushes.Black, 17, 10 + (lineSpacing * 3))
        g.DrawString("Z: " & myZ, labelFont, Brushes.Black, 32, 10 + (lineSpacing * 3))
        g.DrawString("Handing: " & myHanding, labelFont, Brushes.Black, 2, 10 + (lineSpacing * 4))
        ' Optional lines keep their fixed slots, so a missing edge line leaves a gap instead of
        ' moving the groove and routing lines up.
        If mysEDGE1 <> "" Then
            g.DrawString("Edge: " & mysEDGE1, labelFont, Brushes.Black, 2, 10 + (lineSpacing * 5))
        End If
        If mysGroove <> "" Then
            g.DrawString("Groove: " & mysGroove & " d:" & mysGrooveSize, labelFont, Brushes.Black, 2, 10 + (lineSpacing * 6))
        End If
        If myRouting <> "" Then
            g.DrawString("Routing: " & myRouting, labelFont, Brushes.Black, 2, 10 + (lineSpacing * 7))
        End If
        labelFont.Dispose()
        headingFont.Dispose()
        labelFontBold.Dispose()
    End Sub

    ''' <summary>
    ''' Looks up the s3STOCKLEVELS SYSID for a stock item in a given colour. When no row matches,
    ''' ExecuteScalar gives Nothing, which converts to 0 on return.
    ''' </summary>
    Private Function ReturnColourSpecific(ByVal mySYS As Long, ByVal myCOL As Long) As Long
        Dim Label_InvoiceNo As String
        Label_InvoiceNo = "SELECT SYSID FROM s3STOCKLEVELS where sStockID=" & mySYS.ToString & " AND sCOLOURID=" & myCOL.ToString
        Dim InvoiceCommand As New OleDbCommand
        InvoiceCommand.Connection = mydad.myOleConnection
        InvoiceCommand.CommandText = Label_InvoiceNo
        Return InvoiceCommand.ExecuteScalar()
    End Function

    Private Sub btBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBack.Click
        ' Tag holds a DateTime, so stepping a day back also crosses month and year ends correctly
        ' before the list is re-read.
        lbDate.Tag = lbDate.Tag.AddDays(-1)
        lbDate.Text = Format(lbDate.Tag, "dd/MM/yyyy")
        RefreshCutList()
    End Sub

    Private Sub btForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btForward.Click
        lbDate.Tag = lbDate.Tag.AddDays(1)
        lbDate.Text = Format(lbDate.Tag, "dd/MM/yyyy")
        RefreshCutList()
    End Sub

    ''' <summary>
    ''' Clicking the date jumps straight back to today.
    ''' </summary>
    Private Sub lbDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbDate.Click
        lbDate.Tag = Now()
        lbDate.Text = Format(Now(), "dd/MM/yyyy")
        RefreshCutList()
    End Sub

    ''' <summary>
    ''' Re-reads the chosen day on each tick, so status changes made elsewhere appear. Both lists
    ''' are rebuilt each time, so any selection is lost.
    ''' </summary>
    Private Sub rTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles rTime.Tick
        RefreshCutList()
    End Sub

    ''' <summary>
    ''' Uses the hovered control's Text as the help title. It falls back to "Help" when the control
    ''' has no Text property or its Text is empty, then passes the form and control names to
    ''' ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim helpTitle As String
        Try
            helpTitle = sender.text
        Catch
            helpTitle = "Help"
        End Try
        If helpTitle = "" Then helpTitle = "Help"
        ShowHelp(Me.Name, sender.Name, mydad, helpTitle, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth first, giving each control at every level the hover help
    ''' handler. Calling it twice on the same tree would attach the handler twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ControlCollection As System.Windows.Forms.Control.ControlCollection = ParentCont.Controls
        For Each NextControl As Control In ControlCollection
            If NextControl.Controls.Count > 0 Then ItterateControls(NextControl)
            Try
                AddHandler NextControl.MouseHover, AddressOf DoHelp
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Wires hover help once, when the form loads, over every control on the form.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ItterateControls(Me)
    End Sub


End Class
