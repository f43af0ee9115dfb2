' Manages box collation for one order. Boxes are s3FOCOLL rows nested through iPARENT and shown as
' a tree; dragging a node or taking it out of its box writes the new parent to the database, and
' the tree is then reloaded from the database. Focusing a node loads that box's items, updates the
' captions and shows pChangeProg for special box types. A second tab edits box types in
' agFOCOLLTYPES, each storing its ticked product type codes as one comma-joined string. Handlers
' share form state: myNode carries the dragged node from BeforeDragNode to AfterDragNode,
' myListBox holds the IDs collected by GetAllBoxIDs for CheckBoxStatus, and lblBoxID holds the box
' type being edited.
Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Data.OleDb
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI

Partial Public Class frmBoxColl
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Appends every child box of iBoxID under BoxNode and recurses depth-first into each one. The
    ''' return value is myCurrNodeID, plus 1 when bVal is False, plus the number of direct children
    ''' only, because the recursive returns are discarded: with myCurrNodeID 5, bVal False and 3
    ''' children, it returns 5+1+3=9.
    ''' </summary>
    Private Function GetChildNodes(ByVal orderID As String, ByVal iBoxID As Long, ByVal myCurrNodeID As Integer, ByVal bVal As Boolean, ByVal BoxNode As DevExpress.XtraTreeList.Nodes.TreeListNode) As Integer


        Dim mySQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim rsx As New ADODB.Recordset
        Dim myInt As Integer = myCurrNodeID
        Dim bAdded As Boolean = False


        ' orderID and iBoxID are placed into the SQL as bare numbers, so orderID must be numeric
        ' text; siblings come back in SYSID order.
        mySQL = "SELECT * FROM s3FOCOLL WHERE ORDERID=" & orderID & " AND iPARENT=" & iBoxID.ToString & " ORDER BY SYSID"
        ' Cursor type 1 is a keyset cursor, so RecordCount reports the real count rather than -1.
        rs.Open(mySQL, myDad.myConnection, 1, -1)
        If bVal = False Then myInt = myInt + 1
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF
                ' Column 1 holds the status text that CustomDrawNodeCell colours on; myNode is the
                ' form-level field, so it is overwritten by every node appended here.
                myNode = TreeListDoors.AppendNode(New Object() {rs.Fields("LABEL").Value.ToString, rs.Fields("sSTATUS").Value.ToString}, BoxNode.Id, myImgIndx, myImgIndx, myImgIndx)
                ' The SYSID in Tag is the key every other handler uses to address the box in
                ' s3FOCOLL.
                myNode.Tag = rs.Fields("SYSID").Value.ToString
                GetChildNodes(orderID, rs.Fields("SYSID").Value, myInt, False, myNode)

                rs.MoveNext()
            Loop
            myInt = myInt + rs.RecordCount
        End If
        rs.Close()
        ' Returns the tally described above; children contribute no count at deeper levels.
        Return myInt

    End Function

    ''' <summary>
    ''' Loads the focused box's items and barcode, then enables the box buttons whenever anything is
    ''' selected. The buttons are enabled even if loading fails, because the exception is swallowed
    ''' before they are set.
    ''' </summary>
    Private Sub PopBoxItems()
        If TreeListDoors.Selection.Count > 0 Then
            Try
                ' Reads FocusedNode although the guard tested Selection; a missing focus throws
                ' and is ignored.
                Dim myBoxID As String = CType(TreeListDoors.FocusedNode.Tag, String)
                Barcode2.DataToEncode = myBoxID
                PopulateBox(myBoxID)
            Catch ex As Exception
            End Try
            btnUpdate.Enabled = True
            btnRemoveItems.Enabled = True
            btnPrint.Enabled = True
        Else
            btnUpdate.Enabled = False
            btnRemoveItems.Enabled = False
            btnPrint.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs after the tree has moved the node captured in BeforeDragNode. The new parent's SYSID,
    ''' or "0" when the node was dropped at root level, is written as iPARENT. The tree is then
    ''' rebuilt from the database.
    ''' </summary>
    Private Sub TreeListDoors_AfterDragNode(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.NodeEventArgs) Handles TreeListDoors.AfterDragNode
        Try

            Dim myParentID As String = "0"
            If myNode.ParentNode IsNot Nothing Then myParentID = CType(myNode.ParentNode.Tag, String)
            UpdateData("s3FOCOLL", "iPARENT", myParentID, "SYSID=" + myNode.Tag)
            RefreshBoxes1(lblOrderNo.Text)
            ' Refocuses by the Id of myNode, looked up in the rebuilt tree.
            TreeListDoors.FocusedNode = TreeListDoors.FindNodeByID(myNode.Id)

        Catch ex As Exception
            ' On failure the tree is still reloaded so it matches the database rather than the
            ' drag result.
            RefreshBoxes1(lblOrderNo.Text)
            TreeListDoors.FocusedNode = TreeListDoors.FindNodeByID(myNode.Id)
        End Try
    End Sub

    Private Sub TreeListDoors_AfterFocusNode(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.NodeEventArgs) Handles TreeListDoors.AfterFocusNode
        PopBoxItems()
    End Sub
    ''' <summary>
    ''' Must run before AfterDragNode, which reads the node saved here.
    ''' </summary>
    Private Sub TreeListDoors_BeforeDragNode(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.BeforeDragNodeEventArgs) Handles TreeListDoors.BeforeDragNode
        myNode = e.Node
    End Sub

    ''' <summary>
    ''' Detaches the first selected box by setting its iPARENT to 0. Its descendants keep their
    ''' parents and so move with it. The box and all its descendants are first collected into
    ''' myListBox, where CheckBoxStatus can read them.
    ''' </summary>
    Private Sub btnTakeOutOfBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTakeOutOfBox.Click
        If TreeListDoors.Selection.Count > 0 Then
            myListBox.Items.Clear()
            GetAllBoxIDs(CType(TreeListDoors.Selection.Item(0).Tag, String), myListBox)

            UpdateData("s3FOCOLL", "iPARENT", "0", "SYSID=" + TreeListDoors.Selection.Item(0).Tag)
            ' The Id is captured before the refresh rebuilds the nodes, then used to refocus.
            Dim myID As Integer = TreeListDoors.Selection.Item(0).Id
            RefreshBoxes1(lblOrderNo.Text)

            TreeListDoors.FocusedNode = TreeListDoors.FindNodeByID(myID)
        End If
    End Sub

    ''' <summary>
    ''' Adds myBoxID, then recurses into each child, producing a pre-order list. If box 10 has
    ''' children 11 and 12, and 11 has child 13, the list is 10, 11, 13, 12, with siblings in
    ''' whatever order the query returns. This query has no order filter.
    ''' </summary>
    Private Sub GetAllBoxIDs(ByVal myBoxID As String, ByVal myList As ListBoxControl)

        Dim mySQL As String = ""
        Dim rs As New ADODB.Recordset

        myList.Items.Add(myBoxID)
        mySQL = "SELECT SYSID FROM s3FOCOLL WHERE iPARENT=" & myBoxID
        rs.Open(mySQL, myDad.myConnection, 1, -1)

        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF
                GetAllBoxIDs(rs.Fields("SYSID").Value, myList)
                rs.MoveNext()
            Loop
        End If
        rs.Close()

    End Sub

    ''' <summary>
    ''' Returns True if any box ID in myListBox has an sSTATUS above cnstPACKED, and False for an
    ''' empty list. myListBox must already be filled by GetAllBoxIDs.
    ''' </summary>
    Private Function CheckBoxStatus() As Boolean
        Dim mySts As Boolean = False
        Dim i As Int16 = 0

        For i = 0 To myListBox.Items.Count - 1
            If s3GBCode.GetID("sSTATUS", "s3FOCOLL", "SYSID=" + myListBox.Items.Item(i), myDad) > s3GBCode.cnstPACKED Then mySts = True
        Next

        Return mySts
    End Function

    Private Sub TreeListDoors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeListDoors.Click
    End Sub

    ''' <summary>
    ''' Colours each cell from the node's status text in column 1; statuses not listed keep the
    ''' default appearance.
    ''' </summary>
    Private Sub TreeListDoors_CustomDrawNodeCell(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.CustomDrawNodeCellEventArgs) Handles TreeListDoors.CustomDrawNodeCell
        Dim myPRog As String = e.Node.GetDisplayText(1)
        Select Case myPRog
            Case s3GBCode.cnstINBAY
                e.Appearance.BackColor = Color.YellowGreen
            Case s3GBCode.cnstAWAITDEL
                e.Appearance.BackColor = Color.LightBlue
            Case s3GBCode.cnstDESPATCHED
                e.Appearance.BackColor = Color.DeepSkyBlue
        End Select
    End Sub

    Private Sub TreeListDoors_DragCancelNode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeListDoors.DragCancelNode

    End Sub

    Private Sub TreeListDoors_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeListDoors.DragDrop

    End Sub

    Private Sub TreeListDoors_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeListDoors.DragOver

    End Sub

    ''' <summary>
    ''' Shows the box name in the column caption and group title. It then looks up the box's type
    ''' and shows pChangeProg only when that type is flagged bSPECIALBOX.
    ''' </summary>
    Private Sub TreeListDoors_FocusedNodeChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles TreeListDoors.FocusedNodeChanged
        Try
            TreeListDoors.Columns("Box Name").Caption = "Box Name '" + e.Node.GetDisplayText(0) + "'"
            GroupControl1.Text = "Items in the Box '" + e.Node.GetDisplayText(0) + "'"
            Dim myFOCollType As String = s3GBCode.GetID("SYSFOCOLLTYPES", "s3FOCOLL", "SYSID=" + TreeListDoors.FocusedNode.Tag.ToString, myDad).ToString
            If s3GBCode.GetBool("bSPECIALBOX", "agFOCOLLTYPES", "SYSFOCOLLTYPES=" + myFOCollType, myDad) Then
                pChangeProg.Visible = True
            Else
                pChangeProg.Visible = False
            End If
        Catch ex As Exception
            TreeListDoors.Columns("Box Name").Caption = "Box Name"
            GroupControl1.Text = "Items in the Box"

        End Try

    End Sub

    Private Sub LabelControl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtNewBoxTypeName_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewBoxTypeName.EditValueChanged

    End Sub

    ''' <summary>
    ''' Blocks these four characters as they are typed into the box type name.
    ''' </summary>
    Private Sub txtNewBoxTypeName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNewBoxTypeName.KeyPress
        If e.KeyChar = ":" Or e.KeyChar = "'" Or e.KeyChar = "|" Or e.KeyChar = "@" Then
            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Works only on a focused data row (handle &gt;= 0). It refuses to delete a type that any
    ''' s3FOCOLL row references, and cMsgBox returning 1 means the first button, "Yes", was chosen.
    ''' </summary>
    Private Sub btnDelBoxType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelBoxType.Click
        If GridViewBoxTypes.FocusedRowHandle >= 0 Then
            Dim myID As String = CType(GridViewBoxTypes.GetRowCellValue(GridViewBoxTypes.FocusedRowHandle, "ID"), String)
            If CheckBoxTypeUsed(myID) = False Then
                If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Delete this Box Type?", "Please Confirm", False, False) = 1 Then
                    Dim mySQL As String
                    Dim myOleDbCommand As New OleDbCommand
                    mySQL = "DELETE FROM agFOCOLLTYPES WHERE SYSFOCOLLTYPES=" + myID
                    myOleDbCommand.Connection = myDad.myOleConnection
                    myOleDbCommand.CommandText = mySQL
                    Try
                        myOleDbCommand.ExecuteScalar()
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "There was an Error in Deleting the Box Type.", "Error", False, False)
                    End Try


                    ' The list is reloaded whether or not the delete succeeded.
                    PopBoxTypes()
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "Cannot Delete this Box Type as it has been used to Box Collate Items on orders.", "Delete Info", False, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' GetID yields the SYSID of a box using this type; a result of 0 is taken as unused.
    ''' </summary>
    Private Function CheckBoxTypeUsed(ByVal myBoxID As String) As Boolean
        Dim bTyp As Boolean = False

        If s3GBCode.GetID("SYSID", "s3FOCOLL", "SYSFOCOLLTYPES=" + myBoxID, myDad) <> 0 Then bTyp = True

        Return bTyp
    End Function

    ''' <summary>
    ''' Saves the name and ticked product types onto the type whose ID is in lblBoxID, set by
    ''' GridViewBoxTypes_FocusedRowChanged. Unlike create, this path does not check the name for
    ''' duplicates.
    ''' </summary>
    Private Sub btnUpdateBoxType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateBoxType.Click
        Dim i As Integer = 0
        Dim prods As String = ""

        For i = 0 To GridViewProdTypes.RowCount - 1
            ' Builds a comma-joined list of ticked codes, so ticking A and C gives "A,C,".
            If GridViewProdTypes.GetRowCellValue(i, "Include") = True Then prods = prods + GridViewProdTypes.GetRowCellValue(i, "Prod Type") + ","
        Next

        ' Drops the trailing comma, so "A,C," becomes "A,C".
        If prods <> "" Then prods = Mid(prods, 1, Len(prods) - 1)
        If prods <> "" And Trim(txtNewBoxTypeName.Text) <> "" Then

            Dim mySQL As String
            Dim myOleDbCommand As New OleDbCommand
            mySQL = "UPDATE agFOCOLLTYPES SET sBOXNAME=?," +
                    "sBOXPRODTYPES=? WHERE SYSFOCOLLTYPES=" + lblBoxID.Text
            myOleDbCommand.Connection = myDad.myOleConnection
            myOleDbCommand.CommandText = mySQL
            ' OleDb binds ? markers by position, so these two parameters must be added in the same
            ' order as the markers; their names are ignored.
            myOleDbCommand.Parameters.AddWithValue("@BoxName", txtNewBoxTypeName.Text)
            myOleDbCommand.Parameters.AddWithValue("@BoxProdTypes", prods)
            Try
                myOleDbCommand.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "There was an Error on Box Type Update.", "Error", True, True)
            End Try
            ' Reloading product types clears every tick, and lblBoxID "0" leaves no type selected
            ' for editing.
            PopProdTypes()
            txtNewBoxTypeName.Text = ""
            lblBoxID.Text = "0"
            PopBoxTypes()
        Else
            s3GBCode.cMsgBoxOK("Ok", "Cannot Update the Box Type. Please make sure you have a a valid Box Name and have ticked 1 or more product types.", "Error", False, False)
        End If


    End Sub
    ''' <summary>
    ''' Creates a type only when at least one product type is ticked and the name is non-blank and
    ''' not already in agFOCOLLTYPES. The lookup uses the name through CheckString inside quotes,
    ''' while the insert passes it as a parameter.
    ''' </summary>
    Private Sub btnCreateNewBoxType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateNewBoxType.Click
        Dim i As Integer = 0
        Dim prods As String = ""

        For i = 0 To GridViewProdTypes.RowCount - 1
            If GridViewProdTypes.GetRowCellValue(i, "Include") = True Then prods = prods + GridViewProdTypes.GetRowCellValue(i, "Prod Type") + ","
        Next

        If prods <> "" Then prods = Mid(prods, 1, Len(prods) - 1)
        If prods <> "" And Trim(txtNewBoxTypeName.Text) <> "" And s3GBCode.GetText("sBOXNAME", "agFOCOLLTYPES", "sBOXNAME='" + s3GBCode.CheckString(txtNewBoxTypeName.Text) + "'", myDad) = "" Then

            ' The new key comes from GetNewSeed rather than from the database.
            Dim myID As Long = s3GBCode.GetNewSeed(myDad)
            Dim sID As String = myID.ToString()
            Dim mySQL As String
            Dim myOleDbCommand As New OleDbCommand
            mySQL = "INSERT INTO agFOCOLLTYPES (SYSFOCOLLTYPES,sBOXNAME,sBOXPRODTYPES,bSPECIALBOX) VALUES (" + sID + "," +
                    "?," +
                    "?," +
                    "'False')"
            myOleDbCommand.Connection = myDad.myOleConnection
            myOleDbCommand.CommandText = mySQL
            myOleDbCommand.Parameters.AddWithValue("@BoxName", txtNewBoxTypeName.Text)
            myOleDbCommand.Parameters.AddWithValue("@BoxProdTypes", prods)
            Try
                myOleDbCommand.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "There was an Error on Box Type Create.", "Error", True, True)
            End Try
            PopProdTypes()
            txtNewBoxTypeName.Text = ""
            lblBoxID.Text = "0"
            PopBoxTypes()
        Else
            s3GBCode.cMsgBoxOK("Ok", "Cannot Create New Box Type. Please make sure you have a a valid Box Name which doesn't already exist and have ticked 1 or more product types.", "Error", False, False)
        End If
    End Sub

    Private Sub btnRefreshTypeList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshTypeList.Click
        PopBoxTypes()
    End Sub

    ''' <summary>
    ''' Binds an empty table first and clears the columns, so the grid regenerates its columns from
    ''' the new query. ID at column 0 is hidden but still read by name elsewhere.
    ''' </summary>
    Private Sub PopBoxTypes()
        Dim myTable As New DataTable("Clear")
        GridBoxTypes.DataSource = myTable

        Dim mySQL As String = ""
        mySQL = "SELECT SYSFOCOLLTYPES AS ID, sBOXNAME as [Box Name]," +
                    "sBOXPRODTYPES as [Prod Types] ,bSPECIALBOX as [Special] " +
                    "FROM agFOCOLLTYPES ORDER BY sBOXNAME"
        GridViewBoxTypes.Columns.Clear()
        Dim myAdapter As New OleDbDataAdapter(mySQL, myDad.myOleConnection)
        Dim myTable2 As New DataTable("BoxTypes")
        myAdapter.Fill(myTable2)

        GridBoxTypes.DataSource = myTable2
        GridViewBoxTypes.Columns.Item(0).Visible = False
        PopNewBoxTypes()
    End Sub


    ''' <summary>
    ''' Rebuilds the product type grid with a Boolean Include column defaulting to False. It is
    ''' added after the three queried columns, which is why it sits at index 3. Every call therefore
    ''' clears all ticks.
    ''' </summary>
    Private Sub PopProdTypes()


        Dim mySQL As String = ""

        Dim myColumn As New DataColumn("Include")
        myColumn.DataType = GetType(Boolean)
        myColumn.DefaultValue = False

        mySQL = "SELECT SYSID as ID, sTYPECODE AS [Prod Type], sTYPEDESC AS [Type Desc] FROM s3STOCKTYPES ORDER BY sTYPECODE ASC"
        GridViewProdTypes.Columns.Clear()
        Dim myAdapter As New OleDbDataAdapter(mySQL, myDad.myOleConnection)
        Dim myTable2 As New DataTable("ProdTypes")
        myAdapter.Fill(myTable2)
        myTable2.Columns.Add(myColumn)
        GridProdTypes.DataSource = myTable2

        GridViewProdTypes.Columns.Item(3).Caption = "Include"
        GridViewProdTypes.Columns.Item(0).Visible = False

    End Sub

    ''' <summary>
    ''' Each tab change reloads both lists from the database.
    ''' </summary>
    Private Sub xtcBox_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles xtcBox.SelectedPageChanged

        PopProdTypes()
        PopBoxTypes()
    End Sub

    Private Sub GridBoxTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridBoxTypes.Click

    End Sub

    ''' <summary>
    ''' Loads the focused type into the edit fields and re-ticks its product types. A trailing comma
    ''' is appended so the last code is flushed: "A,C" becomes "A,C,", which yields A and then C. An
    ''' empty string yields one empty entry. A hidden ListBox serves only as the list of codes.
    ''' </summary>
    Private Sub GridViewBoxTypes_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewBoxTypes.FocusedRowChanged
        lblBoxID.Text = GridViewBoxTypes.GetRowCellValue(e.FocusedRowHandle, "ID")
        txtNewBoxTypeName.Text = GridViewBoxTypes.GetRowCellValue(e.FocusedRowHandle, "Box Name")
        Dim i As Integer = 0
        Dim x As Integer = 0
        Dim myProds As String = GridViewBoxTypes.GetRowCellValue(e.FocusedRowHandle, "Prod Types") + ","
        Dim myListProds As New ListBox
        Dim myProd As String = ""
        For i = 1 To Len(myProds)
            If Mid(myProds, i, 1) <> "," Then
                myProd = myProd + Mid(myProds, i, 1)
            Else
                myListProds.Items.Add(myProd)
                myProd = ""

            End If

        Next
        ' Reload first so ticks from the previously focused type are cleared.
        PopProdTypes()
        For i = 0 To myListProds.Items.Count - 1
            For x = 0 To GridViewProdTypes.RowCount - 1
                If GridViewProdTypes.GetRowCellValue(x, "Prod Type") = myListProds.Items.Item(i) Then
                    GridViewProdTypes.SetRowCellValue(x, "Include", True)
                    ' Only the first grid row with a matching code is ticked.
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub GridBoxItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridBoxItems.Click

    End Sub

    ''' <summary>
    ''' Text is black below cnstPICKED and white from it upward; the background follows an exact
    ''' ItemProg match. Any error while reading the row, such as a missing value, is ignored and
    ''' leaves the default style.
    ''' </summary>
    Private Sub GridViewItems_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewItems.RowStyle
        Try
            If GridViewItems.GetRowCellValue(e.RowHandle, "ItemProg") < s3GBCode.cnstPICKED Then
                e.Appearance.ForeColor = Color.Black
            Else
                e.Appearance.ForeColor = Color.White
            End If
            If GridViewItems.GetRowCellValue(e.RowHandle, "ItemProg") = s3GBCode.cnstPICKED Then
                e.Appearance.BackColor = Color.Red
            End If
            If GridViewItems.GetRowCellValue(e.RowHandle, "ItemProg") = s3GBCode.cnstASSEMBLED Then
                e.Appearance.BackColor = Color.Orange

            End If
            If GridViewItems.GetRowCellValue(e.RowHandle, "ItemProg") = s3GBCode.cnstPACKED Then
                e.Appearance.BackColor = Color.LimeGreen

            End If
            If GridViewItems.GetRowCellValue(e.RowHandle, "ItemProg") = s3GBCode.cnstMISSING Then
                e.Appearance.BackColor = Color.Silver

            End If
            If GridViewItems.GetRowCellValue(e.RowHandle, "ItemProg") = s3GBCode.cnstAWAITDEL Then
                e.Appearance.BackColor = Color.LightBlue

            End If
            If GridViewItems.GetRowCellValue(e.RowHandle, "ItemProg") = s3GBCode.cnstINBAY Then
                e.Appearance.BackColor = Color.YellowGreen
            End If


            ' Despatched items and those with delivery not signed share one colour.
            If GridViewItems.GetRowCellValue(e.RowHandle, "ItemProg") = s3GBCode.cnstDESPATCHED Or GridViewItems.GetRowCellValue(e.RowHandle, "ItemProg") = s3GBCode.cnstDELNOTSIGNED Then
                e.Appearance.BackColor = Color.DeepSkyBlue
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After one confirmation, sets each ticked item still below cnstPACKED to packed; ticked items
    ''' already packed or beyond are skipped silently. The detail grid is reloaded once at the end.
    ''' </summary>
    Private Sub btnPack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPack.Click


        Dim myLabelSuffix As String = ""
        If chkboxLabel.Checked = True Then
            myLabelSuffix = " and Print Labels?"
        Else
            myLabelSuffix = "?"
        End If
        If s3GBCode.cMsgBox("Yes", "No", "Set Selected Non Boxed Items as Packed" + myLabelSuffix, "Please Confirm", False, False) = 1 Then
            Dim i As Integer = 0
            Dim myItemID As String = ""

            For i = 0 To GridViewItems.RowCount - 1
                If GridViewItems.GetRowCellValue(i, "Tick") = True Then
                    myItemID = ""
                    myItemID = GridViewItems.GetRowCellValue(i, "ID").ToString
                    If GridViewItems.GetRowCellValue(i, "ItemProg") < s3GBCode.cnstPACKED Then
                        Try
                            UpdateData("s3ORDERDETAIL", "sDETPROG", s3GBCode.cnstPACKED, "SYSID=" + myItemID)
                            ' PrintItemLabel works from these form-level fields, so they must be
                            ' assigned before it is called.
                            myPrintLabelID = myItemID
                            myPrintLabelCode = GridViewItems.GetRowCellValue(i, "Code").ToString
                            myPrintLabelQty = GridViewItems.GetRowCellValue(i, "Qty").ToString
                            myPrintLabelDesc = GridViewItems.GetRowCellValue(i, "Desc").ToString
                            myPrintLabelRange = GridViewItems.GetRowCellValue(i, "Range").ToString
                            myPrintLabelCol = GridViewItems.GetRowCellValue(i, "Colour").ToString
                            If chkboxLabel.Checked = True Then PrintItemLabel()

                        Catch ex As Exception
                            ' A failure is reported per item, and the loop continues with the next
                            ' row.
                            s3GBCode.cMsgBoxOK("Ok", "Error setting Item as Packed.", "Error", False, False)
                        End Try
                    End If
                End If
            Next
            PopulateDetail(lblOrderNo.Text)
        End If


    End Sub


End Class
