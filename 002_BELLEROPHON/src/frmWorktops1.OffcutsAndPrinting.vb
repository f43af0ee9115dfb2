' Handles the worktop form's offcut, batch-save, print and copy actions, all driven by the
' ListBoxes laid out in flpanel1. The offcut and batch handlers run the same order query for the
' dtFrom to dtTo range. For each result row they build a control name, look up the matching
' ListBox in flpanel1 and parse its item text, taking colour and part from the box's Tag. Offcut
' saving writes s3WORKOFFCUTS rows. Batch saving writes s3WORKTOPBATCH rows under one new batch
' number and flags each order detail line; a second pass over "O"-prefixed boxes also marks the
' referenced offcut as used. Printing captures the panel into m_PrintBitmap and prints it through
' m_PrintDocument, whose PrintPage handler draws that bitmap.
Imports System.Data.OleDb
Imports ADODB
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Partial Public Class frmWorktops1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on m_PrintDocument_PrintPage follows whichever
    ''' PrintDocument is assigned here; btnPrint_Click assigns a new instance on every print, and
    ''' the handler is attached to it automatically.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument

    ''' <summary>
    ''' Only a return of 1 from cMsgBox goes ahead. For every query row it finds the ListBoxes named
    ''' sOURCODE followed by sSUPPCODE, and stores one offcut for each "Add to Stock" line.
    ''' </summary>
    Private Sub btOffCuts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If cMsgBox("Yes", "No", "Are you sure?", "Check offcuts into stock", False, False) = 1 Then
            Dim myBoxDets As frmWorktops1.myBox
            ' The query keeps order detail lines that have a positive length, stock type code 14,
            ' an activity date inside the picker range inclusive, live status, progress at or past
            ' cnstAMENDOVER, and the default supplier. The dates are written into the SQL as
            ' month/day/year literals, with the time of day dropped.
            Dim SQLstring As String = "SELECT DISTINCT s3STOCKSTRUCTURE.sz,s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE,s3STOCKSUPPLIERS.SYSID " & _
                                    "FROM         s3ORDERDETAIL INNER JOIN s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID " & _
                                    "INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                                    "INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
                                    "INNER JOIN s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID " & _
                                    "INNER JOIN s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID " & _
                                    "INNER JOIN s3STOCKCOLMATMATCHES ON s3ORDERDETAIL.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID " & _
                                    "INNER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND  s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE " & _
                                    "INNER JOIN s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND  s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID " & _
                                    "INNER JOIN s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND  s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID " & _
                                    "INNER JOIN s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND  s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                                    "WHERE     (s3ORDERDETAIL.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND (s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND  (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & cnstLIVEORDER & ") AND (s3ORDERS.ORDPROGRESS >= " & cnstAMENDOVER & ") AND  (s3STOCKSUPPS.sDEFAULT = 1) ORDER BY s3COLOURS.cNAME"
            Dim RS As New ADODB.Recordset
            Dim Connection As ADODB.Connection

            Connection = myDad.myConnection
            RS.ActiveConnection = Connection

            Try
                ' MoveFirst is wrapped in its own Try so an empty result, where ADO raises an
                ' error on MoveFirst, does not reach the outer Catch; the loop then starts at EOF
                ' and writes nothing.
                RS.Open(SQLstring)
                Try
                    RS.MoveFirst()
                Catch ex As Exception
                End Try
                lvTopList.Items.Clear()

                Do While RS.EOF <> True
                    Dim x As Integer = 0
                    ' Find with True also searches nested containers, and every control whose Name
                    ' matches is processed. Each match is treated as a ListBox below, so a control
                    ' of another type with this name throws into the outer Catch.
                    Dim fCon() As Control = flpanel1.Controls.Find(RS.Fields("sOURCODE").Value.ToString & RS.Fields("sSUPPCODE").Value.ToString, True)

                    Dim i As Integer = 0
                    Do While i < fCon.Length
                        Dim myList As ListBox = fCon(i)
                        Dim OffCutLength As Double = 0
                        ' The Tag is read as a myBox value, whose myCol and myProd become the
                        ' COLOUR and PART columns.
                        myBoxDets = myList.Tag

                        For j As Integer = 0 To myList.Items.Count - 1
                            If InStr(myList.Items(j), "Off Cut: ") > 0 Then
                                ' Takes up to 10 characters after the first ":" as the offcut
                                ' length. It applies to every later "Add to Stock" item in the
                                ' same box. The length resets to 0 for each box, so an "Add to
                                ' Stock" seen before any "Off Cut:" stores 0. Text that is not a
                                ' number throws into the outer Catch, which shows a message and
                                ' ends the loop.
                                OffCutLength = Mid(myList.Items(j), InStr(myList.Items(j), ":") + 1, 10)
                            End If
                            If InStr(myList.Items(j), "Add to Stock") > 0 Then
                                ' One offcut row is added per "Add to Stock" item, with USED set
                                ' to 'FALSE'. A failed insert is reported and skipped.
                                SQLstring = "INSERT INTO s3WORKOFFCUTS (SYSID,LENGTH,COLOUR,PART,USED) VALUES (?,?,?,?,'FALSE')"
                                Dim ocRray As New OleDbCommand
                                ' OleDb binds "?" markers by position, not by parameter name, so
                                ' the parameters must be added in the same order as the column
                                ' list in the INSERT.
                                ocRray.Parameters.AddWithValue("@SYSID", GetNewSeed(myDad))
                                ocRray.Parameters.AddWithValue("@LENGTH", OffCutLength)
                                ocRray.Parameters.AddWithValue("@COLOUR", myBoxDets.myCol.ToString)
                                ocRray.Parameters.AddWithValue("@PART", myBoxDets.myProd.ToString)
                                Try
                                    ocRray.Connection = myDad.myOleConnection
                                    ocRray.CommandText = SQLstring
                                    ' ExecuteScalar only runs the insert here; its return value is
                                    ' not used.
                                    ocRray.ExecuteScalar()
                                Catch ex As Exception
                                    cMsgBoxOK("OK", "Error on offcut line", "Error Saving Offcuts", True, True)
                                End Try

                            End If
                        Next
                        i += 1
                    Loop
                    RS.MoveNext()
                Loop
                RS.Close()
            Catch ex As Exception
                ' Any error outside a single insert stops the whole run with this message, for
                ' example a failed query or a matched control that is not a ListBox. Rows inserted
                ' before the error are not undone by this code.
                cMsgBoxOK("OK", "Error checking offcuts into stock", "Error Saving Offcuts", True, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the pixels currently on screen for flpanel1's client area into a new bitmap via
    ''' BitBlt with SRCCOPY, so only what is visible is captured: anything scrolled out of view or
    ''' covered by another window is missing or wrong in the image. The caller owns the returned
    ''' bitmap; btnPrint_Click disposes the previous one before the next capture.
    ''' </summary>
    Private Function GetFormImage() As Bitmap
        Dim FormGraphics As System.Drawing.Graphics = flpanel1.CreateGraphics()
        Dim PanelBitmap As Bitmap = New Bitmap(flpanel1.ClientSize.Width, flpanel1.ClientSize.Height, FormGraphics)
        Dim memoryGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(PanelBitmap)
        Dim dc1 As IntPtr = memoryGraphics.GetHdc()
        Dim dc2 As IntPtr = FormGraphics.GetHdc
        BitBlt(dc1, 0, 0, flpanel1.ClientSize.Width, flpanel1.ClientSize.Height, dc2, 0, 0, SRCCOPY)
        ' Both device contexts are released before their Graphics objects are disposed, because a
        ' Graphics cannot be used normally while an HDC taken with GetHdc is still held.
        FormGraphics.ReleaseHdc(dc2)
        memoryGraphics.ReleaseHdc(dc1)
        memoryGraphics.Dispose()
        FormGraphics.Dispose()
        Return PanelBitmap
    End Function

    ''' <summary>
    ''' The captured panel is drawn at the top-left corner of the page, not inside the margins.
    ''' Setting HasMorePages to False limits the job to one page, so any part of the image beyond
    ''' the page edge does not print.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim LeftMargin As Integer = e.MarginBounds.X + (e.MarginBounds.Width - m_PrintBitmap.Width) \ 2
        Dim TopMargin As Integer = e.MarginBounds.Y + (e.MarginBounds.Height - m_PrintBitmap.Height) \ 2
        LeftMargin = 0
        TopMargin = 0
        e.Graphics.DrawImage(m_PrintBitmap, LeftMargin, TopMargin)
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' The previous bitmap and document are disposed first so repeated prints do not leave GDI
    ''' objects behind. The panel is then captured again and printed in landscape colour straight to
    ''' the default printer, with no print dialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If m_PrintBitmap IsNot Nothing Then m_PrintBitmap.Dispose()
        If m_PrintDocument IsNot Nothing Then m_PrintDocument.Dispose()
        m_PrintBitmap = GetFormImage()
        m_PrintDocument = New Drawing.Printing.PrintDocument
        m_PrintDocument.DefaultPageSettings.Landscape = True
        m_PrintDocument.DefaultPageSettings.Color = True
        m_PrintDocument.Print()
    End Sub

    ''' <summary>
    ''' SourceControl is the control that cmsLV was opened on, so this one menu item copies
    ''' whichever list was right-clicked. The assignment needs that control to be a ListView.
    ''' </summary>
    Private Sub CopyListInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyListInformationToolStripMenuItem.Click
        Dim myList As ListView
        myList = cmsLV.SourceControl
        CopyListViewToClipboard(myList)
    End Sub

    ''' <summary>
    ''' Only a return of 1 from cMsgBox goes ahead. It writes one s3WORKTOPBATCH row for each order
    ''' line in the matching ListBoxes, all under a single batch number. It runs two passes over the
    ''' same recordset: the first for boxes named sZ plus sSUPPCODE, the second for boxes prefixed
    ''' with "O", whose lines also reference an offcut.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If cMsgBox("Yes", "No", "Are you sure?", "Save Batch", False, False) = 1 Then
            Dim myBoxDets As frmWorktops1.myBox
            Dim SQLstring As String = "SELECT DISTINCT s3STOCKSTRUCTURE.sz, s3COLOURS.cNAME, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE,s3STOCKSUPPLIERS.SYSID " & _
                                    "FROM         s3ORDERDETAIL INNER JOIN s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID " & _
                                    "INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                                    "INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
                                    "INNER JOIN s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID " & _
                                    "INNER JOIN s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID " & _
                                    "INNER JOIN s3STOCKCOLMATMATCHES ON s3ORDERDETAIL.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID " & _
                                    "INNER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND  s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE " & _
                                    "INNER JOIN s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND  s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID " & _
                                    "INNER JOIN s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND  s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID " & _
                                    "INNER JOIN s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND  s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                                    "WHERE     (s3ORDERDETAIL.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND (s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND  (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & cnstLIVEORDER & ") AND (s3ORDERS.ORDPROGRESS >= " & cnstAMENDOVER & ") AND  (s3STOCKSUPPS.sDEFAULT = 1) ORDER BY s3COLOURS.cNAME"
            Dim RS As New ADODB.Recordset
            Dim Connection As ADODB.Connection

            Connection = myDad.myConnection
            RS.ActiveConnection = Connection

            Try
                RS.Open(SQLstring)
                ' Unlike the offcut handler, this MoveFirst has no guard. An empty result raises
                ' an error that goes to the outer Catch with the support message, and nothing is
                ' written.
                RS.MoveFirst()

                lvTopList.Items.Clear()
                ' One batch number serves every row of this click. It is "WB" plus GetNewCode's
                ' text from the third character on, at most 20 characters, trimmed.
                Dim batNum As String = "WB" & Trim(Mid(GetNewCode(myDad), 3, 20))
                Dim doneBoxes As New System.Collections.Generic.List(Of String)
                Do While RS.EOF <> True
                    Dim x As Integer = 0
                    Dim boxName As String = RS.Fields("sZ").Value.ToString & RS.Fields("sSUPPCODE").Value.ToString
                    Dim fCon() As Control = flpanel1.Controls.Find(boxName, True)
                    ' The query is DISTINCT over more columns than the box name uses, so the same
                    ' sZ and sSUPPCODE pair can return on several rows. doneBoxes makes each box
                    ' be written only once, and it is kept for the second pass.
                    If doneBoxes.Contains(boxName) Then fCon = New Control() {} Else doneBoxes.Add(boxName)

                    Dim i As Integer = 0
                    Do While i < fCon.Length
                        Dim myList As ListBox = fCon(i)
                        ' Each ListBox gets one "WT" top code, built the same way as the batch
                        ' number, and every line written from that box shares it.
                        Dim topCode As String = "WT" & Trim(Mid(GetNewCode(myDad), 3, 20))
                        Dim totLen As Double = 0
                        myBoxDets = myList.Tag
                        For j As Integer = 0 To myList.Items.Count - 1
                            ' Skips empty or one-character items, items starting with three
                            ' spaces, and items starting with "Off", "Dis" or "Add", so only order
                            ' lines reach the parsing below.
                            If myList.Items(j).ToString.Length <= 1 Or Mid$(myList.Items(j), 1, 3) = "   " Or Mid$(myList.Items(j), 1, 3) = "Off" Or Mid$(myList.Items(j), 1, 3) = "Dis" Or Mid$(myList.Items(j), 1, 3) = "Add" Then

                            Else
                                ' Example: for "2400: SO12345 |987" the length is the text before
                                ' the first colon, "2400". wSONO runs from just after "SO" up to
                                ' the character before "|" and leaves that character out, giving
                                ' "12345" after trimming. wORDDET is up to 20 characters after
                                ' "|", "987". An item with no ":" or no "|" produces a negative
                                ' Mid length, which throws into the outer Catch and ends the save.
                                Dim myLength As String = Trim(Mid$(myList.Items(j), 1, InStr(myList.Items(j), ":") - 1))
                                Dim myDepth As String = Trim(Mid$(myList.Items(j), InStr(myList.Items(j), "SO") + 2, InStr(myList.Items(j), "|") - 1 - (InStr(myList.Items(j), "SO") + 2)))
                                Dim myORDDET As String = Trim(Mid$(myList.Items(j), InStr(myList.Items(j), "|") + 1, 20))

                                ' Lines from the first-pass boxes start with wDONE 'FALSE' and
                                ' wOFF 0. wDATE and wDATETO store the picker range as
                                ' month/day/year strings.
                                SQLstring = "INSERT INTO s3WORKTOPBATCH (SYSID,wBATCH,wTOPCODE,wDATE,wLen,wCOL,wPART,wSONO,wDATETO,wORDDET,wDONE,wOFF) VALUES (?,?,?,?,?,?,?,?,?,?,'FALSE',0)"
                                Dim ocRray As New OleDbCommand
                                ocRray.Parameters.AddWithValue("@SYSID", GetNewSeed(myDad))
                                ocRray.Parameters.AddWithValue("@wBATCH", batNum)
                                ocRray.Parameters.AddWithValue("@wTOPCODE", topCode)
                                ocRray.Parameters.AddWithValue("@wDATE", Format(dtFrom.Value, "MM/dd/yyyy"))
                                ocRray.Parameters.AddWithValue("@wLen", myLength)
                                ocRray.Parameters.AddWithValue("@wCOL", myBoxDets.myCol.ToString)
                                ocRray.Parameters.AddWithValue("@wPART", myBoxDets.myProd.ToString)
                                ocRray.Parameters.AddWithValue("@wSONO", myDepth)
                                ocRray.Parameters.AddWithValue("@wDATETO", Format(dtTo.Value, "MM/dd/yyyy"))
                                ocRray.Parameters.AddWithValue("@wORDDET", myORDDET)
                                Try
                                    ocRray.Connection = myDad.myOleConnection
                                    ocRray.CommandText = SQLstring
                                    ocRray.ExecuteScalar()
                                    ' The order detail flag is set only after its batch insert
                                    ' succeeds, because both commands share one Try. The
                                    ' parameters are cleared so the single "?" binds to myORDDET.
                                    SQLstring = "UPDATE s3ORDERDETAIL SET sWTOPORD='True' WHERE SYSID=?"
                                    ocRray.Connection = myDad.myOleConnection
                                    ocRray.CommandText = SQLstring
                                    ocRray.Parameters.Clear()
                                    ocRray.Parameters.AddWithValue("@SYSID", myORDDET)
                                    ocRray.ExecuteScalar()
                                Catch ex As Exception
                                    ' A failed line is reported and the loop goes on to the next
                                    ' item; nothing already written is undone here.
                                    cMsgBoxOK("OK", "Error on batch line", "Error Saving Batch", True, True)
                                End Try
                            End If
                        Next
                        i += 1
                    Loop
                    RS.MoveNext()
                Loop

                ' The second pass rewinds the same recordset. Box names here are "O" plus sZ plus
                ' the supplier code after StripCodeAfterSpace. These names never match the first
                ' pass's names, so the shared doneBoxes only removes repeats within this pass.
                RS.MoveFirst()
                Do While RS.EOF <> True
                    Dim x As Integer = 0
                    Dim tcd As String = RS.Fields("sSUPPCODE").Value
                    tcd = StripCodeAfterSpace(tcd)
                    Dim boxName As String = "O" & RS.Fields("sZ").Value.ToString & tcd
                    Dim fCon() As Control = flpanel1.Controls.Find(boxName, True)
                    If doneBoxes.Contains(boxName) Then fCon = New Control() {} Else doneBoxes.Add(boxName)
                    Dim i As Integer = 0
                    Do While i < fCon.Length
                        Dim myList As ListBox = fCon(i)
                        Dim topCode As String = "WT" & Trim(Mid(GetNewCode(myDad), 3, 20))
                        Dim totLen As Double = 0
                        myBoxDets = myList.Tag
                        For j As Integer = 0 To myList.Items.Count - 1
                            If myList.Items(j).ToString.Length <= 1 Or Mid$(myList.Items(j), 1, 3) = "   " Or Mid$(myList.Items(j), 1, 3) = "Off" Or Mid$(myList.Items(j), 1, 3) = "Dis" Or Mid$(myList.Items(j), 1, 3) = "Add" Then

                            Else
                                Dim myLength As String = Trim(Mid$(myList.Items(j), 1, InStr(myList.Items(j), ":") - 1))
                                Dim myDepth As String = Trim(Mid$(myList.Items(j), InStr(myList.Items(j), "SO") + 2, InStr(myList.Items(j), "|") - 1 - (InStr(myList.Items(j), "SO") + 2)))
                                Dim myORDDET As String = Trim(Mid$(myList.Items(j), InStr(myList.Items(j), "|") + 1, 20))
                                ' Takes the text of the first control named "LL" under the
                                ' ListBox's parent, reads up to 20 characters from the 11th, then
                                ' keeps only the part before the first space. This value is stored
                                ' in wOFF and used below as the s3WORKOFFCUTS SYSID. If no "LL"
                                ' control exists, or the trimmed text has no space, an exception
                                ' ends the whole save in the outer Catch.
                                Dim myAddDet As String = Trim(Mid$(myList.Parent.Controls.Find("LL", True)(0).Text, 11, 20))
                                myAddDet = Mid(myAddDet, 1, InStr(myAddDet, " ") - 1)
                                ' The same insert as the first pass, except wOFF is bound from the
                                ' "LL" value rather than fixed at 0.
                                SQLstring = "INSERT INTO s3WORKTOPBATCH (SYSID,wBATCH,wTOPCODE,wDATE,wLen,wCOL,wPART,wSONO,wDATETO,wORDDET,wDONE,wOFF) VALUES (?,?,?,?,?,?,?,?,?,?,'FALSE',?)"
                                Dim ocRray As New OleDbCommand
                                ocRray.Parameters.AddWithValue("@SYSID", GetNewSeed(myDad))
                                ocRray.Parameters.AddWithValue("@wBATCH", batNum)
                                ocRray.Parameters.AddWithValue("@wTOPCODE", topCode)
                                ocRray.Parameters.AddWithValue("@wDATE", Format(dtFrom.Value, "MM/dd/yyyy"))
                                ocRray.Parameters.AddWithValue("@wLen", myLength)
                                ocRray.Parameters.AddWithValue("@wCOL", myBoxDets.myCol.ToString)
                                ocRray.Parameters.AddWithValue("@wPART", myBoxDets.myProd.ToString)
                                ocRray.Parameters.AddWithValue("@wSONO", myDepth)
                                ocRray.Parameters.AddWithValue("@wDATETO", Format(dtTo.Value, "MM/dd/yyyy"))
                                ocRray.Parameters.AddWithValue("@wORDDET", myORDDET)
                                ocRray.Parameters.AddWithValue("@wOFF", myAddDet)
                                ' lineSaved becomes True as soon as the batch insert runs. A later
                                ' failure in the order detail update therefore does not stop the
                                ' offcut from being marked used.
                                Dim lineSaved As Boolean = False
                                Try
                                    ocRray.Connection = myDad.myOleConnection
                                    ocRray.CommandText = SQLstring
                                    ocRray.ExecuteScalar()
                                    lineSaved = True
                                    SQLstring = "UPDATE s3ORDERDETAIL SET sWTOPORD='True' WHERE SYSID=?"
                                    ocRray.Connection = myDad.myOleConnection
                                    ocRray.CommandText = SQLstring
                                    ocRray.Parameters.Clear()
                                    ocRray.Parameters.AddWithValue("@SYSID", myORDDET)
                                    ocRray.ExecuteScalar()
                                Catch ex As Exception
                                    cMsgBoxOK("OK", "Error on batch line", "Error Saving Batch", True, True)
                                End Try
                                ' The offcut is marked used only when the batch insert above
                                ' succeeded. The command still has the connection
                                ' set in the previous Try.
                                SQLstring = "UPDATE s3WORKOFFCUTS SET USED='TRUE' WHERE SYSID=?"
                                Try
                                    If Not lineSaved Then Exit Try
                                    ocRray.CommandText = SQLstring
                                    ocRray.Parameters.Clear()
                                    ocRray.Parameters.AddWithValue("@SYSID", myAddDet)
                                    ocRray.ExecuteScalar()
                                Catch ex As Exception
                                    cMsgBoxOK("OK", "Error on update offcuts", "Error Saving Batch", True, True)
                                End Try
                                ' RefreshOffCuts runs after every order line handled in this pass,
                                ' including lines whose insert failed, not once at the end.
                                RefreshOffCuts()
                            End If
                        Next
                        i += 1
                    Loop
                    RS.MoveNext()
                Loop


                RS.Close()

                ' This success message appears even when individual lines showed errors, because
                ' those errors are caught line by line.
                cMsgBoxOK("OK", "Success, Batch No: " & batNum, "Saved Batch", False, True)
            Catch ex As Exception
                ' Reached on errors outside the per-line Try blocks, such as a failed query, an
                ' empty result or a parse failure.
                cMsgBoxOK("OK", "Error Contact support quote 0XBBTC3568346", "Error Saving Batch", True, True)
            Finally
                ' The Close after the loops is skipped when an exception happens earlier, so the
                ' recordset is closed here if it is still open.
                If RS.State <> ObjectStateEnum.adStateClosed Then RS.Close()
            End Try
        End If
    End Sub
End Class
