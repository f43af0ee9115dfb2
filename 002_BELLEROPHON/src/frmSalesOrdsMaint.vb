' Maintains sales-order configuration tables and shows each table through grids, radio groups and
' text boxes. FormStart builds one ucSalesOrdLevels control for each agORDERTYPETABLES row.
' Changing tab loads the field, product-type, handing-conversion and status-colour grids only when
' their page is entered. Every edit runs straight against the database through
' myDad.myOleConnection, and the affected grid is then requery-bound. Row focus in gvFields drives
' which product-type lists, visibility flag and name are shown, while bUpdateVis keeps those
' programmatic loads from writing back. myDad must be assigned before FormStart or any tab change,
' since every query reads its connections.
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmSalesOrdsMaint
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Vars"
    ''' <summary>
    ''' Supplies the ADODB connection (myConnection) for recordset reads and the OleDb connection
    ''' (myOleConnection) for grid fills and updates, and is passed to the shared helpers.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Used only on disposal, where its bSOMaint flag is cleared.
    ''' </summary>
    Public myMum As mySysMenu
    ''' <summary>
    ''' Starts False. cbVisible_Click sets it True, and gvFields_FocusedRowChanged resets it before
    ''' loading the row's Visible value, so that showing a row alone does not make
    ''' cbVisible_CheckedChanged write to the database.
    ''' </summary>
    Private bUpdateVis As Boolean = False
#End Region

#Region "Form Handling"
    ''' <summary>
    ''' Picks the help tag from the hovered control's Text and falls back to "Help" when the text is
    ''' empty. It then passes the form name and the sender's name to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)

        Dim myTag As String
        Try
            ' sender is typed Object, so this is a late-bound access. Controls without a text
            ' member throw, and the Catch supplies the default tag.
            myTag = sender.text
        Catch ex As Exception
            myTag = "Help"
        End Try
        If myTag = "" Then myTag = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myTag, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first. It recurses into a control's children before hooking the
    ''' control itself, so containers and their nested controls at any depth all get DoHelp on
    ''' MouseHover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)

        For Each mycontrol As System.Windows.Forms.Control In ParentCont.Controls
            If mycontrol.Controls.Count > 0 Then ItterateControls(mycontrol)
            Try
                AddHandler mycontrol.MouseHover, New System.EventHandler(AddressOf DoHelp)
            Catch ex As Exception

            End Try
        Next

    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only controls present when Load fires are walked. Controls added to the form afterwards
        ' get no hover handler.
        ItterateControls(Me)

    End Sub
    ''' <summary>
    ''' Rebuilds the order-level panel from scratch. Each row of agORDERTYPETABLES becomes a
    ''' ucSalesOrdLevels that holds that row's table, field and ID-field names and fills its own
    ''' list through PopList.
    ''' </summary>
    Public Sub FormStart()

        ' The panel is hidden while it is cleared and refilled. It is shown again at the end even
        ' if loading failed partway.
        xscOrderLevels.Visible = False
        ' Clearing first lets FormStart be called again without stacking duplicate level controls.
        xscOrderLevels.Controls.Clear()

        Dim fUCLevel As ucSalesOrdLevels

        Dim SQL As String
        Dim rsLevel As ADODB.Recordset = Nothing

        Try

            SQL = "SELECT * FROM agORDERTYPETABLES ORDER BY sTABLENAME DESC"
            rsLevel = New ADODB.Recordset
            ' A keyset cursor makes RecordCount return a real count. A forward-only cursor would
            ' report -1.
            rsLevel.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If rsLevel.RecordCount > 0 Then
                While Not rsLevel.EOF

                    fUCLevel = New ucSalesOrdLevels
                    fUCLevel.myDad = myDad

                    ' Controls docked Top are laid out with later-added ones above earlier ones.
                    ' With the descending sort, the table whose name sorts first therefore ends up
                    ' at the top.
                    fUCLevel.Dock = DockStyle.Top
                    fUCLevel.lblType.Text = rsLevel.Fields("sTABLEDESC").Value
                    fUCLevel.sTableName = rsLevel.Fields("sTABLENAME").Value
                    fUCLevel.sTypeField = rsLevel.Fields("sFIELD").Value
                    fUCLevel.sIDFIELD = rsLevel.Fields("sIDFIELD").Value
                    fUCLevel.sOrdTypeField = rsLevel.Fields("sORDERTYPEFIELD").Value

                    xscOrderLevels.Controls.Add(fUCLevel)

                    ' PopList runs after the control has been added to the panel. It receives the
                    ' same table, field and ID-field values just stored in the control's
                    ' properties.
                    fUCLevel.PopList(rsLevel.Fields("sTABLENAME").Value, rsLevel.Fields("sFIELD").Value, rsLevel.Fields("sIDFIELD").Value)
                    rsLevel.MoveNext()

                End While
            End If

        Catch ex As Exception
            ' An error on any row stops the loop, and the level controls already added stay on the
            ' panel.
            cMsgBoxOK("Ok", "Error populating the order level controls.", "Error", False, False)
        Finally
            ' The recordset is closed only if Open succeeded, so a failed Open does not raise a
            ' second error here.
            If rsLevel IsNot Nothing AndAlso rsLevel.State = ADODB.ObjectStateEnum.adStateOpen Then rsLevel.Close()
        End Try

        xscOrderLevels.Visible = True

    End Sub
    ''' <summary>
    ''' Each step has its own Try, so a failure to reset myMum (for example when it was never set)
    ''' still lets DelUserScreen run with this form's Tag.
    ''' </summary>
    Private Sub frmSalesOrdsMaint_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Try
            myMum.bSOMaint = False
        Catch ex As Exception

        End Try

        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Additional Form code"
    Private Sub xscOrderLevels_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles xscOrderLevels.Click

    End Sub
    'Manage Order Field main tab
    Private Sub xtcMaint_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles xtcMaint.SelectedPageChanging
        ' SelectedPageChanging fires before the page is shown, so these lists are refreshed from
        ' the database every time the Fields page is entered.
        If e.Page Is xtpFields Then
            PopOrderInfoFields()
            PopOrderDetailFields()
            PopProdList()
            PopItemHanding()
            PopOrderHandConv()
            PopOrderHandConvOpts()
        End If
        If e.Page Is xtpOrdCols Then
            PopOrdStatCols()
        End If
    End Sub

    'Manage Order Field sub tab
    Private Sub PopOrderHandConvOpts()
        ' Loads the single handing-conversion options record into the option editors. Only the
        ' first record is read. sSTRUCTFIELD sX/sY/sZ maps to rgDim 0/1/2, and sOPT
        ' ITEM1/ITEM2/BOTH maps to rgItemOpts 0/1/2, the reverse of btnSaveOpts_Click. Any other
        ' stored value leaves that radio group unchanged.
        Dim SQL As String
        Dim rsTemp As ADODB.Recordset
        Dim myStruct As String = ""
        Dim myOpt As String = ""

        SQL = "SELECT * FROM agORDERITEMHANDCONVOPTS"

        rsTemp = New ADODB.Recordset
        rsTemp.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If rsTemp.RecordCount > 0 Then
            ' Setting Checked raises chkboxUseOpt_CheckedChanged when the value actually changes,
            ' which enables or disables gcUseOpt.
            chkboxUseOpt.Checked = True

            txtIncQty.Text = rsTemp.Fields("iINCQTY").Value

            myStruct = rsTemp.Fields("sSTRUCTFIELD").Value
            myOpt = rsTemp.Fields("sOPT").Value

            Select Case myStruct
                Case "sX"
                    rgDim.SelectedIndex = 0
                Case "sY"
                    rgDim.SelectedIndex = 1
                Case "sZ"
                    rgDim.SelectedIndex = 2
            End Select

            Select Case myOpt
                Case "ITEM1"
                    rgItemOpts.SelectedIndex = 0
                Case "ITEM2"
                    rgItemOpts.SelectedIndex = 1
                Case "BOTH"
                    rgItemOpts.SelectedIndex = 2
            End Select

            txtDimVal.Text = rsTemp.Fields("iSTRUCTVAL").Value
        Else
            ' If the box was checked, this raises chkboxUseOpt_CheckedChanged, which disables
            ' gcUseOpt and runs a DELETE on the already empty options table.
            chkboxUseOpt.Checked = False
        End If

        rsTemp.Close()

    End Sub
    ''' <summary>
    ''' Fills the handing combo with every hCODE in code order. btnAddItemConv_Click accepts only
    ''' handings that appear in this list.
    ''' </summary>
    Private Sub PopItemHanding()
        Dim SQL As String
        Dim rsTemp As ADODB.Recordset

        SQL = "SELECT hCODE FROM s3ORDERHANDING ORDER BY hCODE"

        rsTemp = New ADODB.Recordset
        rsTemp.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        cboxItemHanding.Properties.Items.Clear()

        If rsTemp.RecordCount > 0 Then
            rsTemp.MoveFirst()
            While Not rsTemp.EOF
                cboxItemHanding.Properties.Items.Add(rsTemp.Fields("hCODE").Value)
                rsTemp.MoveNext()
            End While
        End If

        rsTemp.Close()
    End Sub
    ''' <summary>
    ''' Rebinds the conversion grid from a fresh DataTable and puts focus back on the previous row
    ''' handle. Focus is kept by position, so after an add or delete it may land on a different
    ''' record. The inner Try ignores a handle that no longer exists.
    ''' </summary>
    Private Sub PopOrderHandConv()

        Try

            Dim myID As Integer = Me.gvItemConv.FocusedRowHandle
            Dim SQL As String = ""

            SQL = "SELECT SYSORDERITEMHANDCONV AS ID, sHANDING AS Handing, sUSE AS [Use] FROM agORDERITEMHANDCONV"

            Dim da As OleDbDataAdapter = New OleDbDataAdapter(SQL, myDad.myOleConnection)
            Dim ds As DataTable = New DataTable("ItemConv")

            da.Fill(ds)
            gcItemConv.DataSource = ds

            gvItemConv.Columns("ID").Visible = False

            Try
                gvItemConv.FocusedRowHandle = myID
            Catch ex As Exception

            End Try

        Catch ex As Exception

            cMsgBoxOK("Ok", "Error in loading the order item handing conversion information.", "Error", False, False)

        End Try

    End Sub
    ''' <summary>
    ''' Requeries agORDERFIELDS into gvFields using the same keep-focus-by-position pattern. ID,
    ''' ProdLink and FieldType are hidden but stay in the data source, because
    ''' gvFields_FocusedRowChanged and the update handlers read them.
    ''' </summary>
    Private Sub PopOrderInfoFields()

        Try

            Dim myID As Integer = Me.gvFields.FocusedRowHandle
            Dim SQL As String = ""

            SQL = "SELECT SYSORDERFIELDS AS ID, bPRODLINK AS ProdLink, sFIELDTYPE AS FieldType, sTEXT AS Name, bVISIBLE AS Visible, sDESC AS [Desc] FROM agORDERFIELDS "

            Dim da As OleDbDataAdapter = New OleDbDataAdapter(SQL, myDad.myOleConnection)
            Dim ds As DataTable = New DataTable("Fields")

            da.Fill(ds)
            gcFields.DataSource = ds

            gvFields.Columns("ID").Visible = False
            gvFields.Columns("ProdLink").Visible = False
            gvFields.Columns("FieldType").Visible = False
            gvFields.Columns("Visible").Width = 50

            Try
                gvFields.FocusedRowHandle = myID
            Catch ex As Exception

            End Try

        Catch ex As Exception

            cMsgBoxOK("Ok", "Error in loading the order field information.", "Error", False, False)

        End Try

    End Sub
    Private Sub PopOrderDetailFields()

    End Sub
    ''' <summary>
    ''' Loads every stock type as the source list for btnAddProd_Click. The hidden ID column is the
    ''' value inserted as iPRODTYPEID.
    ''' </summary>
    Private Sub PopProdList()

        Dim SQL As String = ""

        SQL = "SELECT SYSID AS ID, sTYPECODE AS Code, sTYPEDESC AS [Desc] FROM s3STOCKTYPES ORDER BY sTYPECODE ASC"

        Dim da As OleDbDataAdapter = New OleDbDataAdapter(SQL, myDad.myOleConnection)
        Dim ds As DataTable = New DataTable("ProdList")

        da.Fill(ds)
        gcProdsList.DataSource = ds

        gvProdsList.Columns("ID").Visible = False

    End Sub
    ''' <summary>
    ''' Lists the product types attached to one field where bPRODLINK is the text 'False'. The LEFT
    ''' OUTER JOIN keeps a type ID that has no s3STOCKTYPES row, showing it with empty Code and
    ''' Desc.
    ''' </summary>
    Private Sub PopProds(ByVal myID As String)

        Dim SQL As String = ""

        SQL = "SELECT agORDERFIELDTYPES.SYSORDERFIELDTYPES AS ID, agORDERFIELDTYPES.iPRODTYPEID AS PRODID ,s3STOCKTYPES.sTYPECODE AS Code, s3STOCKTYPES.sTYPEDESC AS [Desc] "
        SQL += "FROM agORDERFIELDTYPES LEFT OUTER JOIN "
        SQL += "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
        ' bPRODLINK is compared as the text 'True'/'False', matching Boolean.ToString as written
        ' by btnAddProd_Click. myID is the field key taken from gvFields.
        SQL += "WHERE SYSORDERFIELDS=" & myID & " AND bPRODLINK='False'"

        Dim da As OleDbDataAdapter = New OleDbDataAdapter(SQL, myDad.myOleConnection)
        Dim ds As DataTable = New DataTable("Prods")

        da.Fill(ds)
        gcProds.DataSource = ds

        gvProds.Columns("ID").Visible = False
        gvProds.Columns("PRODID").Visible = False

    End Sub
    ''' <summary>
    ''' Loads the focused field into the editors and refreshes both product-type lists. Negative
    ''' handles, meaning no data row, are ignored.
    ''' </summary>
    Private Sub gvFields_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvFields.FocusedRowChanged

        If gvFields.FocusedRowHandle >= 0 Then

            ' This must come before cbVisible.Checked is set below, otherwise loading the row
            ' would write its Visible value back to the database.
            bUpdateVis = False

            txtName.Text = gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "Name")
            lblDesc.Text = gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "Desc")
            cbVisible.Checked = gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "Visible")

            PopProds(gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ID").ToString)
            PopLinkedProds(gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ID").ToString)

            ' The ProdLink value controls whether the linked-product panel and its checkbox
            ' appear.
            pProdLink.Visible = gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ProdLink")
            cbLinkProd.Visible = gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ProdLink")

            ' Unchecking the hidden box makes the add and remove buttons act on gvProds for fields
            ' without product linking.
            If cbLinkProd.Visible = False Then cbLinkProd.Checked = False

            Dim myType As String = gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "FieldType")

            ' Field types containing "DET" hide the plain product-type panel; all other types show
            ' it.
            If myType.Contains("DET") Then pProds.Visible = False Else pProds.Visible = True

        End If

    End Sub
    Private Sub txtName_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.EditValueChanged

    End Sub
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown

        ' Enter commits the rename. The new text goes in as a parameter, and the grid is then
        ' reloaded so the Name column shows it.
        If e.KeyCode = Keys.Enter Then

            Dim myCommand As New OleDbCommand
            Dim mySQL As String = "UPDATE agORDERFIELDS SET sTEXT=? WHERE SYSORDERFIELDS=" & gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ID").ToString

            myCommand.CommandText = mySQL
            myCommand.Connection = myDad.myOleConnection
            myCommand.Parameters.AddWithValue("@sTEXT", txtName.Text)

            Try
                ' ExecuteScalar is used only to run the statement; its return value is ignored.
                myCommand.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error renaming the field name.", "Error", False, False)
            End Try

            PopOrderInfoFields()

        End If

    End Sub
    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        ' The apostrophe keystroke is swallowed, so it never reaches the text.
        If e.KeyChar = "'" Then e.Handled = True
    End Sub
    Private Sub txtFilter_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.EditValueChanged

    End Sub
    Private Sub txtFilter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFilter.KeyPress
        If e.KeyChar = "'" Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Attaches the focused stock type to the focused field in whichever list cbLinkProd selects. A
    ''' type already in that list is skipped, but the same type can still be added to the other
    ''' list.
    ''' </summary>
    Private Sub btnAddProd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddProd.Click

        Dim mygv As New DevExpress.XtraGrid.Views.Grid.GridView

        If cbLinkProd.Checked = True Then
            mygv = gvProdLink
        Else
            mygv = gvProds
        End If

        ' The duplicate check runs only against the target grid's PRODID column, which holds
        ' iPRODTYPEID.
        If CheckProdAdded(mygv, "PRODID", gvProdsList.GetRowCellValue(gvProdsList.FocusedRowHandle, "ID")) = False Then

            Dim myCommand As New OleDbCommand
            Dim mySQL As String = ""

            myCommand.Connection = myDad.myOleConnection

            mySQL = "INSERT INTO agORDERFIELDTYPES (SYSORDERFIELDTYPES,SYSORDERFIELDS,iPRODTYPEID,bPRODLINK) VALUES ("
            ' The new key comes from GetNewSeed, and bPRODLINK is stored as the text of
            ' cbLinkProd.Checked ('True' or 'False').
            mySQL += GetNewSeed(myDad).ToString & ","
            mySQL += gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ID").ToString & ","
            mySQL += gvProdsList.GetRowCellValue(gvProdsList.FocusedRowHandle, "ID").ToString & ","
            mySQL += "'" & cbLinkProd.Checked.ToString & "')"

            myCommand.CommandText = mySQL

            Try
                myCommand.ExecuteScalar()

            Catch ex As Exception
                cMsgBoxOK("Ok", "Error adding the product type.", "Error", False, False)
            End Try

            Try
                ' Moving to the next stock type lets repeated clicks add consecutive types. The
                ' Try covers moving past the last row.
                gvProdsList.FocusedRowHandle += 1
            Catch ex As Exception

            End Try

            ' Only the list that was written to is reloaded.
            If cbLinkProd.Checked = True Then
                PopLinkedProds(gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ID").ToString)
            Else
                PopProds(gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ID").ToString)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Scans the visible rows from 0 to RowCount-1 and stops at the first match. An empty grid
    ''' returns False. The comparison is late-bound between Object and String, so a cell holding 12
    ''' matches "12".
    ''' </summary>
    Private Function CheckProdAdded(ByVal myGV As DevExpress.XtraGrid.Views.Grid.GridView, ByVal sCheckField As String, ByVal sCheckVal As String) As Boolean

        'Returns True if myval already exists in the grid

        Dim myResult As Boolean = False
        Dim myCount As Integer = 0

        For myCount = 0 To myGV.RowCount - 1
            If myGV.GetRowCellValue(myCount, sCheckField) = sCheckVal Then
                myResult = True
                Exit For
            End If
        Next

        Return myResult

    End Function
    ''' <summary>
    ''' Deletes the focused row of the active list by its agORDERFIELDTYPES key, then reloads that
    ''' list. Nothing happens when no row is focused.
    ''' </summary>
    Private Sub btnRemoveProd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveProd.Click

        Dim mygv As New DevExpress.XtraGrid.Views.Grid.GridView

        If cbLinkProd.Checked = True Then
            mygv = gvProdLink
        Else
            mygv = gvProds
        End If

        Dim myCommand As New OleDbCommand
        Dim mySQL As String = ""
        Dim myID As String = ""

        myCommand.Connection = myDad.myOleConnection

        If mygv.FocusedRowHandle < 0 Then Exit Sub

        If cbLinkProd.Checked = True Then
            myID = gvProdLink.GetRowCellValue(gvProdLink.FocusedRowHandle, "ID").ToString
        Else
            myID = gvProds.GetRowCellValue(gvProds.FocusedRowHandle, "ID").ToString
        End If

        mySQL = "DELETE FROM agORDERFIELDTYPES WHERE SYSORDERFIELDTYPES=" & myID
        myCommand.CommandText = mySQL

        Try
            myCommand.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error removing the product type.", "Error", False, False)
        End Try

        If cbLinkProd.Checked = True Then
            PopLinkedProds(gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ID").ToString)
        Else
            PopProds(gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ID").ToString)
        End If

    End Sub
    ''' <summary>
    ''' Lists the product types attached to the field with bPRODLINK 'True'.
    ''' </summary>
    Private Sub PopLinkedProds(ByVal myID As String)

        Dim da As OleDbDataAdapter
        Dim ds As New DataTable("Clear")

        'Clear the grid
        gcProdLink.DataSource = ds

        Dim SQL As String = "SELECT agORDERFIELDTYPES.SYSORDERFIELDTYPES AS ID, agORDERFIELDTYPES.iPRODTYPEID AS PRODID ,s3STOCKTYPES.sTYPECODE AS Code, s3STOCKTYPES.sTYPEDESC AS [Desc] "
        SQL += "FROM agORDERFIELDTYPES LEFT OUTER JOIN "
        SQL += "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
        SQL += "WHERE SYSORDERFIELDS=" & myID & " AND bPRODLINK='True'"

        da = New OleDbDataAdapter(SQL, myDad.myOleConnection)
        ds = New DataTable("LinkedProds")

        da.Fill(ds)
        gcProdLink.DataSource = ds

        gvProdLink.Columns("ID").Visible = False
        gvProdLink.Columns("PRODID").Visible = False

    End Sub
    ''' <summary>
    ''' If the lookup throws, the editors fall back to the first operator and an empty filter.
    ''' </summary>
    Private Sub gvProdLink_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvProdLink.FocusedRowChanged

        If gvProdLink.FocusedRowHandle >= 0 Then
            Try
                GetProdLinkInfo(gvProdLink.GetRowCellValue(e.FocusedRowHandle, "ID"))
            Catch ex As Exception
                rgOpts.SelectedIndex = 0
                txtFilter.Text = ""
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Reads the saved operator and filter for one agORDERFIELDTYPES row. Only "=" (index 0) and
    ''' "LIKE" (index 1) are recognised; any other operator leaves rgOpts unchanged. A missing row
    ''' resets both editors.
    ''' </summary>
    Private Sub GetProdLinkInfo(ByVal myID As String)

        Dim SQL As String = ""
        Dim rsTemp As ADODB.Recordset

        rsTemp = New ADODB.Recordset
        SQL = "SELECT TOP 1 sSQLFILTER,sOPERATOR FROM agORDERFIELDTYPES WHERE SYSORDERFIELDTYPES=" & myID
        rsTemp.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If rsTemp.RecordCount > 0 Then
            If FixNull(rsTemp.Fields("sOPERATOR").Value) = "=" Then rgOpts.SelectedIndex = 0
            If FixNull(rsTemp.Fields("sOPERATOR").Value) = "LIKE" Then rgOpts.SelectedIndex = 1
            txtFilter.Text = FixNull(rsTemp.Fields("sSQLFILTER").Value)
        Else
            rgOpts.SelectedIndex = 0
            txtFilter.Text = ""
        End If

        rsTemp.Close()

    End Sub
    ''' <summary>
    ''' Runs the filter for real against published stock of the linked row's type code and reports
    ''' the row count. Any exception is reported as a syntax error. For example, operator LIKE with
    ''' filter "AB%" returns published items whose sOURCODE starts with AB.
    ''' </summary>
    Private Sub btnTestSyntax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTestSyntax.Click

        Dim SQL As String = ""
        Dim myCommand As New OleDbCommand
        ' Convert.ToString turns a missing cell value into an empty string instead of throwing.
        Dim myCode As String = Convert.ToString(gvProdLink.GetRowCellValue(gvProdLink.FocusedRowHandle, "Code"))

        ' The radio item's Description text is placed into the SQL as the comparison operator
        ' between sOURCODE and the filter parameter.
        Dim myOptText As String = rgOpts.Properties.Items(rgOpts.SelectedIndex).Description

        SQL = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKDESCRIPTION.sSTOCKID "
        SQL += "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
        SQL += "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
        SQL = SQL + "WHERE (s3STOCKTYPES.sTYPECODE = ?) AND (s3STOCKDESCRIPTION.sOURCODE " + myOptText + " ? ) AND (s3STOCKDESCRIPTION.sPUBLISH = 'True') "

        SQL += "ORDER BY s3STOCKDESCRIPTION.sOURCODE "

        myCommand.CommandText = SQL
        myCommand.Connection = myDad.myOleConnection
        ' OleDb binds ? markers by position, so the type code must be added before the filter
        ' value.
        myCommand.Parameters.AddWithValue("@sTYPECODE", myCode)
        myCommand.Parameters.AddWithValue("@sOURCODE", txtFilter.Text)

        Try
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(myCommand)
            Dim dt As DataTable = New DataTable("TestSyntax")
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                cMsgBoxOK("Ok", "The product code filter appears to be correct and will return " & dt.Rows.Count.ToString & " records.", "Syntax Ok", False, False)
            Else
                cMsgBoxOK("Ok", "The product code filter appears to be correct but will return no records.", "Syntax Ok", False, False)
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "The product code filter you have specified doesn't appear to be valid. Please check and amend.", "Syntax Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Saves the filter text and the chosen operator's Description onto the focused linked product.
    ''' GetProdLinkInfo later reads them back into the editors.
    ''' </summary>
    Private Sub btnTagSyntax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTagSyntax.Click

        If gvProdLink.FocusedRowHandle < 0 Then
            'VOID - Do nothing
        Else
            Dim myCommand As New OleDbCommand
            Dim mySyntax As String = txtFilter.Text
            Dim mySQL As String = ""

            mySQL = "UPDATE agORDERFIELDTYPES SET sSQLFILTER=?, sOPERATOR='" & rgOpts.Properties.Items(rgOpts.SelectedIndex).Description & "' "
            mySQL += "WHERE SYSORDERFIELDTYPES=" & gvProdLink.GetRowCellValue(gvProdLink.FocusedRowHandle, "ID").ToString
            myCommand.CommandText = mySQL
            myCommand.Connection = myDad.myOleConnection
            myCommand.Parameters.AddWithValue("@sSQLFILTER", mySyntax)

            Try
                myCommand.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error tagging the syntax to the selected linked product.", "Error", False, False)
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Writes the checkbox state as 'True'/'False' text only for user-driven changes, then reloads
    ''' the field grid to show the new Visible value.
    ''' </summary>
    Private Sub cbVisible_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVisible.CheckedChanged
        If bUpdateVis = True Then

            Dim myCommand As New OleDbCommand
            Dim mySQL As String

            mySQL = "UPDATE agORDERFIELDS SET bVISIBLE='" & cbVisible.Checked.ToString & "' WHERE SYSORDERFIELDS=" & gvFields.GetRowCellValue(gvFields.FocusedRowHandle, "ID").ToString
            myCommand.CommandText = mySQL
            myCommand.Connection = myDad.myOleConnection

            Try
                myCommand.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error updating the visible status of the field.", "Error", False, False)
            End Try

            PopOrderInfoFields()

        End If

    End Sub
    ''' <summary>
    ''' Marks the next Checked change as coming from the user.
    ''' </summary>
    Private Sub cbVisible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVisible.Click
        bUpdateVis = True
    End Sub
    ''' <summary>
    ''' Loads order statuses in sORDER sequence. COLID holds the colour as a signed ARGB integer; it
    ''' is hidden but read by the row painter and the colour editor.
    ''' </summary>
    Private Sub PopOrdStatCols()

        Dim SQL As String = "SELECT SYSID AS ID, sCOL AS COLID, sDESCRIPTION AS Status FROM s3ORDERSTATUS ORDER BY sORDER ASC"

        Dim da As OleDbDataAdapter = New OleDbDataAdapter(SQL, myDad.myOleConnection)
        Dim ds As DataTable = New DataTable("OrdStatCols")

        da.Fill(ds)
        gcStatCols.DataSource = ds

        gvStatCols.Columns("ID").Visible = False
        gvStatCols.Columns("COLID").Visible = False
        gvStatCols.Columns("Status").Width = 120
        gvStatCols.Columns("Status").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

    End Sub
    Private Sub gvStatCols_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvStatCols.FocusedRowChanged

        If gvStatCols.FocusedRowHandle >= 0 Then
            lblStatDesc.Text = gvStatCols.GetRowCellValue(e.FocusedRowHandle, "Status")
            ' The stored value is converted to an Int32 ARGB. For example, -65536 gives opaque
            ' red.
            ceStatCol.Color = Color.FromArgb(gvStatCols.GetRowCellValue(e.FocusedRowHandle, "COLID"))
        End If

    End Sub
    ''' <summary>
    ''' Paints each status row in its own colour. The text is black when the colour's brightness is
    ''' above 0.5, otherwise white. Pure yellow has brightness (1+0)/2 = 0.5, so it gets white text,
    ''' while white gets black text.
    ''' </summary>
    Private Sub gvStatCols_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvStatCols.RowStyle

        Dim ColBack As Color = Color.White
        Dim ColFore As Color = Color.Black

        Try
            ' A missing or non-numeric COLID throws here, leaving the defaults of a white
            ' background with black text.
            ColBack = Color.FromArgb(sender.GetRowCellValue(e.RowHandle, "COLID"))

            If ColBack.GetBrightness > 0.5 Then
                ColFore = Color.Black
            Else
                ColFore = Color.White
            End If

        Catch ex As Exception
            'VOID - Do nothing
        End Try

        e.Appearance.BackColor = ColBack
        e.Appearance.ForeColor = ColFore

    End Sub
    Private Sub btnUpdateColour_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateColour.Click

        ' ToArgb stores the colour as signed integer text; opaque red is saved as -65536. The grid
        ' is reloaded so the row repaints.
        Dim SQL As String = "UPDATE s3ORDERSTATUS SET sCOL=" & ceStatCol.Color.ToArgb.ToString & " WHERE SYSID=" & gvStatCols.GetRowCellValue(gvStatCols.FocusedRowHandle, "ID").ToString
        Dim myCommand As New OleDbCommand

        myCommand.CommandText = SQL
        myCommand.Connection = myDad.myOleConnection

        Try
            myCommand.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error on updating the colour for the status.", "Error", False, False)
        End Try
        PopOrdStatCols()

    End Sub
    ''' <summary>
    ''' Shows the focused conversion in the editors. Use values ITEM1 and ITEM2 select radio indexes
    ''' 0 and 1, and an empty Use clears the selection.
    ''' </summary>
    Private Sub gvItemConv_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvItemConv.FocusedRowChanged

        If e.FocusedRowHandle >= 0 Then
            cboxItemHanding.Text = gvItemConv.GetRowCellValue(e.FocusedRowHandle, "Handing")
            If gvItemConv.GetRowCellValue(e.FocusedRowHandle, "Use") = "ITEM1" Then rgUseItem.SelectedIndex = 0
            If gvItemConv.GetRowCellValue(e.FocusedRowHandle, "Use") = "ITEM2" Then rgUseItem.SelectedIndex = 1
            If gvItemConv.GetRowCellValue(e.FocusedRowHandle, "Use") = "" Then rgUseItem.SelectedIndex = -1
        End If

    End Sub
    ''' <summary>
    ''' The grid is reloaded only when the delete succeeds.
    ''' </summary>
    Private Sub btnDelItemConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelItemConv.Click

        If gvItemConv.FocusedRowHandle < 0 Then
            'VOID - Do nothing
        Else
            Dim mySQL As String = "DELETE FROM agORDERITEMHANDCONV WHERE SYSORDERITEMHANDCONV=" & gvItemConv.GetRowCellValue(gvItemConv.FocusedRowHandle, "ID").ToString
            Dim myCommand As New OleDbCommand
            myCommand.CommandText = mySQL
            myCommand.Connection = myDad.myOleConnection
            Try
                myCommand.ExecuteScalar()
                PopOrderHandConv()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the selected handing conversion.", "Error", False, False)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Validates the handing in order and stops at the first failure: it must be non-blank, be one
    ''' of the codes loaded by PopItemHanding, and not already exist in agORDERITEMHANDCONV. A zero
    ''' result from GetID is treated as not found.
    ''' </summary>
    Private Sub btnAddItemConv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddItemConv.Click

        Dim bError As Boolean = False
        Dim myUse As String = ""

        If Trim(cboxItemHanding.Text) = "" Then
            bError = True
            cMsgBoxOK("Ok", "Handing cannot be blank.", "Information", False, False)
        End If

        If bError = False Then
            If cboxItemHanding.Properties.Items.Contains(cboxItemHanding.Text) Then
                bError = False
            Else
                bError = True
                cMsgBoxOK("Ok", "You must select a relevant handing from the list.", "Information", False, False)
            End If
        End If

        If bError = False Then
            ' Apostrophes are doubled because the handing is embedded in a quoted SQL literal
            ' here.
            If GetID("SYSORDERITEMHANDCONV", "agORDERITEMHANDCONV", "sHANDING='" & cboxItemHanding.Text.Replace("'", "''") & "'", myDad) = 0 Then
                ' OK - do nothing
            Else
                bError = True
                cMsgBoxOK("Ok", "The handing you are trying to add is already in the list.", "Information", False, False)
            End If
        End If

        ' With no radio item selected, Use is stored as an empty string.
        If rgUseItem.SelectedIndex >= 0 Then
            myUse = rgUseItem.Properties.Items(rgUseItem.SelectedIndex).Description
        End If

        If bError = False Then
            'Insert info
            Dim mySQL As String = "INSERT INTO agORDERITEMHANDCONV (SYSORDERITEMHANDCONV,sHANDING,sUSE) VALUES ("
            mySQL += GetNewSeed(myDad).ToString & ","
            ' The new key is concatenated, while handing and use are positional parameters bound
            ' in the order added below.
            mySQL += "?,?)"
            Dim myCommand As New OleDbCommand
            myCommand.CommandText = mySQL
            myCommand.Connection = myDad.myOleConnection
            myCommand.Parameters.AddWithValue("@sHANDING", cboxItemHanding.Text)
            myCommand.Parameters.AddWithValue("@sUSE", myUse)
            Try
                myCommand.ExecuteScalar()
                PopOrderHandConv()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error adding the new handing conversion.", "Error", False, False)
            End Try
        End If

    End Sub
    Private Sub cboxItemHanding_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxItemHanding.KeyPress
        If e.KeyChar = "'" Then e.Handled = True
    End Sub
    Private Sub cboxItemHanding_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxItemHanding.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Clearing the selection makes the next added conversion store an empty Use.
    ''' </summary>
    Private Sub btnClearOpts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearOpts.Click
        rgUseItem.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Enables the option editors to match the checkbox. Unchecking immediately deletes every
    ''' options record and ignores errors, so the saved settings are lost even if the user re-checks
    ''' the box.
    ''' </summary>
    Private Sub chkboxUseOpt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxUseOpt.CheckedChanged

        gcUseOpt.Enabled = chkboxUseOpt.Checked

        If chkboxUseOpt.Checked = False Then

            'Kill any current setting
            Dim myCommand As New OleDbCommand
            Dim mySQL As String = "DELETE FROM agORDERITEMHANDCONVOPTS"

            myCommand.CommandText = mySQL
            myCommand.Connection = myDad.myOleConnection

            Try
                myCommand.ExecuteScalar()
            Catch ex As Exception
                'VOID - Nothing
            End Try

        End If

    End Sub
    Private Sub txtIncQty_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncQty.EditValueChanged

    End Sub
    Private Sub txtIncQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIncQty.KeyPress
        ' The keystroke is discarded whenever AllowNumber returns True.
        If AllowNumber(e.KeyChar) = True Then e.Handled = True
    End Sub
    Private Sub txtDimVal_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDimVal.EditValueChanged

    End Sub
    Private Sub txtDimVal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDimVal.KeyPress
        If AllowNumber(e.KeyChar) = True Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Replaces the options record with one built from the editors. Val must be non-zero for both
    ''' quantities: Val("") is 0 and is rejected, while Val("12abc") is 12 and is accepted. Both
    ''' radio groups also need a selection.
    ''' </summary>
    Private Sub btnSaveOpts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveOpts.Click

        Dim SQL As String = ""
        Dim myCommand As New OleDbCommand
        Dim myDim As String = ""
        Dim bError As Boolean = False

        If Val(txtIncQty.Text) = 0 Then
            bError = True
            cMsgBoxOK("Ok", "The increase qty cannot be blank or 0.", "Information", False, False)
            txtIncQty.Focus()
            txtIncQty.SelectAll()
        End If

        If bError = False Then
            If Val(txtDimVal.Text) = 0 Then
                bError = True
                cMsgBoxOK("Ok", "The dimension value cannot be blank or 0.", "Information", False, False)
                txtDimVal.Focus()
                txtDimVal.SelectAll()
            End If
        End If

        If bError = False Then
            If rgDim.SelectedIndex < 0 Or rgItemOpts.SelectedIndex < 0 Then
                bError = True
                cMsgBoxOK("Ok", "Please select the dimension and the items the options apply to.", "Information", False, False)
            End If
        End If

        If bError = False Then

            'First, kill the current entries
            SQL = "DELETE FROM agORDERITEMHANDCONVOPTS"
            ' The command is reused. Its parameters are added only after this DELETE, so the
            ' DELETE runs with none.
            myCommand.CommandText = SQL
            myCommand.Connection = myDad.myOleConnection
            Try
                ' A failed DELETE is ignored and the INSERT still runs, so the table can end up
                ' holding more than one record. PopOrderHandConvOpts reads only the first.
                myCommand.ExecuteScalar()
            Catch ex As Exception
                'VOID - Do Nothing
            End Try

            'Add the new entries
            Select Case rgDim.SelectedIndex
                ' Index-to-field mapping that PopOrderHandConvOpts reverses when loading.
                Case 0
                    myDim = "sX"
                Case 1
                    myDim = "sY"
                Case 2
                    myDim = "sZ"
            End Select

            SQL = "INSERT INTO agORDERITEMHANDCONVOPTS (SYSORDERITEMHANDCONVOPTS,iINCQTY,sSTRUCTFIELD,iSTRUCTVAL,sOPT) VALUES ("
            SQL += GetNewSeed(myDad).ToString & ","
            SQL += "?,'"
            SQL += myDim & "',"
            SQL += "?,'"
            ' sOPT stores the radio item's Description. PopOrderHandConvOpts recognises ITEM1,
            ' ITEM2 and BOTH when reading it back.
            SQL += rgItemOpts.Properties.Items(rgItemOpts.SelectedIndex).Description & "')"

            myCommand.CommandText = SQL
            myCommand.Connection = myDad.myOleConnection
            ' The values are passed as text and bound by position, first iINCQTY then iSTRUCTVAL.
            myCommand.Parameters.AddWithValue("@iINCQTY", txtIncQty.Text)
            myCommand.Parameters.AddWithValue("@iSTRUCTVAL", txtDimVal.Text)

            Try
                myCommand.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error saving the options.", "Error", False, False)
            End Try

        End If

    End Sub
#End Region

End Class
