''' <summary>
''' Shows a four-week estimate grid in the schedEst control, with 28 boxes numbered row by row and
''' seven per week, starting on a Monday. For each weekday, UpdateList counts order detail lines by
''' activity date through the parent form's connection. It writes the counts as coloured RTF into
''' that day's box and adds them into sixteen per-week totals. CalcTotals then writes each week's
''' totals into the seventh box of its row. Because UpdateList only adds to the totals, each button
''' zeroes them with ResetVars, moves or keeps the start date, and then repeats UpdateList and
''' CalcTotals in that order.
''' </summary>
Public Class frmCapEst

    ''' <summary>
    ''' Parent form whose myConnection carries every query UpdateList runs, so it must be set before
    ''' frmStart or any button click.
    ''' </summary>
    Public myDad As frmBellerophon

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The base background is painted first, so if the gradient step fails under On Error
        ' Resume Next, the form still has the base background.
        MyBase.OnPaintBackground(e)
        On Error Resume Next

        ' BackwardDiagonal fades from white at the upper right to the shared stdCRed, stdCGreen,
        ' stdCBlue colour at the lower left, across the whole client area.
        Dim brush As System.Drawing.Drawing2D.LinearGradientBrush = _
            New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
            Color.White, _
            Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
            System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)

        e.Graphics.FillRectangle(brush, Me.ClientRectangle)
        ' The brush holds a GDI+ resource, so it is released on every paint rather than left to
        ' the garbage collector.
        brush.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Form whose bmyCap flag is cleared when this form is disposed; it is set independently of
    ''' myDad.
    ''' </summary>
    Public mymum As frmBellerophon

    ''' <summary>
    ''' Per-week unit totals, where suffix 0 to 3 is the week row i in UpdateList. UpdateList only
    ''' adds into these, so they must be zeroed before another pass or the counts double.
    ''' </summary>
    Dim iUnitTot0 As Integer = 0
    Dim iUnitTot1 As Integer = 0
    Dim iUnitTot2 As Integer = 0
    Dim iUnitTot3 As Integer = 0

    ''' <summary>
    ''' Per-week flat pack totals, indexed the same way as the unit totals.
    ''' </summary>
    Dim iUnitFPTot0 As Integer = 0
    Dim iUnitFPTot1 As Integer = 0
    Dim iUnitFPTot2 As Integer = 0
    Dim iUnitFPTot3 As Integer = 0

    ''' <summary>
    ''' Per-week service unit totals, indexed the same way.
    ''' </summary>
    Dim iUnitSOTot0 As Integer = 0
    Dim iUnitSOTot1 As Integer = 0
    Dim iUnitSOTot2 As Integer = 0
    Dim iUnitSOTot3 As Integer = 0

    ''' <summary>
    ''' Per-week not packed totals; CalcTotals picks their colour from whether they are zero.
    ''' </summary>
    Dim iUnitsNotPacked0 As Integer = 0
    Dim iUnitsNotPacked1 As Integer = 0
    Dim iUnitsNotPacked2 As Integer = 0
    Dim iUnitsNotPacked3 As Integer = 0


    Private Sub frmCapEst_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            ' If mymum was never assigned, reading bmyCap through Nothing throws, and the empty
            ' Catch lets disposal finish quietly.
            mymum.bmyCap = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Bound to Load, so Skin runs once when the form first loads and not on each activation.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Opens the grid on today's week. It relies on the totals still being zero from construction,
    ''' because it does not call ResetVars.
    ''' </summary>
    Public Sub frmStart()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The grid starts from today's date here, and RefreshSched runs before the boxes are
        ' filled.
        schedEst.ChangeDate(Now)
        schedEst.RefreshSched()
        UpdateList()
        ' CalcTotals must follow UpdateList, because it only formats the totals UpdateList
        ' accumulated.
        CalcTotals()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Fills the Monday to Friday boxes of four weeks. For each day it runs four COUNT queries on
    ''' the activity date, builds one RTF section per query, adds each count to its week total, and
    ''' writes one combined text into the box.
    ''' </summary>
    Private Sub UpdateList()

        Dim countRS As ADODB.Recordset = New ADODB.Recordset
        Dim sqll As String = ""
        Dim iBox As Int16
        Dim sqlSTR As String = ""
        Dim sqlPF As String = ""
        Dim sqlSU As String = ""
        Dim sqlNP As String = ""
        Dim s1 As String
        Dim s2 As String
        Dim s3 As String
        Dim s4 As String
        Dim s5 As String
        Dim s6 As String
        Dim s7 As String
        Dim s8 As String
        Dim s9 As String
        Dim s10 As String
        Dim s11 As String
        Dim s12 As String
        Dim current_date As Date
        Dim dow As Int16

        Dim tmppstr As String = ""

        Dim L1Count As Int32

        ' Clears all 28 boxes first, so the Saturday boxes and any day not rewritten lose the
        ' previous range's text.
        For iBox = 1 To 28
            schedEst.SetBoxText(iBox, "")
        Next

        ' RTF pieces: s1 opens the document with a Tahoma font, and s2 defines colours 1 to 4 as
        ' (0,0,255), (128,0,0), (0,128,0) and (128,128,0). Each \cfN selects one of these colours,
        ' and s12 starts a new paragraph.
        s1 = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fprq2\fcharset0 Tahoma;}}"
        s2 = "{\colortbl;\red0\green0\blue255;\red128\green0\blue0;\red0\green128\blue0;\red128\green128\blue0;}"
        s6 = "\fs26 "
        s10 = "\uc1\qc "
        s3 = "\cf0 "
        s4 = "\cf1 "
        s11 = "\cf4 "
        s5 = "\cf2 "
        s9 = "\cf3 "
        s7 = "\b "
        s8 = "\b0 "
        s12 = "\par "
        ' tmppstr is the shared header, with document start, colour table, 13 pt text (\fs26 is in
        ' half points) and centred paragraphs, and each count section starts from it.
        tmppstr = s1 & s2 & _
            s6 & s10

        'START MAIN LOOP
        current_date = schedEst.dStartDate
        'get dow of first day for beg of week
        dow = schedEst.dStartDate.DayOfWeek

        ' DayOfWeek counts Sunday as 0 and Monday as 1, so this moves the start back to that
        ' week's Monday. For a Wednesday (3) it adds -2 days. For a Sunday (0) it adds -6 days,
        ' which gives the Monday before it.
        If dow <> 1 Then
            current_date = current_date.AddDays(-((dow + 6) Mod 7))
        End If
        ' Storing the Monday back makes all later date offsets and box numbers start on a Monday.
        ' For example, a Thursday start becomes the Monday three days earlier.
        schedEst.dStartDate = current_date

        schedEst.UpdateSched()

        ' i is the week row (0 to 3) and L1Count the weekday offset (0 to 4, Monday to Friday).
        ' The day is dStartDate + i*7 + L1Count and its box is that offset plus 1. For example, i
        ' = 1 and L1Count = 2 is the second Wednesday: offset 9, box 10.
        For i As Int32 = 0 To 3

            For L1Count = 0 To 4

                'UNITS
                sqll = "SELECT COUNT(o.SYSID) as cNT,i.sACTDATE  " & _
                "from s3ORDERDETAIL o " & _
                "INNER JOIN s3STOCKDESCRIPTION s on o.sITEM=s.sSTOCKID " & _
                "INNER JOIN s3STOCKTYPES t on s.sSTOCKTYPE=t.SYSID " & _
                "INNER JOIN s3ORDERINFO i on i.sORDERID=o.sORDERID " & _
                "WHERE ((t.sTYPECODE='1') OR (t.sTYPECODE ='12' )) and sACTDATE='" & Format(schedEst.dStartDate.AddDays((i * 7) + L1Count), "MM/dd/yyyy") & "'" & _
                "GROUP BY i.sACTDATE "

                ' Counts detail lines of stock type code '1' or '12' whose order has this activity
                ' date, compared as MM/dd/yyyy text. Grouping on that single date gives at most
                ' one row. A keyset cursor is used because ADO reports RecordCount as -1 for
                ' forward-only cursors, which would defeat the > 0 test.
                countRS.Open(sqll, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                If countRS.RecordCount > 0 Then
                    Dim j As Integer
                    countRS.MoveFirst()


                    ' Each section restarts from the full RTF header, and the count goes on a new
                    ' paragraph in colour 1.
                    sqlSTR = tmppstr

                    For j = 1 To countRS.RecordCount

                        sqlSTR = sqlSTR & s12 & s4 & countRS.Fields("cNT").Value.ToString() & " Units"
                        If i = 0 Then
                            ' The day's count is added to week i's running total, which CalcTotals
                            ' shows in box i*7 + 7.
                            iUnitTot0 = iUnitTot0 + countRS.Fields("cNT").Value
                        End If
                        If i = 1 Then
                            iUnitTot1 = iUnitTot1 + countRS.Fields("cNT").Value
                        End If
                        If i = 2 Then
                            iUnitTot2 = iUnitTot2 + countRS.Fields("cNT").Value
                        End If
                        If i = 3 Then
                            iUnitTot3 = iUnitTot3 + countRS.Fields("cNT").Value
                        End If
                        countRS.MoveNext()
                    Next

                    ' This partial text is replaced by the combined text written after the fourth
                    ' query for the same box.
                    schedEst.SetBoxText((i * 7) + L1Count + 1, sqlSTR)
                Else
                    ' With no matching lines no group row comes back, so the zero text is built
                    ' here, and the box is written only at the end.
                    sqlSTR = tmppstr
                    sqlSTR = sqlSTR & s12 & s4 & "0 Units"
                End If

                ' countRS is reused for the next query, and ADO will not open a recordset that is
                ' already open, so each query's recordset is closed first.
                countRS.Close()
                'FLATPACKS
                sqll = "SELECT COUNT(o.SYSID) as cNT,i.sACTDATE  " & _
                               "from s3ORDERDETAIL o " & _
                               "INNER JOIN s3STOCKDESCRIPTION s on o.sITEM=s.sSTOCKID " & _
                               "INNER JOIN s3STOCKTYPES t on s.sSTOCKTYPE=t.SYSID " & _
                               "INNER JOIN s3ORDERINFO i on i.sORDERID=o.sORDERID " & _
                               "WHERE (t.sTYPECODE='12') and sACTDATE='" & Format(schedEst.dStartDate.AddDays((i * 7) + L1Count), "MM/dd/yyyy") & "'" & _
                               "GROUP BY i.sACTDATE "

                ' Same count limited to type code '12', so these lines are also included in the
                ' Units count above.
                countRS.Open(sqll, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                If countRS.RecordCount > 0 Then

                    Dim j As Integer

                    countRS.MoveFirst()
                    sqlPF = tmppstr

                    For j = 1 To countRS.RecordCount
                        ' Two paragraph marks leave a blank line between this count and the line
                        ' before it.
                        sqlPF = sqlPF & s12 & s12 & s4 & countRS.Fields("cNT").Value.ToString() & " Flat packs"
                        If i = 0 Then
                            iUnitFPTot0 = iUnitFPTot0 + countRS.Fields("cNT").Value
                        End If
                        If i = 1 Then
                            iUnitFPTot1 = iUnitFPTot1 + countRS.Fields("cNT").Value
                        End If
                        If i = 2 Then
                            iUnitFPTot2 = iUnitFPTot2 + countRS.Fields("cNT").Value
                        End If
                        If i = 3 Then
                            iUnitFPTot3 = iUnitFPTot3 + countRS.Fields("cNT").Value
                        End If
                        countRS.MoveNext()
                    Next

                    schedEst.SetBoxText((i * 7) + L1Count + 1, sqlPF)
                Else
                    sqlPF = tmppstr
                    sqlPF = sqlPF & s12 & s12 & s4 & "0 Flat packs"
                End If

                countRS.Close()


                'SERVICE UNITS
                sqll = "    SELECT COUNT(o.SYSID) as cNT,i.sACTDATE   " & _
                        "from s3ORDERDETAIL o  " & _
                        "INNER JOIN  s3STOCKDESCRIPTION s on o.sITEM=s.sSTOCKID " & _
                        "INNER JOIN  s3STOCKTYPES t on s.sSTOCKTYPE=t.SYSID " & _
                        "INNER JOIN  s3ORDERINFO i on i.sORDERID=o.sORDERID " & _
                        "INNER JOIN  s3ORDERTYPE x on o.sORDERID=x.sORDID  " & _
                        "WHERE (t.sTYPECODE='1') and (x.sLEVEL3='27377432') and sACTDATE='" & Format(schedEst.dStartDate.AddDays((i * 7) + L1Count), "MM/dd/yyyy") & "' " & _
                        "GROUP BY i.sACTDATE "

                ' Counts type code '1' lines whose order has an s3ORDERTYPE row with the given
                ' sLEVEL3 value. The inner join leaves out orders with no such row.
                countRS.Open(sqll, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                If countRS.RecordCount > 0 Then
                    Dim j As Integer

                    countRS.MoveFirst()
                    sqlSU = tmppstr

                    For j = 1 To countRS.RecordCount
                        sqlSU = sqlSU & s12 & s12 & s4 & countRS.Fields("cNT").Value.ToString() & " Service units"
                        If i = 0 Then
                            iUnitSOTot0 = iUnitSOTot0 + countRS.Fields("cNT").Value
                        End If
                        If i = 1 Then
                            iUnitSOTot1 = iUnitSOTot1 + countRS.Fields("cNT").Value
                        End If
                        If i = 2 Then
                            iUnitSOTot2 = iUnitSOTot2 + countRS.Fields("cNT").Value
                        End If
                        If i = 3 Then
                            iUnitSOTot3 = iUnitSOTot3 + countRS.Fields("cNT").Value
                        End If
                        countRS.MoveNext()
                    Next

                    schedEst.SetBoxText((i * 7) + L1Count + 1, sqlSU)
                Else
                    sqlSU = tmppstr
                    sqlSU = sqlSU & s12 & s12 & s4 & "0 Service units"
                End If

                countRS.Close()

                'unit NOT PACKED
                sqll = "SELECT COUNT(o.SYSID) AS cNT, i.sACTDATE "
                sqll &= "FROM s3ORDERDETAIL AS o INNER JOIN "
                sqll &= "s3STOCKDESCRIPTION AS s ON o.sITEM = s.sSTOCKID INNER JOIN "
                sqll &= "s3STOCKTYPES AS t ON s.sSTOCKTYPE = t.SYSID INNER JOIN "
                ' The LEFT OUTER JOIN keeps lines with no progress record, and ISNULL turns their
                ' missing progress id into 0 for the comparisons below.
                sqll &= "s3ORDERINFO AS i ON i.sORDERID = o.sORDERID LEFT OUTER JOIN "
                sqll &= "s3ORDERPROGRESS ON o.sDETPROG = s3ORDERPROGRESS.SYSID "
                ' A line counts when its progress id is below cnstPACKED or exactly cnstMISSING.
                sqll &= "WHERE ((t.sTYPECODE = '1')OR(t.sTYPECODE = '12')) " & _
                        "AND (i.sACTDATE = '" & Format(schedEst.dStartDate.AddDays((i * 7) + L1Count), "MM/dd/yyyy") & "') " & _
                        "AND (ISNULL(s3ORDERPROGRESS.SYSID,0) < " & cnstPACKED & _
                        " OR ISNULL(s3ORDERPROGRESS.SYSID,0)=" & cnstMISSING & ")"
                ' The WHERE clause ends with a closing parenthesis, so GROUP BY needs no leading
                ' space.
                sqll &= "GROUP BY i.sACTDATE"

                countRS.Open(sqll, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                If countRS.RecordCount > 0 Then

                    Dim j As Integer
                    countRS.MoveFirst()


                    For j = 1 To countRS.RecordCount
                        If i = 0 Then
                            iUnitsNotPacked0 = iUnitsNotPacked0 + countRS.Fields("cNT").Value
                        End If
                        If i = 1 Then
                            iUnitsNotPacked1 = iUnitsNotPacked1 + countRS.Fields("cNT").Value
                        End If
                        If i = 2 Then
                            iUnitsNotPacked2 = iUnitsNotPacked2 + countRS.Fields("cNT").Value
                        End If
                        If i = 3 Then
                            iUnitsNotPacked3 = iUnitsNotPacked3 + countRS.Fields("cNT").Value
                        End If

                        ' A zero count is shown in colour 3 and any other count in colour 2, the
                        ' same rule CalcTotals uses for week totals.
                        If countRS.Fields("cNT").Value = 0 Then
                            sqlNP = sqlNP & s12 & s9 & countRS.Fields("cNT").Value.ToString() & " Not Packed"
                        Else
                            sqlNP = sqlNP & s12 & s5 & countRS.Fields("cNT").Value.ToString() & " Not Packed"
                        End If

                        countRS.MoveNext()
                    Next

                Else

                    ' No group row means no matching lines that day, so a zero is appended in
                    ' colour 3.
                    sqlNP = sqlNP & s12 & s9 & "0 Not Packed"
                End If


                countRS.Close()


                ' The final day text holds the units, flat packs and service units sections, then
                ' an extra paragraph and the not packed line.
                schedEst.SetBoxText((i * 7) + L1Count + 1, sqlSTR & sqlPF & sqlSU & s12 & sqlNP)

                sqlSTR = ""
                ' sqlNP is built by appending, so it must be cleared here or the next box would
                ' carry every earlier day's Not Packed lines. The other section strings are
                ' reassigned from tmppstr each day.
                sqlNP = ""
                sqlPF = ""
            Next
        Next

        schedEst.UpdateSched()


    End Sub
    ''' <summary>
    ''' Writes each week's totals into the last box of its row (7, 14, 21, 28), which UpdateList
    ''' leaves empty. It only reads the accumulated fields, so it must run after UpdateList.
    ''' </summary>
    Private Sub CalcTotals()
        Dim s1 As String = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fprq2\fcharset0 Tahoma;}}"
        Dim s2 As String = "{\colortbl;\red0\green0\blue255;\red128\green0\blue0;\red0\green128\blue0;\red128\green128\blue0;}"
        Dim s3 As String
        Dim s4 As String
        Dim s5 As String
        Dim s6 As String = "\fs26 "
        Dim s7 As String
        Dim s8 As String
        Dim s9 As String
        Dim s10 As String
        Dim s11 As String
        Dim s12 As String

        Dim cnt As Int16
        Dim tempsu As String = ""
        Dim tempnp As String = ""
        Dim templab As String
        Dim temphead As String

        s10 = "\uc1\qc "
        s3 = "\cf0 "
        s4 = "\cf1 "
        s11 = "\cf4 "
        s5 = "\cf2 "
        s9 = "\cf3 "
        s7 = "\b "
        s8 = "\b0 "
        s12 = "\par "

        templab = ""

        temphead = s1 & s2 & _
            s6 & s10

        ' cnt is the week row 1 to 4 and reads the totals with suffix cnt - 1. For example, cnt =
        ' 3 uses iUnitTot2 and the other fields ending in 2.
        For cnt = 1 To 4
            For i As Int16 = 1 To 7
                If i > 5 Then
                    If cnt = 1 Then
                        ' Each of the three sections repeats the RTF header, as in the day boxes,
                        ' and the service units line ends with a paragraph mark before the not
                        ' packed line.
                        templab = temphead & s12 & s4 & iUnitTot0.ToString() & " Units"

                        templab = templab & temphead & s12 & s12 & s4 & iUnitFPTot0.ToString() & " Flat packs"
                        templab = templab & temphead & s12 & s12 & s4 & iUnitSOTot0.ToString() & " Service units" & s12

                    End If
                    If cnt = 2 Then
                        templab = temphead & s12 & s4 & iUnitTot1.ToString() & " Units"

                        templab = templab & temphead & s12 & s12 & s4 & iUnitFPTot1.ToString() & " Flat packs"
                        templab = templab & temphead & s12 & s12 & s4 & iUnitSOTot1.ToString() & " Service units" & s12

                    End If
                    If cnt = 3 Then
                        templab = temphead & s12 & s4 & iUnitTot2.ToString() & " Units"

                        templab = templab & temphead & s12 & s12 & s4 & iUnitFPTot2.ToString() & " Flat packs"
                        templab = templab & temphead & s12 & s12 & s4 & iUnitSOTot2.ToString() & " Service units" & s12

                    End If
                    If cnt = 4 Then
                        templab = temphead & s12 & s4 & iUnitTot3.ToString() & " Units"

                        templab = templab & temphead & s12 & s12 & s4 & iUnitFPTot3.ToString() & " Flat packs"
                        templab = templab & temphead & s12 & s12 & s4 & iUnitSOTot3.ToString() & " Service units" & s12

                    End If
                    If cnt = 1 Then
                        ' A zero week total is shown in colour 3 and any other in colour 2.
                        If iUnitsNotPacked0 = 0 Then
                            templab = templab & s12 & s9 & iUnitsNotPacked0.ToString() & " Not Packed"
                        Else
                            templab = templab & s12 & s5 & iUnitsNotPacked0.ToString() & " Not Packed"
                        End If
                    End If
                    If cnt = 2 Then
                        If iUnitsNotPacked1 = 0 Then
                            templab = templab & s12 & s9 & iUnitsNotPacked1.ToString() & " Not Packed"
                        Else
                            templab = templab & s12 & s5 & iUnitsNotPacked1.ToString() & " Not Packed"
                        End If
                    End If
                    If cnt = 3 Then
                        If iUnitsNotPacked2 = 0 Then
                            templab = templab & s12 & s9 & iUnitsNotPacked2.ToString() & " Not Packed"
                        Else
                            templab = templab & s12 & s5 & iUnitsNotPacked2.ToString() & " Not Packed"
                        End If
                    End If
                    If cnt = 4 Then
                        If iUnitsNotPacked3 = 0 Then
                            templab = templab & s12 & s9 & iUnitsNotPacked3.ToString() & " Not Packed"

                        Else
                            templab = templab & s12 & s5 & iUnitsNotPacked3.ToString() & " Not Packed"
                        End If
                    End If

                    If i = 7 Then
                        ' The box is the day plus seven for each earlier week. For example, cnt =
                        ' 2 and i = 7 gives 7 + 7 = 14.
                        schedEst.SetBoxText(i + (7 * (cnt - 1)), templab)
                    End If
                Else

                End If

            Next
        Next
        schedEst.UpdateSched()
    End Sub

    ''' <summary>
    ''' Zeroes all sixteen week totals. The buttons call this before UpdateList, because UpdateList
    ''' adds to the totals instead of setting them.
    ''' </summary>
    Private Sub ResetVars()

        iUnitTot0 = 0
        iUnitTot1 = 0
        iUnitTot2 = 0
        iUnitTot3 = 0
        iUnitFPTot0 = 0
        iUnitFPTot1 = 0
        iUnitFPTot2 = 0
        iUnitFPTot3 = 0
        iUnitSOTot0 = 0
        iUnitSOTot1 = 0
        iUnitSOTot2 = 0
        iUnitSOTot3 = 0
        iUnitsNotPacked0 = 0
        iUnitsNotPacked1 = 0
        iUnitsNotPacked2 = 0
        iUnitsNotPacked3 = 0

    End Sub
    ''' <summary>
    ''' Re-queries the same four weeks, so the boxes show the database's current counts.
    ''' </summary>
    Private Sub btnRefreshSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSched.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim dtmp As Date
        dtmp = schedEst.dStartDate
        ' dStartDate is already a Monday after the last UpdateList, so passing it back keeps the
        ' range in place.
        schedEst.ChangeDate(dtmp)
        ResetVars()
        UpdateList()
        CalcTotals()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btForward.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' 28 days is the four weeks the grid shows, so the next block follows with no gap or
        ' overlap and still starts on a Monday.
        Dim dweeks As Int32 = 28
        schedEst.ChangeDate(schedEst.dStartDate.AddDays(dweeks))

        ResetVars()
        UpdateList()
        CalcTotals()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBack.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim dweeks As Int32 = 28

        ' Moves back by the same 28 days, to the four weeks just before the current ones.
        schedEst.ChangeDate(schedEst.dStartDate.AddDays(-dweeks))

        ResetVars()
        UpdateList()
        CalcTotals()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default


    End Sub

    Private Sub btThisWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btThisWeek.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim dtemp As Date
        dtemp = Now
        ' Now may fall on any weekday, and UpdateList then moves it back to that week's Monday.
        schedEst.ChangeDate(dtemp)
        ResetVars()
        UpdateList()
        CalcTotals()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
End Class
