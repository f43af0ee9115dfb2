''' <summary>
''' Nome:	        Scheduler.vb
''' Tipo:	        Class
''' Progetto:	    BELLEROPHON
''' Descrizione:    Form scheduler
''' </summary>
''' <remarks>
''' </remarks>
Public Class Scheduler

#Region "Declarations"

    ''' <summary>
    ''' Colours of the seven day-name headers (the "y" labels) and of the date labels ("d").
    ''' cDateBackCol and cDateForeCol also restore a date label when another one is clicked.
    ''' </summary>
    Public cDayBackCol As Color = Color.LightSteelBlue
    Public cDayForeCol As Color = Color.DarkBlue
    Public cDateBackCol As Color = Color.LightGoldenrodYellow
    Public cDateForeCol As Color = Color.Olive

    ''' <summary>
    ''' Per-box colours indexed by box number 1..28, row by row, so box n sits in column ((n-1) Mod
    ''' 7)+1. They are filled by InitBoxColsStart and InitBoxCols, read whenever a box is painted,
    ''' and index 0 is tied to no box.
    ''' </summary>
    Public cStdBackCol(29) As Color
    Public cStdForeCol(29) As Color

    ''' <summary>
    ''' First day shown. Header k and date label k are k-1 days later, so the grid always spans 28
    ''' consecutive days from here, keeping its time of day.
    ''' </summary>
    Public dStartDate As DateTime = Now()

    ''' <summary>
    ''' RTF text per box number, kept apart from the controls so it survives the rebuild in
    ''' InitSched and the refresh in UpdateSched.
    ''' </summary>
    Public BoxText(29) As String

    Public SelectedDate As Date = Now()
    Public SelectedText As String = ""

    ''' <summary>
    ''' The control last highlighted by evMouseClick, accessed late-bound; it starts as the form
    ''' itself.
    ''' </summary>
    Public LastObject As Object = Me

#End Region

#Region "Members"

    ''' <summary>
    ''' Costruttore.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Sets back and fore colours column by column: the k-th "y" header found in pMain gives the
    ''' colour of boxes k, k+7, k+14 and k+21, red tones if its text is "Saturday" or "Sunday",
    ''' green otherwise. It reads the headers present at call time, so in RefreshSched it sees the
    ''' layout from before InitSched rebuilds it; with no headers yet, nothing is set.
    ''' </summary>
    Public Sub InitBoxColsStart()

        Dim iButtons As Integer = 0
        Dim bSkip As Boolean = False

        For ctl As Integer = 0 To pMain.Controls.Count - 1
            If Mid(pMain.Controls.Item(ctl).Name, 1, 1) = "y" Then
                iButtons = iButtons + 1
                ' The test is on the text Format wrote with "dddd", so only these exact names
                ' count as weekend.
                If pMain.Controls.Item(ctl).Text = "Saturday" Or pMain.Controls.Item(ctl).Text = "Sunday" Then
                    cStdBackCol(iButtons) = Color.MistyRose
                    cStdForeCol(iButtons) = Color.DarkRed
                    cStdBackCol(iButtons + 7) = Color.MistyRose
                    cStdForeCol(iButtons + 7) = Color.DarkRed
                    cStdBackCol(iButtons + 14) = Color.MistyRose
                    cStdForeCol(iButtons + 14) = Color.DarkRed
                    cStdBackCol(iButtons + 21) = Color.MistyRose
                    cStdForeCol(iButtons + 21) = Color.DarkRed
                Else
                    cStdBackCol(iButtons) = Color.Honeydew
                    cStdForeCol(iButtons) = Color.DarkGreen
                    cStdBackCol(iButtons + 7) = Color.Honeydew
                    cStdForeCol(iButtons + 7) = Color.DarkGreen
                    cStdBackCol(iButtons + 14) = Color.Honeydew
                    cStdForeCol(iButtons + 14) = Color.DarkGreen
                    cStdBackCol(iButtons + 21) = Color.Honeydew
                    cStdForeCol(iButtons + 21) = Color.DarkGreen
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same column scan as InitBoxColsStart but for back colours only, so fore colours set by
    ''' SetBoxForeColor survive it while back colours from SetBoxBackColor are overwritten.
    ''' </summary>
    Public Sub InitBoxCols()

        Dim iButtons As Integer = 0
        Dim bSkip As Boolean = False

        For ctl As Integer = 0 To pMain.Controls.Count - 1
            If Mid(pMain.Controls.Item(ctl).Name, 1, 1) = "y" Then
                iButtons = iButtons + 1
                If pMain.Controls.Item(ctl).Text = "Saturday" Or pMain.Controls.Item(ctl).Text = "Sunday" Then
                    cStdBackCol(iButtons) = Color.MistyRose
                    cStdBackCol(iButtons + 7) = Color.MistyRose
                    cStdBackCol(iButtons + 14) = Color.MistyRose
                    cStdBackCol(iButtons + 21) = Color.MistyRose
                Else
                    cStdBackCol(iButtons) = Color.Honeydew
                    cStdBackCol(iButtons + 7) = Color.Honeydew
                    cStdBackCol(iButtons + 14) = Color.Honeydew
                    cStdBackCol(iButtons + 21) = Color.Honeydew
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds pMain from nothing: seven headers, then four rows each made of seven date labels
    ''' followed by seven panels, each panel holding one RichTextBox. UpdateSched and evMouseClick
    ''' depend on this order and on the names y1..y7, d1..d28, p1..p28 and b1..b28.
    ''' </summary>
    Private Sub InitSched()

        lDate.Text = Format(dStartDate, "MMMM, yyyy")
        pMain.Controls.Clear()

        ' Delimito un'area per i calendari
        ' Parte alta del main panel

        Dim yButtons As Integer = -1
        For iButtons = 1 To 7

            yButtons = yButtons + 1

            Dim lDay As New [Label]
            lDay.Text = Format(dStartDate.AddDays(yButtons), "dddd")
            lDay.TextAlign = ContentAlignment.MiddleCenter
            ' The width is computed as a Double and converted to Integer on assignment; with a
            ' 700-pixel panel each column is 100 wide.
            lDay.Width = (pMain.Width / 7) - 0 '5, x margini
            lDay.Height = 20 'y margini
            lDay.BackColor = cDayBackCol
            lDay.ForeColor = cDayForeCol
            lDay.BorderStyle = BorderStyle.FixedSingle
            lDay.FlatStyle = FlatStyle.Flat
            lDay.Name = "y" + iButtons.ToString
            Dim fntX As Font = New Font(pMain.Font, FontStyle.Bold)
            lDay.Font = fntX
            pMain.Controls.Add(lDay)
            lDay.Left = (iButtons - 1) * lDay.Width
            lDay.Top = 0

        Next

        Dim h As Integer = 20 'Media altezza label

        Dim numButtons As Integer = -1
        Dim numRows As Integer = 4
        For yButtons = 1 To numRows
            For iButtons = 1 To 7

                Dim btDate As New [Label]
                numButtons = numButtons + 1
                ' numButtons runs on across rows, 0..27, so each row starts 7 days after the one
                ' above.
                btDate.Text = Format(dStartDate.AddDays(numButtons), "d MMMM")
                ' The click handler copies this Tag into SelectedDate. UpdateSched moves the Tag
                ' with the Text.
                btDate.Tag = dStartDate.AddDays(numButtons) 'Data relativa al giorno di riferimento
                btDate.TextAlign = ContentAlignment.MiddleCenter
                btDate.Width = (pMain.Width / 7) - 0 ' 5, x margini
                btDate.Height = 20 ' y margini
                btDate.BackColor = cDateBackCol
                btDate.ForeColor = cDateForeCol
                btDate.BorderStyle = BorderStyle.FixedSingle
                btDate.FlatStyle = FlatStyle.Flat
                btDate.Name = "d" + (iButtons + (7 * (yButtons - 1))).ToString
                Dim fntX As Font = New Font(pMain.Font, FontStyle.Bold)
                btDate.Font = fntX
                pMain.Controls.Add(btDate)
                btDate.Left = ((iButtons - 1) * btDate.Width) - 0 ' 5, x margini
                ' Each row takes a 20-pixel date label plus a box of (pMain.Height - 100) / 4;
                ' with Height 500 the boxes are 100 high, row 1's label sits at 20 and row 2's at
                ' 140.
                btDate.Top = 20 + ((20 * (yButtons - 1)) + (((pMain.Height - 100) / 4) * (yButtons - 1))) - 0 '5, y margini

            Next

            For iButtons = 1 To 7

                Dim rtfBox As New RichTextBox()
                AddHandler rtfBox.MouseEnter, AddressOf evMouseEnter
                AddHandler rtfBox.MouseLeave, AddressOf evMouseLeave
                AddHandler rtfBox.MouseUp, AddressOf evMouseClick

                rtfBox.Multiline = True

                ' The Tag carries the box number n, from which the mouse handlers build "b" + n
                ' and "d" + n.
                rtfBox.Tag = iButtons + (7 * (yButtons - 1))
                rtfBox.SelectionAlignment = HorizontalAlignment.Center
                ' Colours come from the arrays as they stand now, before the InitBoxCols call at
                ' the end of this method.
                rtfBox.BackColor = cStdBackCol(iButtons + (7 * (yButtons - 1)))
                rtfBox.ForeColor = cStdForeCol(iButtons + (7 * (yButtons - 1)))
                rtfBox.BorderStyle = BorderStyle.None
                rtfBox.ReadOnly = False
                rtfBox.ScrollBars = RichTextBoxScrollBars.Vertical
                rtfBox.WordWrap = True
                rtfBox.Name = "b" + (iButtons + (7 * (yButtons - 1))).ToString
                Dim fnt As Font = New Font(pMain.Font, FontStyle.Bold)
                rtfBox.Font = fnt

                Dim pnlBox As New Panel()
                rtfBox.Dock = DockStyle.Fill
                ' A box not yet given text holds Nothing, which Mono's Rtf refuses (.NET takes it as empty).
                rtfBox.Rtf = If(BoxText(iButtons + (7 * (yButtons - 1))), "")
                pnlBox.Width = (pMain.Width / 7) - 0 '5, x margini
                pnlBox.Height = (pMain.Height - 100) / 4 '5, y margini
                pnlBox.BorderStyle = BorderStyle.FixedSingle
                pnlBox.Name = "p" + (iButtons + (7 * (yButtons - 1))).ToString

                pnlBox.Controls.Add(rtfBox)

                pMain.Controls.Add(pnlBox)

                pnlBox.Left = ((iButtons - 1) * pnlBox.Width) - 0 '5, x margini
                ' One label height below the date label of the same row, so with Height 500 row
                ' 1's panel is at 40 and row 2's at 160.
                pnlBox.Top = 20 + ((20 * (yButtons)) + (((pMain.Height - 100) / 4) * (yButtons - 1))) - 0 '5, y margini

            Next
        Next

        ' Recomputes back colours from the new headers into the arrays only; the boxes just built
        ' keep the colours given above until UpdateSched applies them.
        InitBoxCols()

    End Sub

    ''' <summary>
    ''' Only refreshes controls already in pMain; the grid itself is built by RefreshSched.
    ''' </summary>
    Private Sub Scheduler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateSched()
    End Sub

    ''' <summary>
    ''' Sizes and positions are computed only in InitSched, so a resize changes texts and colours
    ''' but not the layout.
    ''' </summary>
    Private Sub Scheduler_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        UpdateSched()
    End Sub

    ''' <summary>
    ''' Full rebuild: column colours first, then the controls, which take their colours from the
    ''' arrays when created.
    ''' </summary>
    Public Sub RefreshSched()

        InitBoxColsStart()
        InitSched()

    End Sub

    ''' <summary>
    ''' Rewrites texts, date Tags and box contents in place from dStartDate, BoxText and the colour
    ''' arrays without creating controls. It counts controls by the first letter of their names in
    ''' pMain's order, so the k-th "d" label gets dStartDate + (k-1) days and the k-th "p" panel
    ''' gets box number k.
    ''' </summary>
    Public Sub UpdateSched()

        Dim iBox As Integer = 0 ' control index
        Dim dateOffset As Integer = -1 ' number of days
        Dim weekdayOffset As Integer = -1
        Dim rBox As RichTextBox

        For ctl As Integer = 0 To pMain.Controls.Count - 1
            If Mid(pMain.Controls.Item(ctl).Name, 1, 1) = "y" Then
                weekdayOffset = weekdayOffset + 1
                pMain.Controls.Item(ctl).Text = Format(dStartDate.AddDays(weekdayOffset), "dddd")
            End If
            If Mid(pMain.Controls.Item(ctl).Name, 1, 1) = "d" Then
                dateOffset = dateOffset + 1
                pMain.Controls.Item(ctl).Text = Format(dStartDate.AddDays(dateOffset), "d MMMM")
                pMain.Controls.Item(ctl).Tag = dStartDate.AddDays(dateOffset)
            End If
            If Mid(pMain.Controls.Item(ctl).Name, 1, 1) = "p" Then
                iBox = iBox + 1
                ' The back colours follow the day names, which the "y" headers before the panels
                ' hold by now.
                If iBox = 1 Then InitBoxCols()
                ' Controls(0) is the panel's only child, the RichTextBox from InitSched; the
                ' assignment relies on implicit conversion.
                rBox = pMain.Controls.Item(ctl).Controls(0)
                rBox.Rtf = If(BoxText(iBox), "")
                pMain.Controls.Item(ctl).Controls(0).BackColor = cStdBackCol(iBox)
                pMain.Controls.Item(ctl).Controls(0).ForeColor = cStdForeCol(iBox)
            End If
        Next

        lDate.Text = Format(dStartDate, "MMMM, yyyy")

    End Sub

    ''' <summary>
    ''' index is the box number 1..28, and an index outside 0..29 makes the array write fail. sText
    ''' goes to the Rtf property, so it must be RTF. Storing it in BoxText first keeps it across
    ''' UpdateSched and InitSched.
    ''' </summary>
    Public Sub SetBoxText(ByVal index As Integer, ByVal sText As String)

        BoxText(index) = sText

        ' The box is the only child of its panel "p" + index.
        Dim sName As String = "p" + index.ToString()

        For ctl As Integer = 0 To pMain.Controls.Count - 1
            If pMain.Controls.Item(ctl).Name = sName Then
                Dim rBox As RichTextBox
                rBox = pMain.Controls.Item(ctl).Controls(0)
                rBox.Rtf = sText
            End If
        Next

    End Sub

    ''' <summary>
    ''' Stays until the next RefreshSched, as InitBoxCols leaves fore colours alone.
    ''' </summary>
    Public Sub SetBoxForeColor(ByVal index As Integer, ByVal sCol As Color)

        cStdForeCol(index) = sCol

        ' The box is the only child of its panel "p" + index.
        Dim sName As String = "p" + index.ToString()

        For ctl As Integer = 0 To pMain.Controls.Count - 1
            If pMain.Controls.Item(ctl).Name = sName Then
                pMain.Controls.Item(ctl).Controls(0).ForeColor = sCol
            End If
        Next

    End Sub

    ''' <summary>
    ''' Lasts only until the next UpdateSched or RefreshSched, whose InitBoxCols recomputes back
    ''' colours from the headers.
    ''' </summary>
    Public Sub SetBoxBackColor(ByVal index As Integer, ByVal sCol As Color)

        cStdBackCol(index) = sCol

        ' The box is the only child of its panel "p" + index.
        Dim sName As String = "p" + index.ToString()

        For ctl As Integer = 0 To pMain.Controls.Count - 1
            If pMain.Controls.Item(ctl).Name = sName Then
                pMain.Controls.Item(ctl).Controls(0).BackColor = sCol
            End If
        Next

    End Sub

    ''' <summary>
    ''' The date is not aligned to a weekday: headers follow the start date, so starting on a
    ''' Wednesday puts Wednesday in column 1 and the red columns at 4 and 5.
    ''' </summary>
    Public Sub ChangeDate(ByVal dDate As DateTime)
        dStartDate = dDate
        UpdateSched()
    End Sub

    ' These and evMouseClick are joined to each box only, as they read the box's Tag and the
    ' control has none: pTop and pMain cover the control, so .NET never raises its own MouseEnter,
    ' while Mono raises it as the pointer enters a child.
    Private Sub evMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' sender is the RichTextBox, whose Tag is its box number; the lookup walks pMain's direct
        ' children by name.
        Dim sName As String = "b" + sender.tag.ToString

        For ctl As Integer = 0 To pMain.Controls.Count - 1
            If pMain.Controls.Item(ctl).Name = sName Then
                pMain.Controls.Item(ctl).BackColor = Color.LightSkyBlue
                pMain.Controls.Item(ctl).ForeColor = Color.Navy
            End If
        Next
    End Sub

    Private Sub evMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sName As String = "b" + sender.tag.ToString
        For ctl As Integer = 0 To pMain.Controls.Count - 1
            If pMain.Controls.Item(ctl).Name = sName Then
                ' Restores the colours stored for that box number, so values set through
                ' SetBoxForeColor or SetBoxBackColor are what comes back.
                pMain.Controls.Item(ctl).BackColor = cStdBackCol(sender.tag)
                pMain.Controls.Item(ctl).ForeColor = cStdForeCol(sender.tag)
            End If
        Next
    End Sub

    Delegate Sub BoxNumber(ByVal iBox As Integer) ' Declare a delegate
    ''' <summary>
    ''' Handlers receive the integer that evMouseClick passes.
    ''' </summary>
    Event boxClick As BoxNumber ' Define the Event
    ' Raise a click event on the parent

    Private Sub evMouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)

        ' Targets the date label above the clicked box, "d" + box number.
        Dim sName As String = "d" + sender.tag.ToString

        For ctl As Integer = 0 To pMain.Controls.Count - 1
            If pMain.Controls.Item(ctl).Name = sName Then

                SelectedDate = pMain.Controls.Item(ctl).Tag
                SelectedText = pMain.Controls.Item(ctl).Text

                ' Un-highlights the previous label before this one is highlighted and remembered.
                LastObject.backcolor = cDateBackCol
                LastObject.forecolor = cDateForeCol

                pMain.Controls.Item(ctl).BackColor = Color.LightSkyBlue
                pMain.Controls.Item(ctl).ForeColor = Color.Navy

                LastObject = pMain.Controls.Item(ctl)

                ' Passes ctl, the label's position in pMain.Controls, not the box number: in
                ' InitSched's order, box 1's label d1 is at 7 and box 8's label d8 is at 21.
                RaiseEvent boxClick(ctl)

            End If
        Next

        Exit Sub

    End Sub

#End Region

End Class
