' Looks up an order by number, lists the order lines that have no s3FOBOM row yet, and creates new
' labelled boxes for the order in s3FOCOLL. Box types are read from agFOCOLLTYPES into two grids:
' one picks the type of a new box, the other filters the item list by its type codes and Special
' flag. A valid order number, entered with the Enter key or the edit button, is checked against
' s3ORDERS and then loads the item grid through PopulateDetail and the box list through
' RefreshBoxes1. Creating a box runs CheckBoxOk, numbers the label with GetBoxNum and inserts the
' row, all over the shared OleDb connection held by myDad.
Imports DevExpress.XtraPrinting
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Partial Public Class frmBoxColl
    Inherits DevExpress.XtraEditors.XtraForm

#Region "New Box Module"
    ''' <summary>
    ''' Fills two separate DataTables from one adapter, so the two grids are bound to distinct
    ''' tables. Column indices follow the SELECT order (0 ID, 1 Box Name, 2 Types, 3 Special), so
    ''' the new-box grid shows only Box Name while the filter grid still shows Types and Special.
    ''' </summary>
    Private Sub PopNewBoxTypes()
        'Used to populate the Grid with Box Types
        Dim mySQL As String = ""
        Dim myData As OleDb.OleDbDataAdapter

        mySQL = "SELECT SYSFOCOLLTYPES AS ID, sBOXNAME as [Box Name], " & _
                "sBOXPRODTYPES as Types, bSPECIALBOX as Special " & _
                "FROM agFOCOLLTYPES ORDER BY sBOXNAME"

        ' Clearing the columns lets each view rebuild them from the new table's schema, which the
        ' index-based hiding below depends on.
        Me.GridViewNewBox.Columns.Clear()
        Me.GridViewItemFilter.Columns.Clear()

        myData = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)

        Dim myTable As DataTable = New DataTable("BoxTypes")
        Dim myTable1 As DataTable = New DataTable("BoxTypes1")

        myData.Fill(myTable)
        myData.Fill(myTable1)

        Me.GridNewBox.DataSource = myTable
        Me.GridItemFilter.DataSource = myTable1

        Me.GridViewNewBox.Columns.Item(0).Visible = False
        Me.GridViewNewBox.Columns.Item(2).Visible = False
        Me.GridViewNewBox.Columns.Item(3).Visible = False

        Me.GridViewItemFilter.Columns.Item(0).Visible = False

    End Sub

    ''' <summary>
    ''' This path leaves GridBoxItems as it is before reloading, and on an invalid order it empties
    ''' the grids without showing a message.
    ''' </summary>
    Private Sub txtFindOrder_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFindOrder.ButtonPressed
        If IsValidOrd() Then
            lblOrderNo.Text = Me.txtFindOrder.Text
            ' lblOrderNo holds the order the grids currently show; btnCreateBox_Click compares it
            ' with the text box to spot an order that was typed but not loaded.
            GroupControl2.Text = "Items for the Order SO" & lblOrderNo.Text

            PopulateDetail(lblOrderNo.Text)
            RefreshBoxes1(lblOrderNo.Text)
        Else
            ClearGrid(Me.GridItems)
            Me.lbBoxes.Items.Clear()
            ClearGrid(GridBoxItems)
        End If
    End Sub

    Private Sub txtFindOrder_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindOrder.EditValueChanged

    End Sub

    ''' <summary>
    ''' Same load as the button path, but it also empties GridBoxItems first, clears TreeListDoors
    ''' on failure and reports the bad number with an "SO" prefix.
    ''' </summary>
    Private Sub txtFindOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrder.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsValidOrd() Then
                lblOrderNo.Text = Me.txtFindOrder.Text
                GroupControl2.Text = "Items for the Order SO" & lblOrderNo.Text
                ClearGrid(Me.GridBoxItems)
                PopulateDetail(lblOrderNo.Text)
                RefreshBoxes1(lblOrderNo.Text)
            Else
                ClearGrid(Me.GridItems)
                Me.lbBoxes.Items.Clear()
                Me.TreeListDoors.Nodes.Clear()
                ClearGrid(GridBoxItems)
                cMsgBoxOK("Ok", "Order No. 'SO" & txtFindOrder.Text & "' Not Found.", _
                         "Invalid Order No.", False, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Empties a grid by binding a new DataTable that has no columns or rows.
    ''' </summary>
    Private Sub ClearGrid(ByVal myDataGrid As DevExpress.XtraGrid.GridControl)
        Dim myTable1 As DataTable = New DataTable("Clear")
        myDataGrid.DataSource = myTable1
    End Sub
    Private Sub txtFindOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrder.KeyPress
        ' Setting Handled to True drops the keystroke, so any character for which AllowNumber
        ' returns True is rejected.
        If s3GBCode.AllowNumber(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached with AddHandler; Enter then acts as a
    ''' click on the create-box button.
    ''' </summary>
    Private Sub txtBoxLabel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnCreateBox.PerformClick()
        End If
    End Sub
    Private Sub TextEdit1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ":" Or e.KeyChar = "'" Or e.KeyChar = "|" Or e.KeyChar = "@" Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Counts the s3FOCOLL rows for the order typed in txtFindOrder with exactly this label and
    ''' returns True only when the count is zero.
    ''' </summary>
    Private Function isUnique(ByVal myLab As String) As Boolean
        Dim mySQL As String
        Dim myCMD As OleDbCommand
        Dim res As Boolean = False

        mySQL = "SELECT count(label) as myCOUNT from s3FOCOLL where orderid=? and label=? "
        myCMD = New OleDbCommand
        myCMD.Connection = myDad.myOleConnection
        myCMD.CommandText = mySQL
        myCMD.Parameters.AddWithValue("?", txtFindOrder.Text)
        myCMD.Parameters.AddWithValue("?", myLab)

        If myCMD.ExecuteScalar = 0 Then
            res = True
        End If

        isUnique = res
    End Function
    ''' <summary>
    ''' Validates first; only when CheckBoxOk returns an empty string is a row inserted.
    ''' </summary>
    Private Sub btnCreateBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateBox.Click
        Dim myMess As String
        Dim myCMD As OleDbCommand
        Dim mySQL As String
        Dim mySEed As String
        Dim myBoxType As String
        Dim myBoxTypeSysID As String
        Dim myBoxText As String

        myMess = CheckBoxOk()

        If myMess = "" Then
            ' If a different order was typed after the last load, the item grid is reloaded first
            ' so that the new box and the shown items belong to the same order, since lblOrderNo
            ' supplies ORDERID below.
            If lblOrderNo.Text <> Me.txtFindOrder.Text Then
                lblOrderNo.Text = Me.txtFindOrder.Text
                GroupControl2.Text = "Items for the Order SO" & lblOrderNo.Text
                ClearGrid(Me.GridBoxItems)
                PopulateDetail(lblOrderNo.Text)
            End If
            myCMD = New OleDbCommand

            ' The new SYSID comes from GetNewSeed and is written into the SQL text rather than
            ' passed as a parameter.
            mySEed = GetNewSeed(myDad).ToString
            myBoxType = GridViewNewBox.GetRowCellValue(GridViewNewBox.FocusedRowHandle, "Box Name")
            ' Suffix in the form "(dd/MM/yy)" with a two-digit year; with type "Small" and box
            ' number 2 the label becomes "Small2(dd/MM/yy)".
            myBoxText = "(" & Format(Now(), "dd/MM/yy") & ")"
            myBoxTypeSysID = GridViewNewBox.GetRowCellValue(GridViewNewBox.FocusedRowHandle, "ID")

            Dim shBoxNum As Short
            ' The date text is passed in, but the search matches only the name plus number, so
            ' numbering continues across days.
            shBoxNum = GetBoxNum(lblOrderNo.Text, myBoxType, myBoxText)

            ' sSTATUS takes the value of cnstPACKED and iPARENT is 0; the three "?" marks are
            ' filled in order by ORDERID, LABEL and SYSFOCOLLTYPES.
            mySQL = "INSERT INTO s3FOCOLL (SYSID,ORDERID,LABEL,sSTATUS,SYSFOCOLLTYPES,iPARENT) VALUES (" & mySEed & ",?,?," & cnstPACKED.ToString & ",?,0)"

            myCMD.Connection = myDad.myOleConnection
            myCMD.CommandText = mySQL
            myCMD.Parameters.AddWithValue("?", lblOrderNo.Text)
            myCMD.Parameters.AddWithValue("?", myBoxType & shBoxNum.ToString & myBoxText)
            myCMD.Parameters.AddWithValue("?", myBoxTypeSysID)
            Try
                ' ExecuteScalar runs the insert and its result is ignored; on success the box list
                ' is reloaded and focus moves to the last node of TreeListDoors.
                myCMD.ExecuteScalar()
                RefreshBoxes1(lblOrderNo.Text)
                TreeListDoors.FocusedNode = TreeListDoors.Nodes.LastNode
            Catch ex As Exception
                ' Any failure of the insert or the refresh shows only this fixed message; the
                ' exception text is not shown.
                cMsgBoxOK("OK", "On error occured! Contact Support Quote 0x326327228", _
               "Error on Box Create", True, True)
            End Try
        Else
            cMsgBoxOK("OK", myMess, "Error on Box create", True, True)
        End If
    End Sub
    ''' <summary>
    ''' Tries numbers from 1 upward and returns the first i for which no label of the order starts
    ''' with name &amp; i. With "Small1(..)" and "Small2(..)" present, i=1 and i=2 match and i=3
    ''' does not, so it returns 3. Because the pattern is a prefix, i=1 also matches a label such as
    ''' "Small10(..)".
    ''' </summary>
    Private Function GetBoxNum(ByVal myOrd As String, ByVal myBoxName As String, ByVal myDateText As String) As Short
        Dim itmCount As Boolean
        Dim mod1CMD As OleDbCommand

        Dim i As Short = 1
        mod1CMD = New OleDbCommand

        Dim SQL As String = ""
        Dim sysID As String = ""
        itmCount = False
tryAgain:
        SQL = "SELECT ISNULL(LABEL,'') AS LBL FROM s3FOCOLL WHERE ORDERID=? AND LABEL LIKE ?"

        mod1CMD.Connection = myDad.myOleConnection
        mod1CMD.CommandText = SQL
        ' The same command is reused on each pass of the GoTo loop, so the parameters are cleared
        ' to stop them from piling up.
        mod1CMD.Parameters.Clear()
        mod1CMD.Parameters.AddWithValue("?", myOrd)
        mod1CMD.Parameters.AddWithValue("?", myBoxName & i.ToString & "%")

        ' ExecuteScalar returns the first matching label, or Nothing when no row matches; in VB,
        ' Nothing compared with "" is True, so the loop ends on the first number that has no
        ' match.
        sysID = mod1CMD.ExecuteScalar

        If sysID = "" Then
            itmCount = True
        Else
            i += 1
        End If

        If Not itmCount Then GoTo tryAgain
        GetBoxNum = i
    End Function
    ''' <summary>
    ''' Returns an empty string when a box may be created, otherwise the message of the first failed
    ''' check; cont stops the later checks once one has failed.
    ''' </summary>
    Private Function CheckBoxOk() As String
        Dim res As String = ""
        Dim cont As Boolean = False

        If Not cont Then
            If Not IsValidOrd() Then
                cont = True
                res = "The Order No you have entered is not Valid. Please enter another."
            End If
        End If
        If Not cont Then
            ' A negative FocusedRowHandle means no data row is focused, for example when the type
            ' grid is empty.
            If GridViewNewBox.FocusedRowHandle >= 0 Then
                'OK
            Else
                cont = True
                res = "You must Select a New Box Type from the List."
            End If
        End If
        If Not cont Then
            'OK
        End If

        Return (res)
    End Function

    ''' <summary>
    ''' Accepts only text that parses as an order number and matches an s3ORDERS SYSID.
    ''' </summary>
    Private Function IsValidOrd() As Boolean
        Dim myRes As Boolean

        Dim myOrd As String = Trim(txtFindOrder.Text)

        ' An empty entry becomes "0" through implicit conversion and is then looked up as SYSID=0.
        If myOrd = "" Then myOrd = 0

        myRes = False

        Dim ordNum As Long
        ' NumberStyles.None allows digits only, so "1234" passes while "-5", "1,234" or "12 34"
        ' return False before any database query.
        If Not Long.TryParse(myOrd, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, ordNum) Then
            Return myRes
        End If

        ' GetID is taken to return 0 when no order row matches, so any nonzero result counts as a
        ' valid order.
        If s3GBCode.GetID("SYSID", "s3ORDERS", "SYSID=" & ordNum.ToString(Globalization.CultureInfo.InvariantCulture), myDad) <> 0 Then myRes = True

        Return myRes
    End Function

    ''' <summary>
    ''' Reads SYSID and LABEL from s3FOCOLL for the order in lblOrderNo.Text, oldest first, lists
    ''' each box as "LABEL : SYSID" and selects the last one, which has the highest SYSID.
    ''' </summary>
    Private Sub RefreshBoxes(ByVal orderID As String, Optional ByVal bNew As Boolean = False)
        Dim rstGetBoxes As New ADODB.Recordset
        rstGetBoxes = s3GBCode.SelectDataA("s3FOCOLL", "SYSID,ORDERID,LABEL", _
            "ORDERID=" & lblOrderNo.Text & " ORDER BY SYSID ASC", myDad)

        lbBoxes.Items.Clear()
        ClearGrid(GridBoxItems)
        Try
            ' On an empty recordset ADODB raises a "BOF or EOF" error at MoveFirst; the handler
            ' below treats that as no boxes and shows the support message only for other errors.
            rstGetBoxes.MoveFirst()
            Do While Not rstGetBoxes.EOF
                Dim tBox As New TextBox
                tBox.Text = rstGetBoxes.Fields("LABEL").Value.ToString
                tBox.Tag = rstGetBoxes.Fields("SYSID").Value.ToString
                lbBoxes.Items.Add(rstGetBoxes.Fields("LABEL").Value.ToString & " : " & rstGetBoxes.Fields("SYSID").Value.ToString)
                rstGetBoxes.MoveNext()
            Loop
            lbBoxes.SelectedIndex = lbBoxes.Items.Count - 1
        Catch ex As Exception
            If InStr(ex.ToString, "BOF or EOF") < 1 Then
                cMsgBoxOK("OK", "Contact Support quote 0x294392749", _
                    "Error on RefreshBoxes", True, True)
            Else
                lbBoxes.Items.Clear()
            End If
        End Try

    End Sub
#End Region
    ''' <summary>
    ''' Builds the item query for Special box types: the order's lines that have no s3FOBOM row,
    ''' together with the parent line's code as [From Item], its Tagged flag and a derived Handing.
    ''' myOrdNo goes into the text as is (PopulateDetail passes "?" so it becomes a parameter), and
    ''' myFilter is added after the order condition.
    ''' </summary>
    Private Function GetSpecialTypeSQL(ByVal myOrdNo As String, ByVal myFilter As String) As String
        Dim sitems As String = ""

        sitems = "SELECT s3ORDERDETAIL_2.SYSID AS ID, "
        sitems += "ISNULL((SELECT TOP (1) SYSID FROM s3FOBOM "
        sitems += "WHERE (ORDLINEID = s3ORDERDETAIL_2.SYSID)), 0) AS ISIN, s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], "
        sitems += "s3COLOURS.cNAME AS Colour, s3RANGES.rRANGENAME AS Range, s3ORDERDETAIL_2.sQTY AS Qty, ISNULL(s3STOCKDESCRIPTION_1.sOURCODE, '') "
        sitems += "AS [From Item], ISNULL(s3ORDERDETAIL_1.SYSID, "
        ' Lines without a parent get the highest s3ORDERDETAIL SYSID plus 1; if that is 500, they
        ' get 501 and, through the ORDER BY, sort after every group of child lines under a parent.
        sitems += "(SELECT TOP (1) SYSID FROM s3ORDERDETAIL ORDER BY SYSID DESC) + 1) AS PARENTID, ISNULL(s3STOCKDESCRIPTION_1.sTAGGED,'False') AS [Tagged], "
        sitems += "s3STOCKTYPES.sTYPECODE as Type, "
        sitems += "s3ORDERHANDING.hCODE AS ITEMHAND, s3ORDERHANDING_1.hCODE AS PARENTHAND, "
        ' An item handed 'L' or 'R' shows its parent's handing code; any other code keeps the
        ' item's own.
        sitems += "CASE WHEN s3ORDERHANDING.hCODE = 'L' OR "
        sitems += "s3ORDERHANDING.hCODE = 'R' THEN s3ORDERHANDING_1.hCODE ELSE s3ORDERHANDING.hCODE END AS Handing, ISNULL(s3ORDERDETAIL_2.sDETPROG,0) AS ItemProg "
        ' The parent line, its stock and its handing are joined with outer joins, so lines without
        ' a parent stay in the result with NULLs in those columns.
        sitems += "FROM s3ORDERHANDING AS s3ORDERHANDING_1 LEFT OUTER JOIN "
        sitems += "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 INNER JOIN "
        sitems += "s3ORDERDETAIL AS s3ORDERDETAIL_1 ON s3STOCKDESCRIPTION_1.sSTOCKID = s3ORDERDETAIL_1.sITEM ON "
        sitems += "s3ORDERHANDING_1.SYSID = s3ORDERDETAIL_1.sHANDING RIGHT OUTER JOIN "
        sitems += "s3ORDERHANDING RIGHT OUTER JOIN "
        sitems += "s3STOCKDESCRIPTION INNER JOIN "
        sitems += "s3ORDERDETAIL AS s3ORDERDETAIL_2 ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL_2.sITEM INNER JOIN "
        sitems += "s3COLOURS ON s3ORDERDETAIL_2.sCARCASS = s3COLOURS.SYSID INNER JOIN "
        sitems += "s3RANGES ON s3ORDERDETAIL_2.sRANGE = s3RANGES.SYSID INNER JOIN "
        sitems += "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID ON s3ORDERHANDING.SYSID = s3ORDERDETAIL_2.sHANDING ON "
        sitems += "s3ORDERDETAIL_1.SYSID = s3ORDERDETAIL_2.sPARENT "
        ' Keeps only lines that have no row in s3FOBOM.
        sitems += "WHERE (s3ORDERDETAIL_2.sORDERID = " & myOrdNo & ")" & myFilter & " AND (ISNULL "
        sitems += "((SELECT TOP (1) SYSID FROM s3FOBOM AS s3FOBOM_1 WHERE (ORDLINEID = s3ORDERDETAIL_2.SYSID)), 0) = 0) "
        sitems += "ORDER BY ISNULL(s3ORDERDETAIL_1.SYSID, (SELECT TOP (1) SYSID FROM s3ORDERDETAIL ORDER BY SYSID DESC) + 1), code"

        GetSpecialTypeSQL = sitems
    End Function
    Private Sub PopulateDetail(ByVal orderNo As String)
        GetDelStuff()
        Dim mySqlStr As String
        ' Tick is added before Fill, so it becomes column 0 with default False and the query's
        ' columns follow it; the index-based widths below rely on this.
        Dim myDataCol As New DataColumn("Tick")
        myDataCol.DataType = GetType(Boolean)
        myDataCol.DefaultValue = False

        mySqlStr = ""
        Dim FilterSQL As String = ""
        Dim bSPECIAL As Boolean = False
        ' Filtering applies only when Show All is unchecked and the filter grid has rows; the
        ' focused type's Types text goes into the IN (...) list as it is.
        If Not Me.chkboxShowAll.Checked Then
            If Me.GridViewItemFilter.RowCount > 0 Then
                FilterSQL = " AND s3STOCKTYPES.sTYPECODE IN (" + Me.GridViewItemFilter.GetRowCellValue(GridViewItemFilter.FocusedRowHandle, "Types") + ") "
                If GridViewItemFilter.GetRowCellValue(GridViewItemFilter.FocusedRowHandle, "Special") = "True" Then bSPECIAL = True
            End If
        End If

        If bSPECIAL Then
            ' Passing "?" keeps one placeholder in either query, filled with orderNo when the
            ' adapter is built.
            mySqlStr = GetSpecialTypeSQL("?", FilterSQL)
        Else
            mySqlStr = "SELECT s3ORDERDETAIL.SYSID as ID, " & _
                       "ISNULL((SELECT TOP 1 SYSID from s3FOBOM where ORDLINEID=s3ORDERDETAIL.SYSID),0) as ISIN ," & _
                       "s3STOCKDESCRIPTION.sOURCODE as Code, " & _
                       "s3STOCKDESCRIPTION.sSHORTDESC as [Desc], " & _
                       "s3COLOURS.cNAME as Colour, " & _
                       "s3RANGES.rRANGENAME as Range, " & _
                       "s3ORDERDETAIL.sQTY as Qty, " & _
                       "s3STOCKTYPES.sTYPECODE as Type, " & _
                       "ISNULL(s3ORDERDETAIL.sDETPROG,0) AS ItemProg " & _
                       "FROM s3STOCKDESCRIPTION INNER JOIN " & _
                       "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM INNER JOIN " & _
                       "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN " & _
                       "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID INNER JOIN " & _
                       "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
                       "WHERE s3ORDERDETAIL.sORDERID=" & "?" & _
                       " AND (ISNULL((SELECT TOP 1 SYSID from s3FOBOM where ORDLINEID=s3ORDERDETAIL.SYSID),0)=0) " & FilterSQL & _
                       " ORDER BY s3STOCKDESCRIPTION.sOURCODE"
        End If

        Try
            Me.GridViewItems.Columns.Clear()

            Dim myData As OleDb.OleDbDataAdapter
            myData = New OleDb.OleDbDataAdapter(mySqlStr, myDad.myOleConnection)
            myData.SelectCommand.Parameters.AddWithValue("?", orderNo)

            Dim myTable As DataTable = New DataTable("Items")

            myTable.Columns.Add(myDataCol)
            myData.Fill(myTable)

            Me.GridItems.DataSource = myTable


            Me.GridViewItems.Columns("ID").Visible = False
            Me.GridViewItems.Columns("ISIN").Visible = False
            ' With Tick first, the normal query gives 4 Desc, 5 Colour, 6 Range, 7 Qty, 8 Type.
            ' The special query gives 8 From Item, 9 PARENTID, 10 Tagged, 11 Type, 12 ITEMHAND, 13
            ' PARENTHAND, 14 Handing.
            Me.GridViewItems.Columns(0).Width = 40
            Me.GridViewItems.Columns(4).Width = 110
            Me.GridViewItems.Columns(5).Width = 85
            Me.GridViewItems.Columns(6).Width = 90
            Me.GridViewItems.Columns(7).Width = 40

            If bSPECIAL Then

                Me.GridViewItems.Columns("PARENTID").Visible = False
                Me.GridViewItems.Columns(10).Width = 60
                Me.GridViewItems.Columns(11).Width = 50
                Me.GridViewItems.Columns("ITEMHAND").Visible = False
                Me.GridViewItems.Columns("PARENTHAND").Visible = False
                Me.GridViewItems.Columns(14).Width = 60
                Me.GridViewItems.Columns("ItemProg").Visible = False
            Else
                Me.GridViewItems.Columns(7).Width = 50
                Me.GridViewItems.Columns("ItemProg").Visible = False
            End If

            Dim i As Integer = 0

            For i = 0 To GridViewItems.Columns.Count - 1
                Dim myColName As String = GridViewItems.Columns(i).Name
                If GridViewItems.Columns(i).Name = "colTick" Then
                    GridViewItems.Columns(i).OptionsColumn.AllowEdit = True
                Else
                    GridViewItems.Columns(i).OptionsColumn.AllowEdit = False
                End If
            Next

        Catch ex As Exception
            ' Any failure while querying or laying out the columns ends here with one generic
            ' message.
            cMsgBoxOK("Ok", "Error Populating the items for the Order.", "Error", True, True)
        End Try
    End Sub

End Class
