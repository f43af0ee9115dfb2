' Lets the user move a purchase-order line to an alternative code or supplier through a picker,
' and sets or clears purchase flags on factory orders. Each lookup turns a comma list into picker
' columns and shows DbPickerNoTick over myDad.myConnection. If something is picked, one of two
' things happens. ShowLookUp1 and ShowCommLookUp1 rewrite the sDEFAULT flags in s3STOCKSUPPS and
' then refresh the screen. The other three lookups edit the selected row, the matching entries in
' arrPOITEMS, arrCOMMPOITEMS or arrRETPOITEMS, and the temporary PO, then regroup and redraw the
' summary. Every database write goes through UpdateData on myDad.myOleConnection, and each changed
' line keeps one cost field, with the other written as zero.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form
    
    ''' <summary>
    ''' Lets the user choose which listed supplier becomes the default for an item, writes that
    ''' choice to s3STOCKSUPPS and refreshes through ShowSingle. The myListView and mySumListView
    ''' arguments are not read here.
    ''' </summary>
    Private Sub ShowLookUp1(ByVal mySQL As String, ByVal myColumns As String, ByVal myListView As ListView, ByVal mySumListView As ListView)
        Dim I As Integer
        Cursor.Current = Cursors.WaitCursor
        Dim mySupplierList As New ListView
        I = 0
        Dim myItem As String = ""
        Dim myCost, myCommCost, myNet As Double
        Dim myFouled As Boolean = False
        Dim myVAL As Double = 0
        Dim myFld, myVAT, myTotal, myEntCost As Double
        myVAT = 0
        myTotal = 0
        myEntCost = 0
        myCommCost = 0
        Dim mySupplier As ListView
        Dim myCode As String
        Dim mySuppID As Long
        Dim myNewCost As Double = 0
        mySuppID = 0

        myCode = ""
        ' Splits myColumns on commas into picker columns: every name closed by a comma gets width
        ' 25 and the last piece gets width 15. So "Code,Supplier,ID" gives Code(25), Supplier(25),
        ' ID(15). A trailing comma adds an empty final column, and an empty string adds none.
        For I = 1 To Len(myColumns)
            If Mid(myColumns, I, 1) <> "," Then
                myItem = myItem & Mid(myColumns, I, 1)

            Else
                mySupplierList.Columns.Add(myItem, 25, HorizontalAlignment.Left)
                myItem = ""
            End If
            If I = Len(myColumns) Then
                mySupplierList.Columns.Add(myItem, 15, HorizontalAlignment.Left)
            End If
        Next
        ' The picker returns a ListView whose SelectedItems reflect the user's choice; an empty
        ' selection means the user picked nothing and no change is made.
        mySupplier = DbPickerNoTick("Please Select an Alternative Supplier for the Item", myDad.myConnection, mySupplierList, mySQL, False)
        Cursor.Current = Cursors.Default
        Dim myConnection As OleDbConnection
        If mySupplier.SelectedItems.Count > 0 Then
            Dim mySupPickItem As ListViewItem = Nothing
            ' Visits every row the picker listed, not just the selected one, so each supplier of
            ' the item ends with an explicit flag: 'True' for selected rows and 'False' for the
            ' rest. The quotes are part of the value because UpdateData pastes it straight into
            ' the SQL.
            For Each mySupPickItem In mySupplier.Items
                If mySupPickItem.Selected = True Then
                    ' Sub-item 2 of each picker row must hold the numeric SYSID of the
                    ' s3STOCKSUPPS record; CLng throws if that text is not a number.
                    UpdateData("s3STOCKSUPPS", "sDEFAULT", "'True'", "SYSID=" & CLng(mySupPickItem.SubItems(2).Text))
                Else
                    UpdateData("s3STOCKSUPPS", "sDEFAULT", "'False'", "SYSID=" & CLng(mySupPickItem.SubItems(2).Text))
                End If
            Next
            ' Redisplays after the flags are written, so the new default supplier is read back
            ' from the database.
            ShowSingle()
        End If
    End Sub
 
    ''' <summary>
    ''' Replaces the selected line in myListView with an alternative code chosen in the picker.
    ''' Pricing depends on whether lblOutlet reads "Commercial". The method also updates arrPOITEMS
    ''' and the temporary PO, rebuilds the summary, and returns the chosen description, or "" when
    ''' nothing is picked.
    ''' </summary>
    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myListView As ListView, ByVal mySumListView As ListView) As String
        Cursor.Current = Cursors.WaitCursor
        Dim myAlternative As String = ""
        Dim I As Integer
        Dim mySupplierList As New ListView
        I = 0
        Dim myItem As String = ""
        Dim myCost, myCommCost, myNet As Double
        Dim myFouled As Boolean = False
        Dim myVAL As Double = 0
        Dim myFld As Boolean
        Dim myVAT, myTotal, myEntCost As Double
        myVAT = 0
        myTotal = 0
        myEntCost = 0
        myCommCost = 0
        Dim mySuppliers As ListView
        Dim myCode As String
        Dim mySuppID As Long
        Dim myNewCost As Double = 0
        mySuppID = 0

        myCode = ""
        ' Builds the picker columns with the same comma split and widths as ShowLookUp1.
        For I = 1 To Len(myColumns)
            If Mid(myColumns, I, 1) <> "," Then
                myItem = myItem & Mid(myColumns, I, 1)

            Else
                mySupplierList.Columns.Add(myItem, 25, HorizontalAlignment.Left)
                myItem = ""
            End If
            If I = Len(myColumns) Then
                mySupplierList.Columns.Add(myItem, 15, HorizontalAlignment.Left)
            End If
        Next
        mySuppliers = DbPickerNoTick("Please Select an Alternative Code", myDad.myConnection, mySupplierList, mySQL, False)
        Cursor.Current = Cursors.Default
        Dim myConnection As OleDbConnection
        If mySuppliers.SelectedItems.Count > 0 Then
            ' Captures the row's current supplier ID (column 11) and code (column 1) before they
            ' are overwritten below. These old values are the keys used to find the array entries
            ' and to update the temporary PO. Column 11 must hold numeric text or the conversion
            ' to Long throws.
            mySuppID = myListView.SelectedItems(0).SubItems(11).Text
            myCode = myListView.SelectedItems(0).SubItems(1).Text
            ' Only the exact text "Commercial" selects commercial pricing; any other label text
            ' prices the line as retail.
            If lblOutlet.Text = "Commercial" Then
                myFouled = True
            Else
                myFouled = False
            End If
            myAlternative = mySuppliers.SelectedItems(0).SubItems(1).Text
            ' Picker columns 0 to 5 map to the row as follows: code to column 1, description to
            ' column 2, picker column 2 to column 13, and picker columns 3 to 5 copied across
            ' unchanged.
            myListView.SelectedItems(0).SubItems(1).Text = mySuppliers.SelectedItems(0).SubItems(0).Text
            myListView.SelectedItems(0).SubItems(2).Text = mySuppliers.SelectedItems(0).SubItems(1).Text
            myListView.SelectedItems(0).SubItems(13).Text = mySuppliers.SelectedItems(0).SubItems(2).Text


            myListView.SelectedItems(0).SubItems(3).Text = mySuppliers.SelectedItems(0).SubItems(3).Text
            myListView.SelectedItems(0).SubItems(4).Text = mySuppliers.SelectedItems(0).SubItems(4).Text
            myListView.SelectedItems(0).SubItems(5).Text = mySuppliers.SelectedItems(0).SubItems(5).Text
            ' Line cost is the quantity in column 0 times the unit price, taken from picker column
            ' 7 for commercial and column 6 for retail. VAT treats myVATVal as a percentage. For
            ' example, quantity 4 at 12.50 gives 50.00, and at 20 this adds VAT of 10.00 for a
            ' total of 60.00.
            If myFouled = True Then
                myCost = CDbl(myListView.SelectedItems(0).SubItems(0).Text) * CDbl(mySuppliers.SelectedItems(0).SubItems(7).Text)
                myVAT = myCost / 100 * myVATVal
                myTotal = myCost + myVAT
                ' Commercial lines show a retail unit price of 0.00 and keep the commercial price
                ' in column 7. The retail branch does the reverse.
                myListView.SelectedItems(0).SubItems(6).Text = "0.00"
                myListView.SelectedItems(0).SubItems(7).Text = mySuppliers.SelectedItems(0).SubItems(7).Text
                myCommCost = mySuppliers.SelectedItems(0).SubItems(7).Text
            Else
                myCost = CDbl(myListView.SelectedItems(0).SubItems(0).Text) * CDbl(mySuppliers.SelectedItems(0).SubItems(6).Text)
                myVAT = myCost / 100 * myVATVal
                myTotal = myCost + myVAT
                myListView.SelectedItems(0).SubItems(6).Text = mySuppliers.SelectedItems(0).SubItems(6).Text
                myListView.SelectedItems(0).SubItems(7).Text = "0.00"

                ' Only the retail branch sets myNewCost; in the commercial branch it stays 0, so
                ' RETCOST is written as zero.
                myNewCost = mySuppliers.SelectedItems(0).SubItems(6).Text
            End If

            ' Cost, VAT and total are stored as text with two decimals. Later readers of these
            ' cells get rounded figures rather than the full Double values.
            myListView.SelectedItems(0).SubItems(8).Text = Format(myCost, "0.00")
            myListView.SelectedItems(0).SubItems(9).Text = Format(myVAT, "0.00")
            myListView.SelectedItems(0).SubItems(10).Text = Format(myTotal, "0.00")
            ' Column 11 now takes the new supplier ID from picker column 8, which is why the old
            ' ID had to be read first. Columns 14 to 16 take picker columns 9 to 11.
            myListView.SelectedItems(0).SubItems(11).Text = mySuppliers.SelectedItems(0).SubItems(8).Text
            myListView.SelectedItems(0).SubItems(14).Text = mySuppliers.SelectedItems(0).SubItems(9).Text
            myListView.SelectedItems(0).SubItems(15).Text = mySuppliers.SelectedItems(0).SubItems(10).Text
            myListView.SelectedItems(0).SubItems(16).Text = mySuppliers.SelectedItems(0).SubItems(11).Text
            ' Every entry whose supplier ID and code both match the old values is rewritten, so
            ' duplicate entries all change together. An array with no elements has an upper bound
            ' of -1, and the loop then does nothing.
            For I = 0 To arrPOITEMS.GetUpperBound(0)
                If arrPOITEMS(I).SUPPID = mySuppID And arrPOITEMS(I).ITEMCODE = myCode Then
                    arrPOITEMS(I).ITEMCODE = mySuppliers.SelectedItems(0).SubItems(0).Text
                    arrPOITEMS(I).ITEMDESC = mySuppliers.SelectedItems(0).SubItems(1).Text
                    arrPOITEMS(I).SUPPCODE = mySuppliers.SelectedItems(0).SubItems(3).Text
                    arrPOITEMS(I).SUPPNAME = mySuppliers.SelectedItems(0).SubItems(4).Text
                    arrPOITEMS(I).LEADTIME = mySuppliers.SelectedItems(0).SubItems(5).Text
                    ' Exactly one of RETCOST or COMMCOST carries the picked price, depending on
                    ' the branch; the other is set to 0.
                    arrPOITEMS(I).RETCOST = myNewCost
                    arrPOITEMS(I).COMMCOST = myCommCost
                    ' SUPPID changes here, after the match test for this entry, so a rewritten
                    ' entry no longer matches the old key on later passes.
                    arrPOITEMS(I).SUPPID = mySuppliers.SelectedItems(0).SubItems(8).Text
                    arrPOITEMS(I).OURCODE = mySuppliers.SelectedItems(0).SubItems(2).Text
                    arrPOITEMS(I).ITEMID = mySuppliers.SelectedItems(0).SubItems(9).Text
                    arrPOITEMS(I).RANGEID = mySuppliers.SelectedItems(0).SubItems(10).Text
                    arrPOITEMS(I).STOCKID = mySuppliers.SelectedItems(0).SubItems(11).Text
                End If
            Next
            ' Both lists are emptied before regrouping, so the edits made to the selected row
            ' above are not what stays on screen. The rows shown afterwards come from GroupItems
            ' and ShowSummary.
            myListView.Items.Clear()
            mySumListView.Focus()
            mySumListView.Items.Clear()
            ' Passes both the old and the new supplier ID and code so the temporary PO record can
            ' be found by its old key and moved to the new one.
            UpdateTempPo(myFouled, mySuppID.ToString, myCode, mySuppliers.SelectedItems(0).SubItems(8).Text, mySuppliers.SelectedItems(0).SubItems(0).Text)
            ' The Boolean result of GroupItems is handed on to ShowSummary together with the
            ' outlet flag.
            myFld = GroupItems()
            ShowSummary(myFld, myFouled)

        End If
        Return myAlternative
    End Function

    ''' <summary>
    ''' Does the same default-supplier rewrite in s3STOCKSUPPS as ShowLookUp1, but refreshes by
    ''' re-running the collate button instead of ShowSingle.
    ''' </summary>
    Private Sub ShowCommLookUp1(ByVal mySQL As String, ByVal myColumns As String, ByVal myListView As ListView, ByVal mySumListView As ListView)
        Dim I As Integer
        Cursor.Current = Cursors.WaitCursor
        Dim myAlternative As String = ""
        Dim mySupplierList As New ListView
        I = 0
        Dim myItem As String = ""
        Dim myCost, myCommCost, myNet As Double
        Dim myFouled As Boolean = True
        Dim myVAL As Double = 0
        Dim myFld, myVAT, myTotal, myEntCost As Double
        myVAT = 0
        myTotal = 0
        myEntCost = 0
        myCommCost = 0
        Dim mySupplier As ListView
        Dim myCode As String
        Dim mySuppID As Long
        Dim myNewCost As Double = 0
        mySuppID = 0

        myCode = ""
        For I = 1 To Len(myColumns)
            If Mid(myColumns, I, 1) <> "," Then
                myItem = myItem & Mid(myColumns, I, 1)

            Else
                mySupplierList.Columns.Add(myItem, 25, HorizontalAlignment.Left)
                myItem = ""
            End If
            If I = Len(myColumns) Then
                mySupplierList.Columns.Add(myItem, 15, HorizontalAlignment.Left)
            End If
        Next
        mySupplier = DbPickerNoTick("Please Select an Alternative Supplier for the Item", myDad.myConnection, mySupplierList, mySQL, False)
        Cursor.Current = Cursors.Default
        Dim myConnection As OleDbConnection
        If mySupplier.SelectedItems.Count > 0 Then
            Dim mySupPickItem As ListViewItem = Nothing
            For Each mySupPickItem In mySupplier.Items
                If mySupPickItem.Selected = True Then
                    UpdateData("s3STOCKSUPPS", "sDEFAULT", "'True'", "SYSID=" & CLng(mySupPickItem.SubItems(2).Text))
                Else
                    UpdateData("s3STOCKSUPPS", "sDEFAULT", "'False'", "SYSID=" & CLng(mySupPickItem.SubItems(2).Text))
                End If
            Next
            ' PerformClick raises btnCollate's Click event, so the whole collation reruns with the
            ' newly flagged default supplier.
            btnCollate.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Commercial counterpart of ShowLookUp: it edits the selected commercial line, updates
    ''' arrCOMMPOITEMS and the temporary PO, and returns the chosen description or "".
    ''' </summary>
    Private Function ShowCommLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myListView As ListView, ByVal mySumListView As ListView) As String
        Cursor.Current = Cursors.WaitCursor
        Dim myAlternative As String = ""
        Dim I As Integer
        Dim mySupplierList As New ListView
        I = 0
        Dim myItem As String = ""
        Dim myCost, myCommCost, myNet As Double
        ' Fixed to True rather than read from lblOutlet, so every line changed here is priced as
        ' commercial.
        Dim myFouled As Boolean = True
        Dim myVAL As Double = 0
        Dim myFld As Boolean
        Dim myVAT, myTotal, myEntCost As Double
        myVAT = 0
        myTotal = 0
        myEntCost = 0
        myCommCost = 0
        Dim mySuppliers As ListView
        Dim myCode As String
        Dim mySuppID As Long
        Dim myNewCost As Double = 0
        mySuppID = 0

        myCode = ""
        For I = 1 To Len(myColumns)
            If Mid(myColumns, I, 1) <> "," Then
                myItem = myItem & Mid(myColumns, I, 1)

            Else
                mySupplierList.Columns.Add(myItem, 25, HorizontalAlignment.Left)
                myItem = ""
            End If
            If I = Len(myColumns) Then
                mySupplierList.Columns.Add(myItem, 15, HorizontalAlignment.Left)
            End If
        Next
        mySuppliers = DbPickerNoTick("Please Select an Alternative Code", myDad.myConnection, mySupplierList, mySQL, False)
        Cursor.Current = Cursors.Default
        Dim myConnection As OleDbConnection
        If mySuppliers.SelectedItems.Count > 0 Then
            ' The old supplier ID and code are read before the row is overwritten, because they
            ' are the match keys for arrCOMMPOITEMS and UpdateTempPo.
            mySuppID = myListView.SelectedItems(0).SubItems(11).Text
            myCode = myListView.SelectedItems(0).SubItems(1).Text
            myAlternative = mySuppliers.SelectedItems(0).SubItems(1).Text
            myListView.SelectedItems(0).SubItems(1).Text = mySuppliers.SelectedItems(0).SubItems(0).Text
            myListView.SelectedItems(0).SubItems(2).Text = mySuppliers.SelectedItems(0).SubItems(1).Text
            myListView.SelectedItems(0).SubItems(13).Text = mySuppliers.SelectedItems(0).SubItems(2).Text


            myListView.SelectedItems(0).SubItems(3).Text = mySuppliers.SelectedItems(0).SubItems(3).Text
            myListView.SelectedItems(0).SubItems(4).Text = mySuppliers.SelectedItems(0).SubItems(4).Text
            myListView.SelectedItems(0).SubItems(5).Text = mySuppliers.SelectedItems(0).SubItems(5).Text
            ' Always takes this branch because myFouled is True. The price comes from picker
            ' column 7, COMMCOST gets that price and RETCOST is set to 0.
            If myFouled = True Then
                myCost = CDbl(myListView.SelectedItems(0).SubItems(0).Text) * CDbl(mySuppliers.SelectedItems(0).SubItems(7).Text)
                myVAT = myCost / 100 * myVATVal
                myTotal = myCost + myVAT
                myListView.SelectedItems(0).SubItems(6).Text = "0.00"
                myListView.SelectedItems(0).SubItems(7).Text = mySuppliers.SelectedItems(0).SubItems(7).Text
                myCommCost = mySuppliers.SelectedItems(0).SubItems(7).Text
            Else
                myCost = CDbl(myListView.SelectedItems(0).SubItems(0).Text) * CDbl(mySuppliers.SelectedItems(0).SubItems(6).Text)
                myVAT = myCost / 100 * myVATVal
                myTotal = myCost + myVAT
                myListView.SelectedItems(0).SubItems(6).Text = mySuppliers.SelectedItems(0).SubItems(6).Text
                myListView.SelectedItems(0).SubItems(7).Text = "0.00"

                myNewCost = mySuppliers.SelectedItems(0).SubItems(6).Text
            End If

            myListView.SelectedItems(0).SubItems(8).Text = Format(myCost, "0.00")
            myListView.SelectedItems(0).SubItems(9).Text = Format(myVAT, "0.00")
            myListView.SelectedItems(0).SubItems(10).Text = Format(myTotal, "0.00")
            myListView.SelectedItems(0).SubItems(11).Text = mySuppliers.SelectedItems(0).SubItems(8).Text
            myListView.SelectedItems(0).SubItems(14).Text = mySuppliers.SelectedItems(0).SubItems(9).Text
            myListView.SelectedItems(0).SubItems(15).Text = mySuppliers.SelectedItems(0).SubItems(10).Text
            myListView.SelectedItems(0).SubItems(16).Text = mySuppliers.SelectedItems(0).SubItems(11).Text
            ' Same matching rule as in ShowLookUp: every commercial entry with the old supplier ID
            ' and code is rewritten, including its SUPPID.
            For I = 0 To arrCOMMPOITEMS.GetUpperBound(0)
                If arrCOMMPOITEMS(I).SUPPID = mySuppID And arrCOMMPOITEMS(I).ITEMCODE = myCode Then
                    arrCOMMPOITEMS(I).ITEMCODE = mySuppliers.SelectedItems(0).SubItems(0).Text
                    arrCOMMPOITEMS(I).ITEMDESC = mySuppliers.SelectedItems(0).SubItems(1).Text
                    arrCOMMPOITEMS(I).SUPPCODE = mySuppliers.SelectedItems(0).SubItems(3).Text
                    arrCOMMPOITEMS(I).SUPPNAME = mySuppliers.SelectedItems(0).SubItems(4).Text
                    arrCOMMPOITEMS(I).LEADTIME = mySuppliers.SelectedItems(0).SubItems(5).Text
                    arrCOMMPOITEMS(I).RETCOST = myNewCost
                    arrCOMMPOITEMS(I).COMMCOST = myCommCost
                    arrCOMMPOITEMS(I).SUPPID = mySuppliers.SelectedItems(0).SubItems(8).Text
                    arrCOMMPOITEMS(I).OURCODE = mySuppliers.SelectedItems(0).SubItems(2).Text
                    arrCOMMPOITEMS(I).ITEMID = mySuppliers.SelectedItems(0).SubItems(9).Text
                    arrCOMMPOITEMS(I).RANGEID = mySuppliers.SelectedItems(0).SubItems(10).Text
                    arrCOMMPOITEMS(I).STOCKID = mySuppliers.SelectedItems(0).SubItems(11).Text
                End If
            Next
            myListView.Items.Clear()
            mySumListView.Focus()
            mySumListView.Items.Clear()
            UpdateTempPo(myFouled, mySuppID.ToString, myCode, mySuppliers.SelectedItems(0).SubItems(8).Text, mySuppliers.SelectedItems(0).SubItems(0).Text)
            ' Regroups the collated commercial items and redraws into the fixed lviewCommItems and
            ' lviewCommSummary controls, not into the lists passed as arguments.
            myFld = GroupCollatedCommItems()
            ShowCollatedComSummary(myFld, myFouled, lviewCommItems, lviewCommSummary)

        End If
        Return myAlternative
    End Function

    ''' <summary>
    ''' Retail counterpart of ShowCommLookUp: it edits the selected retail line, updates
    ''' arrRETPOITEMS and the temporary PO, and returns the chosen description or "".
    ''' </summary>
    Private Function ShowRetLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myListView As ListView, ByVal mySumListView As ListView) As String
        Cursor.Current = Cursors.WaitCursor
        Dim myAlternative As String = ""
        Dim I As Integer
        Dim mySupplierList As New ListView
        I = 0
        Dim myItem As String = ""
        Dim myCost, myCommCost, myNet As Double
        ' Fixed to False, so lines changed here always use the retail price from picker column 6.
        Dim myFouled As Boolean = False
        Dim myVAL As Double = 0
        Dim myFld As Boolean
        Dim myVAT, myTotal, myEntCost As Double
        myVAT = 0
        myTotal = 0
        myEntCost = 0
        myCommCost = 0
        Dim mySuppliers As ListView
        Dim myCode As String
        Dim mySuppID As Long
        Dim myNewCost As Double = 0
        mySuppID = 0

        myCode = ""
        For I = 1 To Len(myColumns)
            If Mid(myColumns, I, 1) <> "," Then
                myItem = myItem & Mid(myColumns, I, 1)

            Else
                mySupplierList.Columns.Add(myItem, 25, HorizontalAlignment.Left)
                myItem = ""
            End If
            If I = Len(myColumns) Then
                mySupplierList.Columns.Add(myItem, 15, HorizontalAlignment.Left)
            End If
        Next
        mySuppliers = DbPickerNoTick("Please Select an Alternative Code", myDad.myConnection, mySupplierList, mySQL, False)
        Cursor.Current = Cursors.Default
        Dim myConnection As OleDbConnection
        If mySuppliers.SelectedItems.Count > 0 Then
            ' Reads the old supplier ID and code before the row is overwritten; these are the
            ' match keys used below.
            mySuppID = myListView.SelectedItems(0).SubItems(11).Text
            myCode = myListView.SelectedItems(0).SubItems(1).Text
            myAlternative = mySuppliers.SelectedItems(0).SubItems(1).Text
            myListView.SelectedItems(0).SubItems(1).Text = mySuppliers.SelectedItems(0).SubItems(0).Text
            myListView.SelectedItems(0).SubItems(2).Text = mySuppliers.SelectedItems(0).SubItems(1).Text
            myListView.SelectedItems(0).SubItems(13).Text = mySuppliers.SelectedItems(0).SubItems(2).Text


            myListView.SelectedItems(0).SubItems(3).Text = mySuppliers.SelectedItems(0).SubItems(3).Text
            myListView.SelectedItems(0).SubItems(4).Text = mySuppliers.SelectedItems(0).SubItems(4).Text
            myListView.SelectedItems(0).SubItems(5).Text = mySuppliers.SelectedItems(0).SubItems(5).Text
            ' With myFouled False this branch is skipped. The retail branch sets RETCOST to the
            ' picked price and COMMCOST to 0.
            If myFouled = True Then
                myCost = CDbl(myListView.SelectedItems(0).SubItems(0).Text) * CDbl(mySuppliers.SelectedItems(0).SubItems(7).Text)
                myVAT = myCost / 100 * myVATVal
                myTotal = myCost + myVAT
                myListView.SelectedItems(0).SubItems(6).Text = "0.00"
                myListView.SelectedItems(0).SubItems(7).Text = mySuppliers.SelectedItems(0).SubItems(7).Text
                myCommCost = mySuppliers.SelectedItems(0).SubItems(7).Text
            Else
                myCost = CDbl(myListView.SelectedItems(0).SubItems(0).Text) * CDbl(mySuppliers.SelectedItems(0).SubItems(6).Text)
                myVAT = myCost / 100 * myVATVal
                myTotal = myCost + myVAT
                myListView.SelectedItems(0).SubItems(6).Text = mySuppliers.SelectedItems(0).SubItems(6).Text
                myListView.SelectedItems(0).SubItems(7).Text = "0.00"

                myNewCost = mySuppliers.SelectedItems(0).SubItems(6).Text
            End If

            myListView.SelectedItems(0).SubItems(8).Text = Format(myCost, "0.00")
            myListView.SelectedItems(0).SubItems(9).Text = Format(myVAT, "0.00")
            myListView.SelectedItems(0).SubItems(10).Text = Format(myTotal, "0.00")
            myListView.SelectedItems(0).SubItems(11).Text = mySuppliers.SelectedItems(0).SubItems(8).Text
            myListView.SelectedItems(0).SubItems(14).Text = mySuppliers.SelectedItems(0).SubItems(9).Text
            myListView.SelectedItems(0).SubItems(15).Text = mySuppliers.SelectedItems(0).SubItems(10).Text
            myListView.SelectedItems(0).SubItems(16).Text = mySuppliers.SelectedItems(0).SubItems(11).Text
            ' Rewrites every retail entry matching the old supplier ID and code. An empty array
            ' leaves the loop without any pass.
            For I = 0 To arrRETPOITEMS.GetUpperBound(0)
                If arrRETPOITEMS(I).SUPPID = mySuppID And arrRETPOITEMS(I).ITEMCODE = myCode Then
                    arrRETPOITEMS(I).ITEMCODE = mySuppliers.SelectedItems(0).SubItems(0).Text
                    arrRETPOITEMS(I).ITEMDESC = mySuppliers.SelectedItems(0).SubItems(1).Text
                    arrRETPOITEMS(I).SUPPCODE = mySuppliers.SelectedItems(0).SubItems(3).Text
                    arrRETPOITEMS(I).SUPPNAME = mySuppliers.SelectedItems(0).SubItems(4).Text
                    arrRETPOITEMS(I).LEADTIME = mySuppliers.SelectedItems(0).SubItems(5).Text
                    arrRETPOITEMS(I).RETCOST = myNewCost
                    arrRETPOITEMS(I).COMMCOST = myCommCost
                    arrRETPOITEMS(I).SUPPID = mySuppliers.SelectedItems(0).SubItems(8).Text
                    arrRETPOITEMS(I).OURCODE = mySuppliers.SelectedItems(0).SubItems(2).Text
                    arrRETPOITEMS(I).ITEMID = mySuppliers.SelectedItems(0).SubItems(9).Text
                    arrRETPOITEMS(I).RANGEID = mySuppliers.SelectedItems(0).SubItems(10).Text
                    arrRETPOITEMS(I).STOCKID = mySuppliers.SelectedItems(0).SubItems(11).Text
                End If
            Next
            myListView.Items.Clear()
            mySumListView.Focus()
            mySumListView.Items.Clear()
            ' Records the move from the old supplier and code to the new ones in the temporary PO
            ' before the retail items are regrouped.
            UpdateTempPo(myFouled, mySuppID.ToString, myCode, mySuppliers.SelectedItems(0).SubItems(8).Text, mySuppliers.SelectedItems(0).SubItems(0).Text)
            ' Redraws into the fixed lviewRetItems and lviewRetSummary controls after regrouping.
            myFld = GroupCollatedRetItems()
            ShowCollatedRetSummary(myFld, myFouled, lviewRetItems, lviewRetSummary)

        End If
        Return myAlternative
    End Function

    
    ''' <summary>
    ''' Runs one single-column UPDATE on myDad.myOleConnection, which must already be open, or
    ''' OleDbCommand throws.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        ' The statement is plain text concatenation, so mySetVal must carry its own quotes. For
        ' example, ("s3ORDERS", "DOORSPURCH", "'True'", "SYSID=42") gives UPDATE s3ORDERS SET
        ' DOORSPURCH='True' WHERE SYSID=42.
        Dim myStoredText As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere

        Dim myCommand As New OleDbCommand
        myCommand.CommandText = myStoredText
        myCommand.Connection = myDad.myOleConnection
        ' ExecuteScalar is called only to run the statement and its result is discarded. The
        ' number of rows changed is never checked, so a WHERE that matches nothing passes
        ' silently.
        myCommand.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Handles the order-type selection event with an empty body, so changing the order type runs
    ''' no code here.
    ''' </summary>
    Private Sub cboxOrdType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxOrdType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Handles text changes in the order search box with an empty body, so typing there runs no
    ''' code here.
    ''' </summary>
    Private Sub txtFindOrder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindOrder.TextChanged

    End Sub

    ''' <summary>
    ''' Sets DOORSPURCH to 'True' on the order in the first selected row and shows "Y" in column 4
    ''' without reloading. Nothing happens when no row is selected.
    ''' </summary>
    Private Sub MarkDoorsAsDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lviewFactOrders.SelectedItems.Count > 0 Then
            Dim myOrder As String = ""
            ' Drops the first two characters of the order text and keeps the rest, so "AB1234"
            ' becomes "1234". CLng below throws if what remains is not numeric.
            myOrder = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            UpdateData("s3ORDERS", "DOORSPURCH", "'True'", "SYSID=" & CLng(myOrder))
            ' The screen cell is changed only after the UPDATE returns, so a failed write leaves
            ' the display unchanged.
            lviewFactOrders.SelectedItems(0).SubItems(4).Text = "Y"
        End If
    End Sub

    ''' <summary>
    ''' Same as the doors handler but sets APPLPURCH and shows "Y" in column 5 of the selected
    ''' order.
    ''' </summary>
    Private Sub MarkApplAsDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lviewFactOrders.SelectedItems.Count > 0 Then
            Dim myOrder As String = ""
            myOrder = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            UpdateData("s3ORDERS", "APPLPURCH", "'True'", "SYSID=" & CLng(myOrder))
            lviewFactOrders.SelectedItems(0).SubItems(5).Text = "Y"
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for OTHERPURCH, shown as "Y" in column 6 of the selected order.
    ''' </summary>
    Private Sub MarkOtherAsDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lviewFactOrders.SelectedItems.Count > 0 Then
            Dim myOrder As String = ""
            myOrder = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            UpdateData("s3ORDERS", "OTHERPURCH", "'True'", "SYSID=" & CLng(myOrder))
            lviewFactOrders.SelectedItems(0).SubItems(6).Text = "Y"
        End If
    End Sub

    ''' <summary>
    ''' Reverses the doors mark by setting DOORSPURCH to 'False' and blanking column 4, the same
    ''' cell the mark handler sets to "Y".
    ''' </summary>
    Private Sub MarkDoorsAsUnDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lviewFactOrders.SelectedItems.Count > 0 Then
            Dim myOrder As String = ""
            myOrder = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            UpdateData("s3ORDERS", "DOORSPURCH", "'False'", "SYSID=" & CLng(myOrder))
            lviewFactOrders.SelectedItems(0).SubItems(4).Text = ""
        End If
    End Sub
End Class
