' Handles three actions on the worktop screen: checking offcuts into stock, printing a snapshot of
' the layout panel, and saving a worktop batch. Both database actions run the same query for
' worktop order lines between dtFrom and dtTo. Each result row is mapped to list boxes inside
' flpanel1, found by a name built from sOURCODE and sSUPPCODE. Each list box carries a myBox in
' its Tag that gives the colour and part, and its text items are parsed back into values for
' inserts. Printing is split: btnPrint_Click captures flpanel1 into m_PrintBitmap and creates
' m_PrintDocument, and that document's PrintPage handler draws the bitmap.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Partial Public Class frmWorktops
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After confirmation, writes one s3WORKOFFCUTS row for each "Add to Stock" item in every
    ''' matching list box, using the length from the nearest "Off Cut: " item above it in the same
    ''' box.
    ''' </summary>
    Private Sub btOffCuts_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If cMsgBox("Yes", "No", "Are you sure?", "Check offcuts into stock", False, False) = 1 Then
            Dim strSQL As String
            ' The query keeps worktop lines (sTYPECODE 14) with a positive length, from live
            ' orders at or beyond cnstAMENDOVER progress, using the default supplier. The sACTDATE
            ' range includes both picker dates, which are embedded as MM/dd/yyyy text.
            strSQL = "SELECT DISTINCT s3STOCKSTRUCTURE.sz,s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME, s3STOCKSUPPS.sSUPPID, " & _
            "s3STOCKSUPPLIERS.sSUPPCODE,s3STOCKSUPPLIERS.SYSID FROM         s3ORDERDETAIL INNER JOIN " & _
            "s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID INNER JOIN" & _
            " s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN" & _
            " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN" & _
            " s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN" & _
            " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN" & _
            " s3STOCKCOLMATMATCHES ON s3ORDERDETAIL.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID" & _
            " INNER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
            " s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN s3STOCKRANGECOSTING" & _
            " ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID" & _
            " AND  s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN s3STOCKSUPPS ON" & _
            " s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
            " s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN s3STOCKSUPPLIERS ON" & _
            " s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
            " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE     (s3ORDERDETAIL.sLENGTH > 0) AND" & _
            " (s3STOCKTYPES.sTYPECODE = 14) AND (s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND " & _
            " (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & cnstLIVEORDER & _
            ") AND (s3ORDERS.ORDPROGRESS >= " & cnstAMENDOVER & _
            ") AND  (s3STOCKSUPPS.sDEFAULT = 1) ORDER BY s3COLOURS.cNAME"
            Dim myRes As New ADODB.Recordset
            myRes.ActiveConnection = myDad.myConnection
            Try
                myRes.Open(strSQL)
                myRes.MoveFirst()
                lvTopList.Items.Clear()
                Do While Not myRes.EOF
                    Dim myWTop As ListBox
                    Dim myCntr As Integer = 0

                    ' Controls.Find searches flpanel1 recursively for controls whose Name is the
                    ' source code followed by the supplier code. Each match is treated as a
                    ' ListBox whose Tag holds a myBox.
                    Dim myGrp() As Control = flpanel1.Controls.Find(myRes.Fields("sOURCODE").Value.ToString & myRes.Fields("sSUPPCODE").Value.ToString, True)
                    For myI As Integer = 0 To myGrp.Length - 1
                        myWTop = myGrp(myI)

                        Dim myWidth As Double = 0
                        Dim myBoxData As myBox = CType(myWTop.Tag, myBox)

                        For n As Integer = 0 To myWTop.Items.Count - 1
                            If InStr(myWTop.Items(n), "Off Cut: ") > 0 Then
                                ' Takes up to 10 characters after the first colon, so "Off Cut:
                                ' 1234.5" gives 1234.5. myWidth keeps that value for later "Add to
                                ' Stock" items in the same box and starts again at 0 for each box.
                                myWidth = CDbl(Mid(myWTop.Items(n), InStr(myWTop.Items(n), ":") + 1, 10))
                            End If
                            If InStr(myWTop.Items(n), "Add to Stock") > 0 Then
                                ' A new offcut goes into stock unused. A failed insert is reported
                                ' and the remaining lines still run.
                                Dim strSQL2 As String = "INSERT INTO s3WORKOFFCUTS (SYSID,LENGTH,COLOUR,PART,USED) VALUES (" & _
                            GetNewSeed(myDad).ToString & "," & myWidth.ToString & "," & myBoxData.myCol.ToString & "," & _
                            myBoxData.myProd.ToString & ",'FALSE')"
                                Dim myCmd2 As New OleDb.OleDbCommand
                                Try
                                    myCmd2.Connection = myDad.myOleConnection
                                    myCmd2.CommandText = strSQL2
                                    ' ExecuteScalar runs the insert, and its return value is
                                    ' ignored.
                                    myCmd2.ExecuteScalar()
                                Catch ex As Exception
                                    cMsgBoxOK("OK", "Error on offcut line", "Check offcuts into stock", True, True)
                                End Try
                            End If
                        Next

                    Next

                    myRes.MoveNext()
                Loop
                myRes.Close()
            Catch ex As Exception
                cMsgBoxOK("OK", "Error checking offcuts into stock", "Check offcuts into stock", True, True)
            Finally
                ' Closes the recordset only if an exception left it open; on the normal path it
                ' has already been closed above.
                If myRes.State = ADODB.ObjectStateEnum.adStateOpen Then myRes.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Recreated on every print by btnPrint_Click. Because it is declared WithEvents,
    ''' m_PrintDocument_PrintPage follows whichever instance is currently assigned.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument

    ' Capture the form image and copy it to a Bitmap.
    Private Function GetFormImage() As Bitmap
        ' Get the form's Graphics object.
        Dim frm_gr As Graphics = Me.flpanel1.CreateGraphics()

        ' Make the Bitmap.
        Dim bm As New Bitmap( _
            Me.flpanel1.ClientSize.Width, _
            Me.flpanel1.ClientSize.Height, _
            frm_gr)

        ' Make a Graphics object for the Bitmap.
        Dim bm_gr As Graphics = Graphics.FromImage(bm)

        ' Get device contexts.
        Dim dc2 As IntPtr = bm_gr.GetHdc
        ' Both device contexts must be taken before BitBlt and released before the Graphics
        ' objects are disposed or the bitmap is used, because a Graphics holding an HDC can't be
        ' drawn on. The copy reads the panel's current on-screen pixels, sized to its client area.
        Dim dc1 As IntPtr = frm_gr.GetHdc

        ' Copy the image.
        BitBlt( _
            dc2, 0, 0, Me.flpanel1.ClientSize.Width, _
            Me.flpanel1.ClientSize.Height, dc1, 0, 0, _
            SRCCOPY)

        ' Release the device contexts.
        frm_gr.ReleaseHdc(dc1)
        bm_gr.ReleaseHdc(dc2)
        bm_gr.Dispose()
        frm_gr.Dispose()

        ' Return the result.
        Return bm
    End Function

    ''' <summary>
    ''' Draws the captured bitmap once. Because HasMorePages is False, the job always has a single
    ''' page.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage( _
        ByVal sender As Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles m_PrintDocument.PrintPage
        Dim new_x As Integer
        Dim new_y As Integer
        ' A centred position inside MarginBounds is worked out here, but both coordinates are then
        ' set to zero. The bitmap is therefore drawn at the graphics origin, with no fitting to
        ' the margins.
        new_x = e.MarginBounds.X + _
            (e.MarginBounds.Width - m_PrintBitmap.Width) \ 2
        new_y = e.MarginBounds.Y + _
            (e.MarginBounds.Height - m_PrintBitmap.Height) \ 2
        new_x = 0
        new_y = 0
        e.Graphics.DrawImage(m_PrintBitmap, new_x, new_y)

        e.HasMorePages = False
    End Sub

    ' Print.
    Private Sub btnPrint_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The previous capture and document are disposed before being replaced. m_PrintBitmap must
        ' be assigned before Print, because PrintPage reads it.
        If m_PrintBitmap IsNot Nothing Then m_PrintBitmap.Dispose()
        If m_PrintDocument IsNot Nothing Then m_PrintDocument.Dispose()
        m_PrintBitmap = GetFormImage()
        m_PrintDocument = New PrintDocument()
        m_PrintDocument.DefaultPageSettings.Landscape = True
        m_PrintDocument.DefaultPageSettings.Color = True
        ' The document keeps its default printer settings, so the landscape colour job goes to the
        ' system default printer and raises PrintPage.
        m_PrintDocument.Print()
    End Sub

    Private Sub CopyListInformationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyListInformationToolStripMenuItem.Click
        ' SourceControl is the control whose right-click opened cmsLV, so one menu can copy
        ' whichever list it is attached to. The assignment assumes that control is a ListView.
        Dim myLV As ListView = cmsLV.SourceControl
        CopyListViewToClipboard(myLV)
    End Sub

    ''' <summary>
    ''' Saves a worktop batch in two passes over the same query results: first the standard boxes,
    ''' then the offcut boxes. Each listed order line becomes an s3WORKTOPBATCH row, its order
    ''' detail is flagged as ordered, and offcuts are marked used. All rows share one batch code,
    ''' and each box gets its own top code.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If cMsgBox("Yes", "No", "Are you sure?", "Save Batch", False, False) = 1 Then

            Dim strSQL As String
            strSQL = "SELECT DISTINCT s3STOCKSTRUCTURE.sz,s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME, s3STOCKSUPPS.sSUPPID, " & _
            "s3STOCKSUPPLIERS.sSUPPCODE,s3STOCKSUPPLIERS.SYSID FROM         s3ORDERDETAIL INNER JOIN " & _
            "s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID INNER JOIN" & _
            " s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN" & _
            " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN" & _
            " s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN" & _
            " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN" & _
            " s3STOCKCOLMATMATCHES ON s3ORDERDETAIL.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID" & _
            " INNER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
            " s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN s3STOCKRANGECOSTING" & _
            " ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID" & _
            " AND  s3ORDERDETAIL.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN s3STOCKSUPPS ON" & _
            " s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
            " s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN s3STOCKSUPPLIERS ON" & _
            " s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
            " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE     (s3ORDERDETAIL.sLENGTH > 0) AND" & _
            " (s3STOCKTYPES.sTYPECODE = 14) AND (s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND " & _
            " (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & cnstLIVEORDER & _
            ") AND (s3ORDERS.ORDPROGRESS >= " & cnstAMENDOVER & _
            ") AND  (s3STOCKSUPPS.sDEFAULT = 1) ORDER BY s3COLOURS.cNAME"
            Dim myRes As New ADODB.Recordset
            myRes.ActiveConnection = myDad.myConnection
            Try
                myRes.Open(strSQL)
                myRes.MoveFirst()
                lvTopList.Items.Clear()
                ' The batch code is "WB" plus the result of GetNewCode with its first two
                ' characters dropped, capped at 20 characters and trimmed. Top codes below follow
                ' the same pattern with "WT".
                Dim myBatchCode As String = "WB" & Trim(Mid(GetNewCode(myDad), 3, 20))
                ' Shared by both passes so that each box is written only once. The "O" prefix in
                ' the second pass keeps offcut box names apart from standard ones.
                Dim doneBoxes As New System.Collections.Generic.List(Of String)
                Do While Not myRes.EOF
                    Dim myWTop As ListBox
                    Dim myCntr As Integer = 0

                    Dim boxName As String = myRes.Fields("sOURCODE").Value.ToString & myRes.Fields("sSUPPCODE").Value.ToString
                    Dim myGrp() As Control = flpanel1.Controls.Find(boxName, True)
                    ' DISTINCT also covers sz, colour and supplier columns, so two rows can give
                    ' the same box name. Replacing the matches with an empty array skips the
                    ' repeat.
                    If doneBoxes.Contains(boxName) Then myGrp = New Control() {} Else doneBoxes.Add(boxName)
                    For myI As Integer = 0 To myGrp.Length - 1
                        myWTop = myGrp(myI)
                        Dim myTopCode As String = "WT" & Trim(Mid(GetNewCode(myDad), 3, 20))
                        Dim myWidth As Double = 0
                        Dim myBoxData As myBox = CType(myWTop.Tag, myBox)

                        For n As Integer = 0 To myWTop.Items.Count - 1
                            ' Only order-line items are saved. Items of one character or less,
                            ' items starting with three spaces, and items starting with "Off",
                            ' "Dis" or "Add" are skipped.
                            If myWTop.Items(n).ToString.Length <= 1 Or Mid(myWTop.Items(n), 1, 3) = "   " Or Mid(myWTop.Items(n), 1, 3) = "Off" Or Mid(myWTop.Items(n), 1, 3) = "Dis" Or Mid(myWTop.Items(n), 1, 3) = "Add" Then
                            Else
                                ' An item such as "2400 : SO12345 |678" splits into three parts.
                                ' The length "2400" is the text before the colon. The sales order
                                ' "12345" runs from after "SO" to the character before "|",
                                ' trimmed. The order detail id "678" is up to 20 characters after
                                ' "|".
                                Dim myLen As String = Trim(Mid(myWTop.Items(n), 1, InStr(myWTop.Items(n), ":") - 1))
                                Dim mySO As String = Trim(Mid(myWTop.Items(n), InStr(myWTop.Items(n), "SO") + 2, InStr(myWTop.Items(n), "|") - 1 - (InStr(myWTop.Items(n), "SO") + 2)))
                                Dim myDet As String = Trim(Mid(myWTop.Items(n), InStr(myWTop.Items(n), "|") + 1, 20))
                                ' OleDb parameters bind by position, not by name, so the
                                ' AddWithValue calls must follow the order of the ? marks: wLen,
                                ' wSONO, wORDDET. wDONE starts as 'FALSE', and wOFF is 0 for lines
                                ' not cut from an offcut.
                                Dim strSQL2 As String = "INSERT INTO s3WORKTOPBATCH (SYSID,wBATCH,wTOPCODE,wDATE,wLen,wCOL,wPART,wSONO,wDATETO,wORDDET,wDONE,wOFF) VALUES (" & _
                                GetNewSeed(myDad).ToString & ",'" & myBatchCode & "','" & myTopCode & "','" & Format(dtFrom.Value, "MM/dd/yyyy") & "',?" & _
                                "," & myBoxData.myCol.ToString & "," & myBoxData.myProd.ToString & ",?,'" & Format(dtTo.Value, "MM/dd/yyyy") & "',?,'FALSE',0)"
                                Dim myCmd2 As New OleDb.OleDbCommand
                                Try
                                    myCmd2.Connection = myDad.myOleConnection
                                    myCmd2.CommandText = strSQL2
                                    myCmd2.Parameters.AddWithValue("wLen", myLen)
                                    myCmd2.Parameters.AddWithValue("wSONO", mySO)
                                    myCmd2.Parameters.AddWithValue("wORDDET", myDet)
                                    myCmd2.ExecuteScalar()
                                    ' The command is reused, so its parameters are cleared first;
                                    ' otherwise the leftover wLen value would bind to this single
                                    ' ? instead of the order detail id. The update flags sWTOPORD
                                    ' on the order detail whose SYSID was parsed after "|".
                                    strSQL2 = "UPDATE s3ORDERDETAIL SET sWTOPORD='True' WHERE SYSID=?"
                                    myCmd2.Connection = myDad.myOleConnection
                                    myCmd2.CommandText = strSQL2
                                    myCmd2.Parameters.Clear()
                                    myCmd2.Parameters.AddWithValue("SYSID", myDet)
                                    myCmd2.ExecuteScalar()
                                Catch ex As Exception
                                    ' A failed line only shows this message. The loops carry on
                                    ' and the success message still appears at the end.
                                    cMsgBoxOK("OK", "Error on batch line", "Error Saving Batch", True, True)
                                End Try

                            End If
                        Next

                    Next
                    myRes.MoveNext()
                Loop
                ' Rewinds the same recordset and repeats the walk for the offcut boxes, whose
                ' names are the standard names prefixed with "O".
                myRes.MoveFirst()
                Do While Not myRes.EOF
                    Dim myCntr As Integer = 0
                    Dim boxName As String = "O" & myRes.Fields("sOURCODE").Value.ToString & myRes.Fields("sSUPPCODE").Value.ToString
                    Dim myGrp() As Control = flpanel1.Controls.Find(boxName, True)
                    If doneBoxes.Contains(boxName) Then myGrp = New Control() {} Else doneBoxes.Add(boxName)

                    For myI As Integer = 0 To myGrp.Length - 1
                        Dim myWTop As ListBox
                        myWTop = myGrp(myI)
                        Dim myTopCode As String = "WT" & Trim(Mid(GetNewCode(myDad), 3, 20))
                        Dim myWidth As Double = 0
                        Dim myBoxData As myBox = CType(myWTop.Tag, myBox)

                        For n As Integer = 0 To myWTop.Items.Count - 1
                            If myWTop.Items(n).ToString.Length <= 1 Or Mid(myWTop.Items(n), 1, 3) = "   " Or Mid(myWTop.Items(n), 1, 3) = "Off" Or Mid(myWTop.Items(n), 1, 3) = "Dis" Or Mid(myWTop.Items(n), 1, 3) = "Add" Then
                            Else
                                Dim myLen As String = Trim(Mid(myWTop.Items(n), 1, InStr(myWTop.Items(n), ":") - 1))
                                Dim mySO As String = Trim(Mid(myWTop.Items(n), InStr(myWTop.Items(n), "SO") + 2, InStr(myWTop.Items(n), "|") - 1 - (InStr(myWTop.Items(n), "SO") + 2)))
                                Dim myDet As String = Trim(Mid(myWTop.Items(n), InStr(myWTop.Items(n), "|") + 1, 20))
                                ' The offcut id is read from a control named "LL" under the list
                                ' box's parent. It is the text from the 11th character, trimmed,
                                ' up to the first space, so a remainder of "5521 1800" gives
                                ' "5521". Without such a space, Mid gets a negative length and
                                ' raises, and the outer handler ends the whole save.
                                Dim myOff As String = Trim(Mid(myWTop.Parent.Controls.Find("LL", True)(0).Text, 11, 20))
                                myOff = Mid(myOff, 1, InStr(myOff, " ") - 1)
                                ' The same insert as in the first pass, with wOFF as a fourth
                                ' positional parameter holding the offcut id.
                                Dim strSQL2 As String = "INSERT INTO s3WORKTOPBATCH (SYSID,wBATCH,wTOPCODE,wDATE,wLen,wCOL,wPART,wSONO,wDATETO,wORDDET,wDONE,wOFF) VALUES (" & _
                                GetNewSeed(myDad).ToString & ",'" & myBatchCode & "','" & myTopCode & "','" & Format(dtFrom.Value, "MM/dd/yyyy") & "',?" & _
                                "," & myBoxData.myCol.ToString & "," & myBoxData.myProd.ToString & ",?,'" & Format(dtTo.Value, "MM/dd/yyyy") & "',?,'FALSE',?)"
                                Dim myCmd2 As New OleDb.OleDbCommand
                                ' lineSaved becomes true once the batch row is inserted, before
                                ' the order detail update. The offcut is therefore still marked
                                ' used when only that update fails.
                                Dim lineSaved As Boolean = False
                                Try
                                    myCmd2.Connection = myDad.myOleConnection
                                    myCmd2.CommandText = strSQL2
                                    myCmd2.Parameters.AddWithValue("wLen", myLen)
                                    myCmd2.Parameters.AddWithValue("wSONO", mySO)
                                    myCmd2.Parameters.AddWithValue("wORDDET", myDet)
                                    myCmd2.Parameters.AddWithValue("wOFF", myOff)
                                    myCmd2.ExecuteScalar()
                                    lineSaved = True
                                    strSQL2 = "UPDATE s3ORDERDETAIL SET sWTOPORD='True' WHERE SYSID=?"
                                    myCmd2.Connection = myDad.myOleConnection
                                    myCmd2.CommandText = strSQL2
                                    myCmd2.Parameters.Clear()
                                    myCmd2.Parameters.AddWithValue("SYSID", myDet)
                                    myCmd2.ExecuteScalar()
                                Catch ex As Exception
                                    cMsgBoxOK("OK", "Error on batch line", "Error Saving Batch", True, True)
                                End Try
                                ' The offcut is marked used only when the batch line above was
                                ' saved.
                                strSQL2 = "UPDATE s3WORKOFFCUTS SET USED='TRUE' WHERE SYSID=?"
                                Try
                                    ' Exit Try skips the update when the insert failed. The
                                    ' command's connection is already set from the insert attempt.
                                    If Not lineSaved Then Exit Try
                                    myCmd2.CommandText = strSQL2
                                    myCmd2.Parameters.Clear()
                                    myCmd2.Parameters.AddWithValue("SYSID", myOff)
                                    myCmd2.ExecuteScalar()
                                Catch ex As Exception
                                    cMsgBoxOK("OK", "Error on update offcuts", "Error Saving Batch", True, True)
                                End Try
                                ' RefreshOffCuts runs after every offcut line, whether it saved or
                                ' not, rather than once per batch.
                                RefreshOffCuts()
                            End If
                        Next

                    Next
                    myRes.MoveNext()
                Loop
                myRes.Close()
                ' Reached after both passes even if individual lines reported errors.
                cMsgBoxOK("OK", "Success, Batch No: " & myBatchCode, "Saved Batch", False, True)
            Catch ex As Exception
                ' Any exception outside the per-line handlers, including one from the first query,
                ' ends the save here. No transaction wraps the inserts, so rows already written
                ' stay in the database.
                cMsgBoxOK("OK", "Error Contact support quote 0XBBTC3568346", "Error Saving Batch", True, True)
            Finally
                If myRes.State = ADODB.ObjectStateEnum.adStateOpen Then myRes.Close()
            End Try
        End If

    End Sub

End Class
