' Fills and maintains the colour page of the stock form. updatePage binds the available colours of
' one stock item to a grid with an added tick column, works out an average cost and stock value,
' and enables or disables the location editors. It then refreshes the selected colour and, when
' chosen, embeds a valuations grid in the lower split panel. checkBoxes fills any level box that
' does not hold a number from the level tables, so numbers already typed are kept. A grid click
' reruns ColourChanged, and both updatePage and the click set bLoading while they run.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars
Imports BELLEROPHON.s3GBVARS
Imports DevExpress.XtraGrid.Views.Base
Partial Public Class frmStockColours
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Valuations form whose grid is shown in pnlStockVals. It is kept so it can be disposed when
    ''' it is replaced or when this form goes, because only its grid is moved into this form.
    ''' </summary>
    Private lastStockVals As frmStockVals

    ''' <summary>
    ''' Releases the last valuations form, which is never added to this form's controls and so is
    ''' not disposed with it.
    ''' </summary>
    Private Sub frmStockColours_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If lastStockVals IsNot Nothing Then lastStockVals.Dispose()
        lastStockVals = Nothing
    End Sub

    ''' <summary>
    ''' Loads the colour page for stock record recID. bLoading stays True from here to the end, as
    ''' in the grid click handler.
    ''' </summary>
    Sub updatePage(ByVal recID As Integer)

        txtColourStock.Properties.ReadOnly = True
        Dim sSQLCmd As String
        Dim myCMD As OleDbCommand
        Dim myColAdapter As OleDbDataAdapter
        Dim dTable1 As DataTable
        Dim newCol As DataColumn
        Dim lButID As Integer
        Dim lCount As Integer
        lButID = s3GBCode.GetID("SYSLABELTABLES", "AGLABELTABLES", "sForms = 'Colours Label'", myDad)
        lCount = 0
        Dim rsColCTNL As New ADODB.Recordset
        Dim avCostPrice As Double
        bLoading = True
        currStockID = recID
        myCMD = New OleDb.OleDbCommand
        myCMD.Connection = myDad.myOleConnection

        ' Extra tick column that is not part of the query; every row starts unticked.
        newCol = New DataColumn()
        newCol.ColumnName = "Check"
        newCol.DataType = GetType(System.Boolean)
        newCol.DefaultValue = False
        newCol.ReadOnly = False
        dTable1 = New DataTable

        sSQLCmd = ""
        avCostPrice = 0
        ' Lists only colours marked available, ordered by name. The colour id is fetched but
        ' hidden in the grid below.
        sSQLCmd = " SELECT     s3COLOURS.cNAME AS COLOUR, s3COLOURS.cCODE AS [CODE], round(sCOST,2) AS COST, isNull(SCOSTTYPE, 'Unknown') AS [COST TYPE], s3STOCKCOLOURS.sCOLOURID"
        sSQLCmd += " FROM         s3STOCKCOLOURS INNER JOIN"
        sSQLCmd += " s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID"
        sSQLCmd += " WHERE     s3STOCKCOLOURS.sSTOCKID = " & recID & " AND CAVAILABLE = 'TRUE' ORDER BY CNAME"
        myColAdapter = New OleDb.OleDbDataAdapter(sSQLCmd, myDad.myOleConnection)
        myColAdapter.Fill(dTable1)

        ' COLOUR and COST are locked, so the tick column and the remaining columns stay editable
        ' in the grid.
        dTable1.Columns("COLOUR").ReadOnly = True
        dTable1.Columns("COST").ReadOnly = True
        dTable1.Columns.Add(newCol)
        grdColours.DataSource = dTable1
        grdViewColours.Columns("Check").VisibleIndex = 0
        grdViewColours.Columns("sCOLOURID").Visible = False

        ' Average cost over every colour row of the stock, including unavailable ones the grid
        ' omits. ISNULL makes it 0 when the stock has no colours.
        sSQLCmd = "SELECT ISNULL(AVG(sCOST),0) AS AVGCOSTPRICE FROM s3STOCKCOLOURS WHERE sSTOCKID=" & currStockID
        rsColCTNL.Open(sSQLCmd, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)

        Dim stockVals As frmStockVals
        Dim txtTitle As DevExpress.XtraEditors.TextEdit

        If Not rsColCTNL.EOF Then avCostPrice = rsColCTNL.Fields("AVGCOSTPRICE").Value

        rsColCTNL.Close()
        txtColourAvCost.Text = Format(avCostPrice, "0.00")
        Dim stckVal As Double
        ' Multiplies the current level by the formatted average. For example, level 12 and average
        ' 2.5 give the text 2.50 and a value shown as £30.00. A non-numeric level counts as 0
        ' through Val.
        stckVal = Val(txtColoursCurrentLevel.Text) * txtColourAvCost.Text
        txtColourStockVal.Text = Format(stckVal, "£0.00")

        chCheckAll.Checked = False
        ' The location editors are usable only when the stock has at least one available colour,
        ' and with rows the location choice is reset to 0.
        If grdViewColours.RowCount > 0 Then
            txtColourLocationMax.Enabled = True
            txtColourLocation.Enabled = True
            locationID = 0
            txtColourBase.Enabled = True
            txtColourRow.Enabled = True
            txtColourRack.Enabled = True
            txtColourBay.Enabled = True
            txtColourLevAtLoc.Enabled = True
        Else
            txtColourLocationMax.Enabled = False
            txtColourLocation.Enabled = False
            txtColourBase.Enabled = False
            txtColourRow.Enabled = False
            txtColourRack.Enabled = False
            txtColourBay.Enabled = False
            txtColourLevAtLoc.Enabled = False
        End If
        ' A loaded item reads its colour afresh, even where it has the colour last shown.
        selColourID = 0
        ColourChanged()

        ' Builds a fresh valuations view for this stock, filtered by the fixed radio and checklist
        ' choices below, and shows only its grid in the lower split panel.
        If chViewVals.Checked Then
            stockVals = New frmStockVals
            stockVals.myDad = myDad
            stockVals.FormStart()
            stockVals.txtStockSearch.Text = frmStock.txtStockCode.Text
            stockVals.rgType.SelectedIndex = 0
            stockVals.clbcTypes.Items(1).CheckState = CheckState.Checked
            stockVals.clbcLocations.Items(1).CheckState = CheckState.Checked
            stockVals.clbProdTypes.Items(0).CheckState = CheckState.Checked
            stockVals.getValuations(recID)
            ' Disposing a control removes it from the panel, so index 0 is always the next one.
            ' This clears the previous title and grid.
            Do While pnlStockVals.Controls.Count > 0
                pnlStockVals.Controls(0).Dispose()
            Loop
            ' The previous form's grid was disposed just above; the form itself is disposed here,
            ' and the new one is kept for later.
            If lastStockVals IsNot Nothing Then lastStockVals.Dispose()
            lastStockVals = stockVals
            txtTitle = New DevExpress.XtraEditors.TextEdit
            pnlStockVals.Controls.Add(txtTitle)
            txtTitle.Dock = DockStyle.Top
            txtTitle.Text = "Stock Valuations for " & s3GBCode.GetText("SOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " & frmStock.recordID, myDad)
            txtTitle.Properties.ReadOnly = True
            txtTitle.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            stockVals.TopLevel = False
            stockVals.Visible = True
            stockVals.Visible = False   ' (in no parent: unseen, as on Windows)
            stockVals.Dock = DockStyle.Fill
            stockVals.BringToFront()
            stockVals.GridValues.Dock = DockStyle.Fill
            stockVals.rgValMethod.Dock = DockStyle.Fill
            ' Only the values grid is moved into the panel, filling the space below the title
            ' docked at the top; the form itself stays unparented.
            pnlStockVals.Controls.Add(stockVals.GridValues)
            stockVals.GridValues.BringToFront()
            ' Gives the upper panel two thirds of the height; for example, 600 pixels gives 400.
            spCColoursMain.SplitterPosition = CInt(spCColoursMain.DisplayRectangle.Height * (2 / 3))
            spCColoursMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
        Else
            ' Without valuations, the lower panel is hidden.
            spCColoursMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        End If

        bLoading = False

    End Sub


    ''' <summary>
    ''' Fills each level box whose text is not a number from s3STOCKLEVELS for the current stock and
    ''' colID2, leaving numbers already entered untouched. Each scalar result passes through
    ''' FixNullInt.
    ''' </summary>
    Sub checkBoxes()

        Dim sSQLCmd As String
        Dim myCMD As OleDbCommand

        sSQLCmd = ""

        myCMD = New OleDb.OleDbCommand
        myCMD.Connection = myDad.myOleConnection

        If Not s3GBCode.IsNumber(txtColoursMaxLevel.Text) Then

            sSQLCmd = "SELECT sMAXLEVEL FROM s3STOCKLEVELS where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & colID2
            myCMD.CommandText = sSQLCmd
            txtColoursMaxLevel.Text = s3GBCode.FixNullInt(myCMD.ExecuteScalar)
        End If

        ' The per-location count is read only when a location is chosen, and it uses colID rather
        ' than colID2.
        If Not s3GBCode.IsNumber(txtColourLevAtLoc.Text) And locationID > 0 Then
            sSQLCmd = "SELECT sNOATLOCATION FROM s3STOCKLOCLEVEL where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & colID & " AND LOCATIONID =  " & locationID
            myCMD.CommandText = sSQLCmd
            txtColourLevAtLoc.Text = s3GBCode.FixNullInt(myCMD.ExecuteScalar)
        End If

        If Not s3GBCode.IsNumber(txtColoursMinLevel.Text) Then

            sSQLCmd = "SELECT sMINLEVEL FROM s3STOCKLEVELS where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & colID2
            myCMD.CommandText = sSQLCmd
            txtColoursMinLevel.Text = s3GBCode.FixNullInt(myCMD.ExecuteScalar)
        End If


        If Not s3GBCode.IsNumber(txtColoursCurrentLevel.Text) Then

            sSQLCmd = "SELECT sCURRENT FROM s3STOCKLEVELS where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & colID2
            myCMD.CommandText = sSQLCmd
            txtColoursCurrentLevel.Text = s3GBCode.FixNullInt(myCMD.ExecuteScalar)
        End If

        If Not s3GBCode.IsNumber(txtColoursAlloc.Text) Then

            sSQLCmd = "SELECT sALLOCATED FROM s3STOCKLEVELS where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & colID2
            myCMD.CommandText = sSQLCmd
            txtColoursAlloc.Text = s3GBCode.FixNullInt(myCMD.ExecuteScalar)
        End If

        If Not s3GBCode.IsNumber(txtColoursUnalloc.Text) Then

            sSQLCmd = "SELECT sUNALLOCATED FROM s3STOCKLEVELS where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & colID2
            myCMD.CommandText = sSQLCmd
            txtColoursUnalloc.Text = s3GBCode.FixNullInt(myCMD.ExecuteScalar)
        End If

        If Not s3GBCode.IsNumber(txtColoursOnOrder.Text) Then

            sSQLCmd = "SELECT sONORDER FROM s3STOCKLEVELS where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & colID2
            myCMD.CommandText = sSQLCmd
            txtColoursOnOrder.Text = s3GBCode.FixNullInt(myCMD.ExecuteScalar)
        End If
    End Sub

    Private Sub grdViewColours_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles grdViewColours.CellValueChanged

    End Sub

    ''' <summary>
    ''' Moves focus to the row being edited, so the focused row follows the edited cell.
    ''' </summary>
    Private Sub grdViewColours_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdViewColours.CellValueChanging
        grdViewColours.FocusedRowHandle = e.RowHandle
    End Sub

    ''' <summary>
    ''' Reruns ColourChanged for the clicked row with bLoading set, as updatePage does.
    ''' </summary>
    Private Sub grdViewColours_Click(sender As Object, e As EventArgs) Handles grdViewColours.Click

        bLoading = True
        ColourChanged()
        bLoading = False

    End Sub

End Class
