' Prints two kinds of box labels for an order and maintains the boxes' contents and progress.
' PrintDocumentOnPrintPageFromDLL draws a collated-items label for the box in GlblBoxID.
' PrintDocumentOnPrintPageFromDLL2 draws a contents label from the rows already loaded in
' GridViewTemp, then lists every nested box that GetAllBoxIDs returns. The button handlers delete
' boxes, take ticked items out, mark missing items as back in the box and change box progress.
' Each writes straight to the database and then reloads the tree (RefreshBoxes1) or the item grid
' (PopulateBox). btnBoxProg_Click fills myListBox before UpdateBoxProg reads it, so that list is
' state the two methods share and the order of the calls matters.
Option Explicit On 
Imports ADODB
Imports System.Data.OleDb
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors

Partial Public Class frmBoxColl
    Inherits DevExpress.XtraEditors.XtraForm


    'Printing Routines
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        ' The box comes from the shared GlblBoxID, not from the tree selection, so GlblBoxID must
        ' be set before the print job starts.
        Dim myRowID As String = GlblBoxID

        ' The box's LABEL is looked up by SYSID and embedded in the barcode; the same lookup is
        ' repeated for the printed caption at the bottom of the label.
        Dim myPaperID As String = s3GBCode.GetText("LABEL", "s3FOCOLL", "SYSID=" & myRowID, myDad)
        ' The barcode payload is box ID, "|@", label, "|1". For example, box 1203 labelled "BOX 2"
        ' encodes "1203|@BOX 2|1".
        Barcode2.DataToEncode = myRowID + "|@" + myPaperID + "|1"
        Barcode3.DataToEncode = lblOrderNo.Text

        Dim rpt_object As System.Drawing.Graphics = ppea.Graphics
        ' All coordinates below are millimetres at scale 1, so DrawString at (2, 16) sits 2 mm
        ' from the left edge and 16 mm down the page.
        rpt_object.PageUnit = Drawing.GraphicsUnit.Millimeter
        rpt_object.PageScale = 1.0
        Dim fnt As New System.Drawing.Font("Tahoma", 9.75, Drawing.FontStyle.Regular)
        Dim fntB As New System.Drawing.Font("Tahoma", 13, Drawing.FontStyle.Bold)
        Dim fntS As New System.Drawing.Font("Tahoma", 8, Drawing.FontStyle.Regular)
        ' DPI is refreshed before Picture is read so that the metafile is sized for the printer in
        ' use.
        Barcode2.RefreshPrinterDPI() 'if you use a different printer set this
        Barcode3.RefreshPrinterDPI() 'if you use a different printer set this
        Dim bitmapdat As System.Drawing.Imaging.Metafile = Barcode2.Picture
        Dim bitmapdat3 As System.Drawing.Imaging.Metafile = Barcode3.Picture
        ' The order-number barcode sits at 26 mm and the box barcode at 50 mm, below the text
        ' block that ends at 22 mm at the latest.
        rpt_object.DrawImage(bitmapdat3, 0, 26)
        rpt_object.DrawImage(bitmapdat, 0, 50)
        rpt_object.DrawString("Order No:SO" + lblOrderNo.Text, fntB, System.Drawing.Brushes.Black, 2, 4)
        rpt_object.DrawString("Customer No:" + txtShowroomNo.Text, fnt, System.Drawing.Brushes.Black, 2, 9)
        rpt_object.DrawString("Customer Ref:" + txtCustName.Text, fnt, System.Drawing.Brushes.Black, 2, 12)
        ' A delivery name longer than 41 characters wraps onto a second small line at 19 mm, which
        ' pushes the delivery date down from 19 to 22 mm. A 50-character name prints characters 1
        ' to 41, then characters 42 to 50, because Mid returns only what is left.
        If Len(txtDelName.Text) > 41 Then
            rpt_object.DrawString(Mid(txtDelName.Text, 1, 41), fntS, System.Drawing.Brushes.Black, 2, 16)
            rpt_object.DrawString(Mid(txtDelName.Text, 42, Len(txtDelName.Text)), fntS, System.Drawing.Brushes.Black, 2, 19)
            rpt_object.DrawString("Act Del Date:" + txtActDelDate.Text, fnt, System.Drawing.Brushes.Black, 2, 22)
        Else
            rpt_object.DrawString(txtDelName.Text, fntS, System.Drawing.Brushes.Black, 2, 16)
            rpt_object.DrawString("Act Del Date:" + txtActDelDate.Text, fnt, System.Drawing.Brushes.Black, 2, 19)
        End If

        rpt_object.DrawString("*COLLATED ITEMS LABEL*", fntB, System.Drawing.Brushes.Black, 2, 38)
        rpt_object.DrawString(s3GBCode.GetText("LABEL", "s3FOCOLL", "SYSID=" & myRowID, myDad) + " : " + myRowID, fntB, System.Drawing.Brushes.Black, 2, 44)
        fnt.Dispose()
        fntB.Dispose()
        fntS.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the box contents label, one line per item row and then one line per nested box,
    ''' stepping down 2 mm per line from 16 mm.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL2(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        Dim myBoxID As String = GlblBoxID
        Dim myIsSpecial As Boolean = False
        Dim myIsMissing As Boolean = False
        Dim myMissing As String = ""
        Dim i As Short = 0
        Dim j As Short = 0
        Dim myQty As String = ""
        Dim myCode As String = ""
        Dim myDesc As String = ""
        Dim myCol As String = ""
        Dim myRange As String = ""
        Dim myLoc As String = ""
        Dim myLocY As String = ""
        Dim myOrdID As Long = 0
        Dim myItemPos As String = ""
        Dim myMissCol As Brush

        ' Only a special box is checked for missing items, so a normal box never shows the missing
        ' banner in its header.
        Dim myIsSpecialTmp As Boolean = IsSpecialBox(myBoxID)
        If myIsSpecialTmp = True Then
            myIsSpecial = True
            myIsMissing = IsMissing(myBoxID)
            If myIsMissing = True Then
                myMissing = " * HAS SOME ITEMS MISSING *"
            End If
        End If

        ' The "|@COL" suffix gives this label's barcode a different payload from the
        ' collated-items label, which ends in label text and "|1".
        Barcode2.DataToEncode = myBoxID + "|@COL"

        Dim rpt_object As System.Drawing.Graphics = ppea.Graphics
        rpt_object.PageUnit = Drawing.GraphicsUnit.Millimeter
        rpt_object.PageScale = 1.0
        Dim fnt As New System.Drawing.Font("Tahoma", 9.75, Drawing.FontStyle.Regular)
        Dim fntB As New System.Drawing.Font("Tahoma", 13, Drawing.FontStyle.Bold)
        Dim fntS As New System.Drawing.Font("Tahoma", 8, Drawing.FontStyle.Regular)
        Dim fntNS As New System.Drawing.Font("Arial Narrow", 6, Drawing.FontStyle.Regular)
        Barcode2.RefreshPrinterDPI() 'if you use a different printer set this
        Dim bitmapdat As System.Drawing.Imaging.Metafile = Barcode2.Picture
        rpt_object.DrawImage(bitmapdat, 0, 55)
        'Print Header
        rpt_object.DrawString("Order No:SO" + lblOrderNo.Text, fntB, System.Drawing.Brushes.Black, 2, 4)
        rpt_object.DrawString("BOX NAME: " + s3GBCode.GetText("LABEL", "s3FOCOLL", "SYSID=" & myBoxID, myDad) + " : " + myBoxID, fnt, System.Drawing.Brushes.Black, 2, 9)
        rpt_object.DrawString("CONTAINS:-" + myMissing, fntS, System.Drawing.Brushes.Black, 2, 12)
        ' i is the vertical offset in millimetres below the 16 mm starting line, and each printed
        ' line adds 2 to it.
        i = 0
        Dim PackedItemName As String = ""
        Dim SPPackedCode As String = ""
        Dim SPPackedDesc As String = ""

        Dim DoTemp As Boolean = False
        Dim myOrdDetID As String = ""
        Dim myGotOrdLineID As Boolean = False
        Dim myMissPack As String = ""
        ' Rows are read by index from GridViewTemp, so that grid must already hold this box's
        ' items when the page is printed.
        For j = 0 To GridViewTemp.RowCount - 1
            PackedItemName = ""
            If myIsSpecial = True Then
                'Special Box..
                SPPackedCode = GridViewTemp.GetRowCellValue(j, "Code").ToString
                myLoc = GridViewTemp.GetRowCellValue(j, "X").ToString
                myLocY = GridViewTemp.GetRowCellValue(j, "Y").ToString
                SPPackedDesc = GridViewTemp.GetRowCellValue(j, "Desc").ToString
                myItemPos = GridViewTemp.GetRowCellValue(j, "From Item").ToString
                ' A row with no source item prints "*NO UNIT*" in that position instead of an
                ' empty gap.
                If myItemPos = "" Then myItemPos = "*NO UNIT*"
                myQty = GridViewTemp.GetRowCellValue(j, "Qty").ToString
                myOrdDetID = GridViewTemp.GetRowCellValue(j, "ORDLINEID").ToString
                ' An ORDLINEID of "0" falls back to ORDDETID, so both the order lookup and the
                ' item position use whichever ID is set.
                If myOrdDetID = "0" Then
                    myOrdDetID = GridViewTemp.GetRowCellValue(j, "ORDDETID").ToString
                End If
                ' The order ID is looked up from the first row only and reused for every later
                ' row, so all rows are treated as belonging to one order.
                If myGotOrdLineID = False Then
                    myOrdID = s3GBCode.GetID("sORDERID", "s3ORDERDETAIL", "SYSID=" & myOrdDetID, myDad)
                    myGotOrdLineID = True
                End If
                ' A missing row gets an empty "[    ] " box to tick by hand and grey text. A
                ' present row gets seven spaces, so the text of both kinds lines up.
                If GridViewTemp.GetRowCellValue(j, "MISS").ToString = "True" Then
                    myMissPack = "[    ] "
                    myMissCol = Brushes.Gray
                Else
                    myMissPack = "       "
                    myMissCol = Brushes.Black
                End If
                ' The layout is marker, quantity " X " code, X " X " Y, the first 21 characters of
                ' the description, the source unit, then the bracketed position from GetItemPos,
                ' e.g. "       2 X AB12 400 X 600 Shelf 1 [3]".
                PackedItemName = myMissPack + myQty + " X " + SPPackedCode + " " + myLoc + " X " + myLocY + " " + Mid(SPPackedDesc, 1, 21) + " " + myItemPos + " [" + GetItemPos(myOrdDetID.ToString, myOrdID.ToString) + "]"
                ' Text over 64 characters prints characters 1 to 64, then the rest 2 mm lower.
                ' Together with the 2 mm step at the end of the loop, a wrapped row uses 4 mm.
                ' Only one wrap happens, so a 150-character line puts characters 65 to 150 on its
                ' second line.
                If PackedItemName.Length > 64 Then
                    rpt_object.DrawString(Mid(PackedItemName, 1, 64), fntNS, myMissCol, 2, 16 + i)
                    i = i + 2
                    rpt_object.DrawString(Mid(PackedItemName, 64 + 1, PackedItemName.Length - 64), fntNS, myMissCol, 2, 16 + i)
                Else
                    rpt_object.DrawString(PackedItemName, fntNS, myMissCol, 2, 16 + i)
                End If
            Else
                'None Special Box So Items
                myQty = GridViewTemp.GetRowCellValue(j, "Qty").ToString
                myCode = GridViewTemp.GetRowCellValue(j, "Code").ToString
                myDesc = GridViewTemp.GetRowCellValue(j, "Desc").ToString
                myCol = GridViewTemp.GetRowCellValue(j, "Colour").ToString
                myRange = GridViewTemp.GetRowCellValue(j, "Range").ToString
                ' A normal box row shows quantity, code, a 21-character description, colour and
                ' range. It has no missing marker and is always drawn black.
                PackedItemName = myQty + " X " + myCode + " " + Mid(myDesc, 1, 21) + " " + myCol + " " + myRange
                If PackedItemName.Length > 64 Then
                    rpt_object.DrawString(Mid(PackedItemName, 1, 64), fntNS, System.Drawing.Brushes.Black, 2, 16 + i)
                    i = i + 2
                    rpt_object.DrawString(Mid(PackedItemName, 64 + 1, PackedItemName.Length - 64), fntNS, System.Drawing.Brushes.Black, 2, 16 + i)
                Else
                    rpt_object.DrawString(PackedItemName, fntNS, System.Drawing.Brushes.Black, 2, 16 + i)
                End If
            End If
            i = i + 2
        Next

        'List Boxes in this box
        myListBox1.Items.Clear()
        ' GetAllBoxIDs fills myListBox1 for this box. Any entry equal to the box being printed is
        ' skipped below, so only other boxes are listed.
        GetAllBoxIDs(myBoxID, myListBox1)
        For j = 0 To myListBox1.Items.Count - 1
            If myBoxID <> myListBox1.Items(j) Then
                If IsSpecialBox(myListBox1.Items(j).ToString) Then
                    PackedItemName = "SP Box: " + s3GBCode.GetText("LABEL", "s3FOCOLL", "SYSID=" + myListBox1.Items(j), myDad)
                    ' Nested box lines are cut at 64 characters rather than wrapped, so each one
                    ' uses exactly 2 mm.
                    rpt_object.DrawString(Mid(PackedItemName, 1, 64), fntNS, System.Drawing.Brushes.Black, 2, 16 + i)
                    i = i + 2
                Else
                    PackedItemName = "Box: " + s3GBCode.GetText("LABEL", "s3FOCOLL", "SYSID=" + myListBox1.Items(j), myDad)
                    rpt_object.DrawString(Mid(PackedItemName, 1, 64), fntNS, System.Drawing.Brushes.Black, 2, 16 + i)
                    i = i + 2
                End If
            End If
        Next
        fnt.Dispose()
        fntB.Dispose()
        fntS.Dispose()
        fntNS.Dispose()
    End Sub

    Private Function GetItemPos(ByVal myItemID As String, ByVal myOrdNo As String) As String
        Dim i As Integer = 1
        Try
            Dim myQuery As String = ""
            Dim myRS As Recordset
            myQuery = ""
            myRS = New Recordset
            ' A NULL sEXPLODED counts as 'False', so lines never marked as exploded are included
            ' in the count.
            myQuery = "SELECT SYSID FROM s3ORDERDETAIL WHERE sORDERID=" & myOrdNo & " AND ISNULL(sEXPLODED,'False')='False' ORDER BY SYSID"
            myRS.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                Do While myRS.EOF = False
                    If myRS.Fields("SYSID").Value.ToString = myItemID Then Exit Do
                    myRS.MoveNext()
                    i = i + 1
                Loop
            End If
            myRS.Close()
        Catch ex As Exception
            Return "E"
        End Try
        Return i.ToString
    End Function
    'Box Maintenance

    Private Sub btnRemoveBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveBox.Click
        ' Needs a selected tree node. After confirmation, the selected box and its nested boxes
        ' are gathered, and they are deleted only when CheckBoxStatus returns False.
        If TreeListDoors.Selection.Count > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure? This will empty the contents of the box and any other boxes within it.", "Empty and Delete Box?", False, False) = 1 Then
                Dim myBoxID As String = TreeListDoors.Selection(0).Tag
                Dim myCMD As New OleDbCommand
                Dim myQuery As String
                Dim i As Short = Nothing
                'Delete all child boxes..
                myListBox.Items.Clear()
                ' myListBox is filled before CheckBoxStatus runs, and no argument is passed to
                ' CheckBoxStatus.
                GetAllBoxIDs(myBoxID, myListBox)
                If CheckBoxStatus() = False Then
                    For i = 0 To myListBox.Items.Count - 1
                        Try
                            myBoxID = myListBox.Items(i)
                            ' Each box gets one batch. Its order lines are set back to assembled
                            ' progress, then its s3FOBOM rows, its own record and its child box
                            ' records are deleted. The UPDATE comes first because its subquery
                            ' reads the s3FOBOM rows that the next statement deletes.
                            myQuery = "UPDATE s3ORDERDETAIL set sDETPROG =" & s3GBCode.cnstASSEMBLED & " WHERE SYSID IN (SELECT ORDLINEID FROM s3FOBOM where FOCOLLID=?);DELETE FROM s3FOBOM where FOCOLLID=" & myBoxID & ";DELETE FROM s3FOCOLL where SYSID=" & myBoxID & ";DELETE FROM s3FOCOLL WHERE iPARENT=" & myBoxID
                            myCMD.Connection = myDad.myOleConnection
                            myCMD.CommandText = myQuery
                            ' The same command object is reused on every pass, so parameters are
                            ' cleared before the box ID is bound to the "?" again.
                            myCMD.Parameters.Clear()
                            myCMD.Parameters.AddWithValue("@FOCOLLID", CLng(myBoxID))
                            myCMD.ExecuteScalar()
                        Catch ex As Exception
                            s3GBCode.cMsgBoxOK("OK", ex.Message, "Error on Box Delete", True, True)
                        End Try
                    Next
                    'Refresh Boxes.
                    PopulateDetail(lblOrderNo.Text)
                    RefreshBoxes1(lblOrderNo.Text)
                    If TreeListDoors.Selection.Count <= 0 Then
                        ClearGrid(GridBoxItems)
                    End If
                Else
                    s3GBCode.cMsgBoxOK("OK", "Cannot Remove the box as either itself or one of it's sub boxes are In Bay/Awaiting Delivery or Delivered.", "Cannot Remove Box", True, True)
                End If
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "Cannot delete a box without a valid box selected.", "Error on Box Delete", True, True)
        End If
    End Sub

    Private Sub btnRemoveItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveItems.Click

        If TreeListDoors.Selection.Count > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure? This will take the itmes out of the box.", "Take out of Box?", False, False) = 1 Then
                Dim myBoxID As String = TreeListDoors.Selection(0).Tag
                ' The box can be amended only when CheckPacked returns True; otherwise the
                ' in-bay/delivered message is shown.
                If CheckPacked(myBoxID) = True Then
                    Dim myCMD As New OleDbCommand
                    Dim i As Integer = 0
                    Dim myFOID As String = ""
                    Dim myQuery As String
                    For i = 0 To GridViewBoxItems.RowCount - 1
                        ' For each ticked row, the s3FOBOM row is deleted by FOID, and then the
                        ' order line given by ID is set back to assembled progress. These are two
                        ' separate statements, so if the second fails, the first has already taken
                        ' effect.
                        If GridViewBoxItems.GetRowCellValue(i, "Tick") = True Then
                            myFOID = GridViewBoxItems.GetRowCellValue(i, "FOID").ToString
                            Try
                                myQuery = "DELETE FROM s3FOBOM where SYSID=" & myFOID
                                myCMD.Connection = myDad.myOleConnection
                                myCMD.CommandText = myQuery
                                myCMD.ExecuteScalar()
                                myCMD.CommandText = "UPDATE s3ORDERDETAIL set sDETPROG =" + s3GBCode.cnstASSEMBLED + " WHERE SYSID=" + GridViewBoxItems.GetRowCellValue(i, "ID").ToString
                                myCMD.ExecuteScalar()
                            Catch ex As Exception
                                s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error on Box Take Out", True, True)
                            End Try
                        End If
                    Next
                    ' The order detail and the selected box's item grid are reloaded; the tree
                    ' itself is not rebuilt.
                    PopulateDetail(lblOrderNo.Text)
                    PopulateBox(myBoxID)
                Else
                    s3GBCode.cMsgBoxOK("OK", "Cannot amend a box when it is In Bay/Awaiting Delivery or Delivered..", "Cannot Update Box", True, True)
                End If
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "Cannot remove an item without a valid item checked and Box Selected.", "Error on Box Take Out", True, True)
        End If

    End Sub

    'Resize Window

    Private Sub frmBoxColl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the splitter at half the form width. The Double result is rounded when assigned,
        ' so a width of 1001 gives 500.
        SplitContainerControl1.SplitterPosition = Me.Width / 2
    End Sub

    Private Sub rg1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnUpdateMiss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateMiss.Click
        UpdateBox(True)
    End Sub

    ''' <summary>
    ''' Rows whose MISS value is True are painted silver. Any exception while reading the cell is
    ''' ignored, and the row keeps its default look.
    ''' </summary>
    Private Sub GridViewBoxItems_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewBoxItems.RowStyle
        Try
            If GridViewBoxItems.GetRowCellValue(e.RowHandle, "MISS") = True Then
                e.Appearance.BackColor = System.Drawing.Color.Silver
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnBoxProg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBoxProg.Click
        ' Access is checked against this form and the clicked button's name; if access is refused,
        ' nothing else happens.
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId, False) Then
            If TreeListDoors.Selection.Count > 0 Then
                'Check Progress
                If TreeListDoors.Selection(0).GetDisplayText(1) <= s3GBCode.cnstAWAITDEL Then
                    If s3GBCode.cMsgBox("Yes", "No", "Once the progress is changed you cannot remove or add items to the Box or sub Boxes. Are you sure?", "Please Confirm", False, False) = 1 Then
                        myListBox.Items.Clear()
                        ' This fills the shared myListBox with the box and its nested boxes.
                        ' UpdateBoxProg reads that list, so this step must run first.
                        GetAllBoxIDs(TreeListDoors.Selection(0).Tag, myListBox)
                        ' The first option sets the boxes to in bay; any other choice sets them to
                        ' awaiting delivery.
                        If rgProg.SelectedIndex = 0 Then
                            UpdateBoxProg(s3GBCode.cnstINBAY)
                        Else
                            UpdateBoxProg(s3GBCode.cnstAWAITDEL)
                        End If
                        RefreshBoxes1(lblOrderNo.Text)
                        s3GBCode.cMsgBoxOK("Ok", "Box Status Changed.", "Success", False, False)
                    End If
                Else
                    s3GBCode.cMsgBoxOK("Ok", "Cannot change the status of the box as it has been Delivered.", "Success", False, False)
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "Cannot Change Progress as there is no Box Selected.", "No Box", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' For every box ID in myListBox, sets the box status, then sets each packed order line and its
    ''' child lines to the same progress. Each failure is reported and the loop carries on, so a
    ''' failed box status update does not stop that box's items from being updated.
    ''' </summary>
    Private Sub UpdateBoxProg(ByVal myProg As String)
        Dim i As Short = 0
        For i = 0 To myListBox.Items.Count - 1
            Dim myBoxID As String = myListBox.Items(i)
            Try
                UpdateData("s3FOCOLL", "sSTATUS", myProg, "SYSID=" & myBoxID)
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Updating Box Status.", "Error", False, False)
            End Try
            'Update Box Items as well
            Dim myQuery As String = "SELECT * FROM s3FOBOM where FOCOLLID=" & myBoxID
            Dim myRS As Recordset = New Recordset
            myRS.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                Do While myRS.EOF = False
                    Dim myOrdLine As String = ""
                    Try
                        myOrdLine = myRS.Fields("ORDLINEID").Value.ToString
                        UpdateData("s3ORDERDETAIL", "sDETPROG", myProg, "SYSID=" & myOrdLine)
                        ' Child lines already marked missing keep that progress, so a missing part
                        ' is not shown as in bay or awaiting delivery.
                        UpdateData("s3ORDERDETAIL", "sDETPROG", myProg, "sPARENT=" & myOrdLine & " AND sDETPROG<>" & s3GBCode.cnstMISSING)
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "Error Updating Box Item Status.", "Error", False, False)
                    End Try
                    myRS.MoveNext()
                Loop
            End If
            myRS.Close()
        Next
    End Sub


    ''' <summary>
    ''' Builds "UPDATE table SET field=value WHERE condition" by concatenation, with the value
    ''' inserted as is. Callers therefore quote string values themselves, as with "'False'" below.
    ''' For example, ("s3FOCOLL", "sSTATUS", "5", "SYSID=12") runs "UPDATE s3FOCOLL SET sSTATUS=5
    ''' WHERE SYSID=12".
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim myCMD As New OleDbCommand
        Dim myQuery As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        myCMD.CommandText = myQuery
        myCMD.Connection = myDad.myOleConnection
        myCMD.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' For each ticked row, clears the s3FOBOM missing flag, sets the order line to packed, and
    ''' adds a dated note to the order's sNOTES2.
    ''' </summary>
    Private Sub btnMissInBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMissInBox.Click
        If TreeListDoors.Selection.Count > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "Mark the Selected Missing Items as now in the Box?", "Please Confirm", False, False) = 1 Then
                Dim myBoxID As String = TreeListDoors.Selection(0).Tag
                Dim i As Integer = 0
                Dim myFOID As String = ""
                Dim myOldNotes As String = ""
                Dim myNewNotes As String = ""
                For i = 0 To GridViewBoxItems.RowCount - 1
                    If GridViewBoxItems.GetRowCellValue(i, "Tick") = True Then
                        myFOID = GridViewBoxItems.GetRowCellValue(i, "FOID").ToString
                        Try
                            UpdateData("s3FOBOM", "bMISSING", "'False'", "SYSID=" & myFOID)
                            UpdateData("s3ORDERDETAIL", "sDETPROG", s3GBCode.cnstPACKED, "SYSID=" & GridViewBoxItems.GetRowCellValue(i, "ID").ToString)
                            'Add a note recording the item now in the box
                            myOldNotes = s3GBCode.GetText("sNOTES2", "s3ORDERINFO", "sORDERID=" & s3GBCode.GetID("sORDERID", "s3ORDERDETAIL", "SYSID=" & GridViewBoxItems.GetRowCellValue(i, "ID").ToString, myDad).ToString, myDad)
                            ' The new note is user, timestamp and item code, followed by CRLF and
                            ' the old notes, so the newest entry is always at the top.
                            myNewNotes = myDad.lbluser.Text + " : " + Format(Now(), "dd/MM/yyyy HH:mm:ss") + " - Marked Item: " + GridViewBoxItems.GetRowCellValue(i, "Code").ToString + " as now in the box." + vbCrLf + myOldNotes
                            ' The order ID is fetched again with the same GetID lookup used for
                            ' the old notes, so the note is written to the same order row it was
                            ' read from.
                            Dim myNoteCMD As New OleDbCommand("UPDATE s3ORDERINFO SET sNOTES2=? WHERE sORDERID=?", myDad.myOleConnection)
                            myNoteCMD.Parameters.AddWithValue("@NOTES", myNewNotes)
                            myNoteCMD.Parameters.AddWithValue("@ORDERID", s3GBCode.GetID("sORDERID", "s3ORDERDETAIL", "SYSID=" & GridViewBoxItems.GetRowCellValue(i, "ID").ToString, myDad))
                            myNoteCMD.ExecuteScalar()
                        Catch ex As Exception
                            s3GBCode.cMsgBoxOK("OK", "Error on Marking Missing Items as in Box.", "Error", False, False)
                        End Try
                    End If
                Next
                ' Only the box item grid is reloaded afterwards; the tree and the order detail are
                ' not refreshed.
                PopulateBox(myBoxID)
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "Cannot Mark Missing Items as in the Box without a valid Box Selected.", "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the box tree for an order. Top-level boxes (iPARENT NULL or 0) are added in SYSID
    ''' order, each with its LABEL and status and with its SYSID in Tag, and GetChildNodes then adds
    ''' their nested boxes. The Begin/EndUnboundLoad calls bracket the whole rebuild.
    ''' </summary>
    Private Sub RefreshBoxes1(ByVal orderID As String)
        Dim myQuery As String = ""
        Dim myRS As Recordset = New Recordset
        Dim myRS3 As Recordset = New Recordset
        Dim i As Integer = Nothing
        Dim j As Integer = Nothing
        TreeListDoors.BeginUnboundLoad()
        TreeListDoors.Nodes.Clear()
        ' The node counter starts at -1, so the first top-level box is 0. The counter is passed
        ' into GetChildNodes and replaced by its return value.
        i = -1
        j = 1
        myQuery = "SELECT * FROM s3FOCOLL WHERE ORDERID=" & orderID & " AND ISNULL(iPARENT,0)=0 ORDER BY SYSID"
        myRS.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            Do While myRS.EOF = False
                i = i + 1
                myNode = TreeListDoors.AppendNode(New Object() {myRS.Fields("LABEL").Value.ToString, myRS.Fields("sSTATUS").Value.ToString}, -1, myImgIndx, myImgIndx, myImgIndx)
                myNode.Tag = myRS.Fields("SYSID").Value.ToString
                i = GetChildNodes(orderID, myRS.Fields("SYSID").Value, i, True, myNode)
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()
        TreeListDoors.EndUnboundLoad()
        TreeListDoors.ExpandAll()
        ' The item grid is refreshed only if a node is still selected after the rebuild.
        If TreeListDoors.Selection.Count > 0 Then
            PopBoxItems()
        End If
    End Sub

End Class
