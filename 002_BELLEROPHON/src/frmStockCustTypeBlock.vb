' Manages the rows of agSTOCKCUSTTYPEBLOCK, which block either single stock codes or whole stock
' types for either a customer type or one customer. FormStart loads three grids: customer types,
' stock types, and the list of blocked entries. Focusing an entry in gvBlocked loads its options
' into gcCurrent. Each row names its owner through iCUSTTYPEID or iCUSTID, with the other column
' set to 0 or -1. A new entry begins as a placeholder row with -1 stock and type, which is deleted
' once a real option is added. The copy button depends on myFields, which FormStart sets, and on
' myGlblSQL, which PopBlockedCusts sets.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class frmStockCustTypeBlock
#Region "Header"

    'PURPOSE: Form for Stock blocking by customer type.

#End Region
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#End Region

    ''' <summary>
    ''' myDad supplies the OleDb and ADO connections and the user id used by every query and helper.
    ''' myMum is used only to clear its bStockCustTypeBlock flag when the form is disposed.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon

    ''' <summary>
    ''' Builds a help tip for whichever control the mouse hovers over, keyed on this form's name and
    ''' the control's name.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim TipTitle As String

        Try
            ' Late-bound, so a sender with no Text member throws, and the Catch falls back to
            ' "Help". An empty caption gets the same title below.
            TipTitle = sender.text()

        Catch ex As Exception
            TipTitle = "Help"
        End Try

        If TipTitle = "" Then TipTitle = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, TipTitle, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, so nested children get the hover handler before their
    ''' container does. Controls added after Load are never reached.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)

        Dim ctrl As Windows.Forms.Control

        For Each ctrl In ParentCont.Controls

            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If

            Try
                ' Each call adds another MouseHover handler, so running this twice on the same
                ' controls would show help twice.
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try

        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ItterateControls(Me)

    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure clearing the parent flag still lets the
    ''' user-screen entry keyed by Tag be removed.
    ''' </summary>
    Private Sub frmStockCustTypeBlock_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Try
            myMum.bStockCustTypeBlock = False
        Catch ex As Exception
        End Try

        Try
            DELUSERSCREEN(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Lookup query of possible copy targets, rebuilt by every PopBlockedCusts call and read by
    ''' btnCopyBlockOpts_Click.
    ''' </summary>
    Dim myGlblSQL As String = ""
    ''' <summary>
    ''' Column list in the same order as the value string built in the copy loop. It stays empty
    ''' until FormStart runs.
    ''' </summary>
    Dim myFields As String = ""

    ''' <summary>
    ''' PopCustTypes runs before PopBlockedCusts, so on the first call its panel check sees an empty
    ''' blocked grid and enables Panel2 whenever any customer types exist.
    ''' </summary>
    Public Sub FormStart()

        myFields = "SYSSTOCKCUSTTYPEBLOCK, iCUSTTYPEID, iSTOCKID, iTYPEID, iADDEDBY, dDATEADDED, iCUSTID"

        PopCustTypes()
        PopProdTypes()
        PopBlockedCusts()

    End Sub

    ''' <summary>
    ''' Reloads the customer type grid, keeping the focused position by row handle, not by ID. After
    ''' a reload the same handle can therefore land on a different type.
    ''' </summary>
    Private Sub PopCustTypes()

        Dim myAdapter As OleDbDataAdapter
        Dim myTable As DataTable
        Dim myCursor As Integer
        Dim sSQL As String

        Try

            ' A negative handle means nothing usable is focused, so focus goes back to the first
            ' row.
            myCursor = 0
            If gvCustTypes.FocusedRowHandle >= 0 Then
                myCursor = gvCustTypes.FocusedRowHandle
            End If

            ' The grid is bound to an empty table before the query runs, so a failed query leaves
            ' the grid blank instead of showing stale rows.
            Dim emptyTable As New DataTable("Clear")
            gcCustTypes.DataSource = emptyTable
            sSQL = ""

            sSQL = "SELECT s3CUSTOMERTYPES.SYSID AS ID, s3CUSTOMERTYPES.DESCRIPTION AS [Customer Type], s3CUSTOMERTYPES.CODE AS Code, "
            ' BLOCKCOUNT counts every row for the type, placeholder rows included. The column is
            ' hidden and only carried in the data.
            sSQL &= "(SELECT COUNT(SYSSTOCKCUSTTYPEBLOCK) FROM agSTOCKCUSTTYPEBLOCK WHERE iCUSTTYPEID=s3CUSTOMERTYPES.SYSID) AS BLOCKCOUNT "
            sSQL &= "FROM s3CUSTOMERTYPES LEFT OUTER JOIN "
            sSQL &= "s3STAFFDIVISIONS ON s3CUSTOMERTYPES.DIVISIONID = s3STAFFDIVISIONS.SYSID "
            sSQL &= "ORDER BY s3CUSTOMERTYPES.DESCRIPTION"

            myAdapter = New OleDbDataAdapter(sSQL, myDad.myOleConnection)

            myTable = New DataTable("CustTypes")

            myAdapter.Fill(myTable)
            gcCustTypes.DataSource = myTable

            ' These names must match the SQL aliases. A mismatch throws and is reported through
            ' the Catch as a population error.
            gvCustTypes.Columns("ID").Visible = False
            gvCustTypes.Columns("BLOCKCOUNT").Visible = False
            gvCustTypes.Columns("Customer Type").Width = 200
            gvCustTypes.Columns("Code").Width = 60

            gvCustTypes.FocusedRowHandle = myCursor

            ' Panel2 is disabled only when both grids are empty. For example, 3 types and 0
            ' entries leave it enabled.
            If gvCustTypes.RowCount = 0 And gvBlocked.RowCount = 0 Then
                SplitContainerControl1.Panel2.Enabled = False
            Else
                SplitContainerControl1.Panel2.Enabled = True
            End If

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating the Customer Types List.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Fills gvBlocked with one row per blocked owner. It also stores the copy-target lookup query
    ''' in myGlblSQL.
    ''' </summary>
    Private Sub PopBlockedCusts()

        Try

            Dim myCursor As Integer = 0
            If gvBlocked.FocusedRowHandle >= 0 Then
                myCursor = gvBlocked.FocusedRowHandle
            End If

            Dim emptyTable As New DataTable("Clear")
            gcBlocked.DataSource = emptyTable

            Dim myAdapter As OleDbDataAdapter
            Dim myTable As DataTable
            Dim sSQL As String = ""
            Dim sSQLDupe As String = ""

            ' ISNULL turns a failed join into 0. The -1 or 0 on an entry's unused side never
            ' matches a lookup row, so CUSTID or CUSTTYPEID reads 0. The other methods rely on
            ' this to tell a type entry from a customer entry. DISTINCT folds all rows of one
            ' owner into one line: type 5 with three options gives one row with CUSTID 0 and
            ' CUSTTYPEID 5.
            sSQL = "SELECT DISTINCT ISNULL(s3CUSTOMER.SYSID, 0) AS CUSTID, ISNULL(s3CUSTOMERTYPES.SYSID, 0) AS CUSTTYPEID, s3CUSTOMERTYPES.DESCRIPTION AS [Cust Type], "
            sSQL &= "s3CUSTOMER.NAME AS Name, s3CUSTOMER.CUSTOMERNO AS [Cust No], s3CUSTOMER.ACCOUNTNO AS [Acc No] "
            sSQL &= "FROM agSTOCKCUSTTYPEBLOCK LEFT OUTER JOIN "
            sSQL &= "s3CUSTOMER ON agSTOCKCUSTTYPEBLOCK.iCUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN "
            sSQL &= "s3CUSTOMERTYPES ON agSTOCKCUSTTYPEBLOCK.iCUSTTYPEID = s3CUSTOMERTYPES.SYSID "
            sSQL &= "ORDER BY s3CUSTOMERTYPES.DESCRIPTION, s3CUSTOMER.NAME"

            sSQLDupe = ""

            ' Merges both owner kinds into one ID column: customer SYSID when the join matched,
            ' otherwise the type SYSID. Customer 812 gives ID 812, and type 5 gives ID 5. The copy
            ' code later has to work out which kind an ID is.
            sSQLDupe = "SELECT DISTINCT CASE WHEN isnull(s3CUSTOMER.SYSID, 0) <> 0 THEN s3CUSTOMER.SYSID ELSE isnull(s3CUSTOMERTYPES.SYSID, 0) END AS ID, "
            sSQLDupe &= " s3CUSTOMERTYPES.DESCRIPTION AS [Cust Type], "
            sSQLDupe &= "s3CUSTOMER.NAME AS Name, s3CUSTOMER.CUSTOMERNO AS [Cust No], s3CUSTOMER.ACCOUNTNO AS [Acc No] "
            sSQLDupe &= "FROM agSTOCKCUSTTYPEBLOCK LEFT OUTER JOIN "
            sSQLDupe &= "s3CUSTOMER ON agSTOCKCUSTTYPEBLOCK.iCUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN "
            sSQLDupe &= "s3CUSTOMERTYPES ON agSTOCKCUSTTYPEBLOCK.iCUSTTYPEID = s3CUSTOMERTYPES.SYSID "
            sSQLDupe &= "ORDER BY s3CUSTOMERTYPES.DESCRIPTION, s3CUSTOMER.NAME"

            myGlblSQL = sSQLDupe

            myAdapter = New OleDbDataAdapter(sSQL, myDad.myOleConnection)

            myTable = New DataTable("BlockedCusts")

            myAdapter.Fill(myTable)
            gcBlocked.DataSource = myTable

            gvBlocked.Columns("CUSTID").Visible = False
            gvBlocked.Columns("CUSTTYPEID").Visible = False
            gvBlocked.Columns("Name").Width = 120

            ' Restores focus by handle, which also fires FocusedRowChanged and so reloads
            ' gcCurrent for that position.
            gvBlocked.FocusedRowHandle = myCursor

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error populating the blocked customer types/customers.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the stock types used for type-wide blocks. Unlike the other loaders it keeps no focus
    ''' and does not blank the grid first, and it is only called from FormStart.
    ''' </summary>
    Private Sub PopProdTypes()

        Dim sSQL As String = ""
        sSQL = "SELECT SYSID AS ID, sTYPECODE AS Type,sTYPEDESC AS Description "
        sSQL &= "FROM s3STOCKTYPES ORDER BY sTYPECODE"

        Try

            Dim myAdapter As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
            Dim myTable As DataTable

            myTable = New DataTable("ProdTypes")

            myAdapter.Fill(myTable)
            gcProdTypes.DataSource = myTable

            gvProdTypes.Columns("ID").Visible = False
            gvProdTypes.Columns("Type").Width = 50
            gvProdTypes.Columns("Description").Width = 140

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error populating the product types list.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' The Enter key, the search button and toggling chkFuzzy all run the code search, and each
    ''' first skips blank or whitespace-only text.
    ''' </summary>
    Private Sub txtCodeSearch_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCodeSearch.ButtonPressed
        If Not Trim(txtCodeSearch.Text) = "" Then
            CodeSearch()
        End If
    End Sub

    Private Sub txtCodeSearch_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodeSearch.EditValueChanged

    End Sub

    Private Sub txtCodeSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodeSearch.KeyDown

        If e.KeyCode = Keys.Enter Then
            If Not Trim(txtCodeSearch.Text) = "" Then
                CodeSearch()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lists published stock codes matching the search box, for use by btnAddCode_Click.
    ''' </summary>
    Private Sub CodeSearch()

        'USE A DATATABLE TO HOLD THE DATA, NOT THE GRID..SO DATA IS NOT LOST, IF SORTING!!!
        Try

            Dim emptyTable As New DataTable("Clear")
            gcCodeSearch.DataSource = emptyTable

            Dim myAdapter As OleDbDataAdapter
            Dim myTable As DataTable
            Dim sSQL As String = ""

            Dim sCode As String = s3GBCode.CheckString(txtCodeSearch.Text)
            Dim sCodeCriteria As String = ""

            ' Fuzzy mode matches the text anywhere in the code, so "AB1" finds "XAB12". Exact mode
            ' finds only "AB1".
            If chkFuzzy.Checked Then
                sCodeCriteria = "WHERE (s3STOCKDESCRIPTION.sOURCODE LIKE '%" & s3GBCode.CheckString(txtCodeSearch.Text) & "%')"
            Else
                sCodeCriteria = "WHERE (s3STOCKDESCRIPTION.sOURCODE = '" & s3GBCode.CheckString(txtCodeSearch.Text) & "')"
            End If

            sSQL = "SELECT s3STOCKDESCRIPTION.sSTOCKID AS STOCKID, s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], s3STOCKTYPES.sTYPEDESC AS Type "
            sSQL &= "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
            sSQL &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
            ' Only rows with sPUBLISH set to 'True' are listed, so unpublished codes cannot be
            ' picked for blocking.
            sSQL &= sCodeCriteria & " AND sPUBLISH='True' ORDER BY sOURCODE"

            myAdapter = New OleDbDataAdapter(sSQL, myDad.myOleConnection)

            myTable = New DataTable("Prods")

            myAdapter.Fill(myTable)
            gcCodeSearch.DataSource = myTable

            gvCodeSearch.Columns("STOCKID").Visible = False
            gvCodeSearch.Columns("Code").Width = 100
            gvCodeSearch.Columns("Desc").Width = 140

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error on code search.", "Error", False, False)
        End Try

    End Sub

    Private Sub gvCodeSearch_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvCodeSearch.FocusedRowChanged

    End Sub

    ''' <summary>
    ''' Needs a focused entry and a focused code row. It refuses the code if the same stock ID is
    ''' already blocked for that entry.
    ''' </summary>
    Private Sub btnAddCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCode.Click

        If gvBlocked.FocusedRowHandle >= 0 Then
            If gvCodeSearch.FocusedRowHandle >= 0 Then
                If CheckOptAdded("iSTOCKID", gvCodeSearch.GetRowCellValue(gvCodeSearch.FocusedRowHandle, "STOCKID").ToString) = False Then
                    AddBlockOpt(False)
                Else
                    s3GBCode.cMsgBoxOK("Ok", "The blocking option you are trying to add already exists for the customer type.", "Information", False, False)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when a row for the focused owner already has sField equal to sVal. A nonzero
    ''' result from GetID is taken to mean that such a row exists.
    ''' </summary>
    Private Function CheckOptAdded(ByVal sField As String, ByVal sVal As String) As Boolean

        CheckOptAdded = False

        Dim sFieldCheck As String = ""
        Dim sValCheck As String = ""

        ' Owner rule shared with AddBlockOpt, DelBlankOpts and the detail and delete code: a
        ' nonzero CUSTTYPEID means a type entry, otherwise the entry is a customer. For example,
        ' type 5 and stock 123 give the filter "iSTOCKID=123 AND iCUSTTYPEID=5".
        If gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID") <> 0 Then
            sFieldCheck = "iCUSTTYPEID"
            sValCheck = gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID").ToString
        Else
            sFieldCheck = "iCUSTID"
            sValCheck = gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTID").ToString
        End If

        If GetID("SYSSTOCKCUSTTYPEBLOCK", "agSTOCKCUSTTYPEBLOCK", sField & "=" & sVal & " AND " & sFieldCheck & "=" & sValCheck, myDad) <> 0 Then
            CheckOptAdded = True
        End If

    End Function

    ''' <summary>
    ''' Inserts one option for the focused entry. When bProdType is True it blocks the focused stock
    ''' type through iTYPEID; otherwise it blocks the focused searched code through iSTOCKID. The
    ''' unused column is set to 0.
    ''' </summary>
    Private Sub AddBlockOpt(ByVal bProdType As Boolean)

        Dim sSQL As String = ""
        Dim myComm As New System.Data.OleDb.OleDbCommand
        Dim iStockID As Long = 0
        Dim iTypeID As Long = 0

        Dim sCustID As String = ""
        Dim sCustTypeID As String = ""

        If bProdType Then
            iStockID = 0
            iTypeID = gvProdTypes.GetRowCellValue(gvProdTypes.FocusedRowHandle, "ID")
        Else
            iStockID = gvCodeSearch.GetRowCellValue(gvCodeSearch.FocusedRowHandle, "STOCKID")
            iTypeID = 0
        End If

        If gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID") <> 0 Then
            sCustTypeID = gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID").ToString
            ' Assigning 0 to a String gives "0", so the unused owner side is written as 0, not -1.
            ' This keeps the row safe from DelBlankOpts.
            sCustID = 0
        Else
            sCustTypeID = 0
            sCustID = gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTID").ToString
        End If

        ' Example: type 5 blocking stock 123 gives VALUES (seed,5,123,0,user,'date',0). The date
        ' goes in as a month-first text literal.
        sSQL = "INSERT INTO agSTOCKCUSTTYPEBLOCK (SYSSTOCKCUSTTYPEBLOCK,iCUSTTYPEID,iSTOCKID,iTYPEID,iADDEDBY,dDATEADDED,iCUSTID) VALUES ("
        sSQL &= GetNewSeed(myDad).ToString & ","
        sSQL &= sCustTypeID & ","
        sSQL &= iStockID.ToString & ","
        sSQL &= iTypeID.ToString & ","
        sSQL &= myDad.UserId.ToString & ",'"
        sSQL &= Format(Now(), "MM/dd/yyyy HH:mm") & "',"
        sSQL &= sCustID & ")"

        'EXECUTE THE SQL TO ADD THE DATA
        myComm.Connection = myDad.myOleConnection
        myComm.CommandText = sSQL

        Dim bAdded As Boolean = False

        Try
            myComm.ExecuteScalar()
            bAdded = True

            ' Runs only when the insert succeeded, as does DelBlankOpts below.
            GetCustTypeBlockDetails()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error adding the blocking option to the customer type.", "Error", False, False)
        End Try

        'DEL ANY BLANKS
        Try
            If bAdded Then DelBlankOpts()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Removes the placeholder row that AddNewCust wrote for the focused entry, now that the entry
    ''' has a real option. Errors are swallowed.
    ''' </summary>
    Private Sub DelBlankOpts()

        Dim sSQL As String = ""
        Dim myComm As New System.Data.OleDb.OleDbCommand

        Dim sCondition As String = ""

        ' Only AddNewCust writes -1 into iCUSTTYPEID or iCUSTID. AddBlockOpt and the copy put 0 on
        ' the unused side, so real options are left in place. Only the focused entry's
        ' placeholder is removed.
        If gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID") <> 0 Then
            sCondition = " AND iCUSTTYPEID=?"
            ' OleDb binds ? markers by position, so the parameter name is ignored and only this
            ' single value is bound.
            myComm.Parameters.AddWithValue("@iCUSTTYPEID", gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID"))
        Else
            sCondition = " AND iCUSTID=?"
            myComm.Parameters.AddWithValue("@iCUSTID", gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTID"))
        End If

        ' Example: the placeholder for type 5 is (5,-1,-1,…,-1). It matches because iCUSTID=-1 and
        ' iCUSTTYPEID=5.
        sSQL = "DELETE FROM agSTOCKCUSTTYPEBLOCK WHERE (iCUSTTYPEID=-1 OR iCUSTID=-1)" & sCondition

        myComm.Connection = myDad.myOleConnection
        myComm.CommandText = sSQL

        Try
            myComm.ExecuteScalar()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub chkFuzzy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFuzzy.CheckedChanged
        If Not Trim(txtCodeSearch.Text) = "" Then
            CodeSearch()
        End If
    End Sub

    ''' <summary>
    ''' Shows every option of the focused entry in gcCurrent. With no focused entry, the grid is
    ''' just cleared.
    ''' </summary>
    Private Sub GetCustTypeBlockDetails()

        If gvBlocked.FocusedRowHandle >= 0 Then

            'USE A DATATABLE TO HOLD THE DATA, NOT THE GRID..SO DATA IS NOT LOST, IF SORTING!!!
            Try

                Dim emptyTable As New DataTable("Clear")
                gcCurrent.DataSource = emptyTable

                Dim myAdapter As OleDbDataAdapter
                Dim myTable As DataTable
                Dim sSQL As String = ""
                Dim sCondition As String = ""

                ' Same owner rule as CheckOptAdded: a nonzero CUSTTYPEID filters on iCUSTTYPEID,
                ' otherwise on iCUSTID.
                If Not gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID") = 0 Then
                    sCondition = "WHERE agSTOCKCUSTTYPEBLOCK.iCUSTTYPEID=" & gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID").ToString
                Else
                    sCondition = "WHERE agSTOCKCUSTTYPEBLOCK.iCUSTID=" & gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTID").ToString
                End If

                ' A type-wide row reaches s3STOCKTYPES_1 through iTYPEID and fills "All Codes of
                ' Type". A single-code row reaches s3STOCKDESCRIPTION and its type through
                ' iSTOCKID and fills Code, Desc and Type. The columns of the kind not used stay
                ' null.
                sSQL = "SELECT agSTOCKCUSTTYPEBLOCK.SYSSTOCKCUSTTYPEBLOCK AS ID, s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], "
                sSQL &= "s3STOCKTYPES.sTYPEDESC AS Type, s3STOCKTYPES_1.sTYPEDESC AS [All Codes of Type], s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Added By], "
                sSQL &= "agSTOCKCUSTTYPEBLOCK.dDATEADDED AS Date "
                sSQL &= "FROM s3STOCKTYPES AS s3STOCKTYPES_1 RIGHT OUTER JOIN "
                sSQL &= "agSTOCKCUSTTYPEBLOCK LEFT OUTER JOIN "
                sSQL &= "s3STAFF ON agSTOCKCUSTTYPEBLOCK.iADDEDBY = s3STAFF.USERid ON s3STOCKTYPES_1.SYSID = agSTOCKCUSTTYPEBLOCK.iTYPEID LEFT OUTER JOIN "
                sSQL &= "s3STOCKTYPES RIGHT OUTER JOIN "
                sSQL &= "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE ON "
                sSQL &= "agSTOCKCUSTTYPEBLOCK.iSTOCKID = s3STOCKDESCRIPTION.sSTOCKID "
                ' Hides placeholder rows, whose stock and type are both -1. That is why refreshing
                ' before DelBlankOpts in AddBlockOpt still shows the right list.
                sSQL &= sCondition & " AND (iSTOCKID<>-1 OR iTYPEID<>-1) "
                sSQL &= "ORDER BY dDATEADDED DESC"

                myAdapter = New OleDbDataAdapter(sSQL, myDad.myOleConnection)

                myTable = New DataTable("Current")

                myAdapter.Fill(myTable)
                gcCurrent.DataSource = myTable


                gvCurrent.Columns("ID").Visible = False
                gvCurrent.Columns("Code").Width = 100
                gvCurrent.Columns("Desc").Width = 140
                gvCurrent.Columns("Type").Width = 140
                gvCurrent.Columns("All Codes of Type").Width = 140
                gvCurrent.Columns("Added By").Width = 140
                gvCurrent.Columns("Date").Width = 100

                ' Dates are stored month first but shown day first. This format affects only the
                ' display.
                gvCurrent.Columns("Date").DisplayFormat.FormatType = FormatType.DateTime
                gvCurrent.Columns("Date").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"

            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error retrieveing the blocking details for the customer type.", "Error", False, False)
            End Try

        Else

            Dim emptyTable As New DataTable("Clear")
            gcCurrent.DataSource = emptyTable

        End If


    End Sub

    ''' <summary>
    ''' Deletes the one focused option by its key after confirmation. A cMsgBox result of 1 is
    ''' treated as Yes.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click

        If gvCurrent.FocusedRowHandle >= 0 Then
            Dim myComm As System.Data.OleDb.OleDbCommand
            Dim sSQL As String

            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove the selected blocking option?", "Please Confirm", False, False) = 1 Then
                sSQL = ""
                myComm = New System.Data.OleDb.OleDbCommand
                sSQL = "DELETE FROM agSTOCKCUSTTYPEBLOCK WHERE SYSSTOCKCUSTTYPEBLOCK=" & gvCurrent.GetRowCellValue(gvCurrent.FocusedRowHandle, "ID").ToString
                myComm.Connection = myDad.myOleConnection
                myComm.CommandText = sSQL
                Try
                    myComm.ExecuteScalar()

                    'REFRESH THE DATAGRID
                    GetCustTypeBlockDetails()
                    ' Reloads the customer types so their BLOCKCOUNT reflects the deletion.
                    PopCustTypes()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error removing the blocking option from the customer type.", "Error", False, False)
                End Try


                ' Once the last row of an entry is gone, its DISTINCT row no longer exists. The
                ' entry list is then reloaded so the entry drops out. This check also runs after a
                ' failed delete.
                If gvCurrent.RowCount = 0 Then
                    PopBlockedCusts()
                End If

            End If
        End If

    End Sub

    Private Sub gvCustTypes_RowStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvCustTypes.RowStyle

    End Sub

    Private Sub btnAddProdType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProdType.Click
        If gvBlocked.FocusedRowHandle >= 0 Then
            If gvProdTypes.FocusedRowHandle >= 0 Then
                If CheckOptAdded("iTYPEID", gvProdTypes.GetRowCellValue(gvProdTypes.FocusedRowHandle, "ID").ToString) = False Then
                    AddBlockOpt(True)
                Else
                    s3GBCode.cMsgBoxOK("Ok", "The blocking option you are trying to add already exists for the customer type.", "Information", False, False)
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs the customer lookup from the button, and from the Enter key below, when the text is not
    ''' blank.
    ''' </summary>
    Private Sub txtCustName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustName.ButtonClick

        If Not Trim(txtCustName.Text) = "" Then
            SearchCustNames()
        End If

    End Sub

    Private Sub txtCustName_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.EditValueChanged

        ' Any edit resets the chosen customer to "0", so btnAddNewCust_Click ignores text that has
        ' not been through the lookup.
        lblCustID.Text = "0"

    End Sub

    Private Sub txtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown

        If e.KeyCode = Keys.Enter Then
            If Not Trim(txtCustName.Text) = "" Then
                SearchCustNames()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Searches customers whose name, customer number or account number contains the typed text.
    ''' Single quotes are doubled so they stay inside the SQL literal.
    ''' </summary>
    Private Sub SearchCustNames()

        Dim sSQL As String = ""
        Dim sSearch As String = Replace(txtCustName.Text, "'", "''")

        sSQL = "SELECT SYSID, NAME AS Name, CUSTOMERNO AS [Cust No], ACCOUNTNO AS [Acc No] FROM s3CUSTOMER "
        sSQL &= "WHERE NAME LIKE '%" & sSearch & "%' OR "
        sSQL &= "CUSTOMERNO LIKE '%" & sSearch & "%' OR "
        sSQL &= "ACCOUNTNO LIKE '%" & sSearch & "%' "
        sSQL &= "ORDER BY NAME"

        ' The value ShowLookupGrid returns, asked for from the SYSID column, becomes the customer
        ' ID that btnAddNewCust_Click reads.
        lblCustID.Text = ShowLookupGrid(myDad, sSQL, txtCustName, "Name", "SYSID", True)

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        PopBlockedCusts()

    End Sub

    Private Sub btnAddCustType_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub xtcCustOpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles xtcCustOpt.Click

    End Sub

    ''' <summary>
    ''' Every focus change in the entry list reloads the option grid for the newly focused entry.
    ''' </summary>
    Private Sub gvBlocked_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvBlocked.FocusedRowChanged

        GetCustTypeBlockDetails()

    End Sub

    ''' <summary>
    ''' Deletes every row of the focused owner, placeholder included, then reloads the entry list.
    ''' </summary>
    Private Sub btnDelBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelBlock.Click

        If gvBlocked.FocusedRowHandle >= 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "This will remove all the blocking setup for this customer type/customer. " & vbCrLf & "Are you sure you want to do this?", "Please confirm", False, False) = 1 Then

                Dim myComm As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
                Dim sSQL As String = ""
                Dim sCondition As String = ""

                ' Same owner rule as elsewhere: a nonzero CUSTTYPEID deletes by type, otherwise by
                ' customer.
                If Not gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID") = 0 Then
                    sCondition = "WHERE agSTOCKCUSTTYPEBLOCK.iCUSTTYPEID=" & gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID").ToString
                Else
                    sCondition = "WHERE agSTOCKCUSTTYPEBLOCK.iCUSTID=" & gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTID").ToString
                End If

                sSQL = "DELETE FROM agSTOCKCUSTTYPEBLOCK "
                sSQL &= sCondition

                myComm.Connection = myDad.myOleConnection
                myComm.CommandText = sSQL

                Try
                    myComm.ExecuteScalar()

                    'REFRESH THE DATAGRID
                    PopBlockedCusts()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error removing the customer type/customer blocking.", "Error", False, False)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Allows only one entry per customer type. If any row already carries that iCUSTTYPEID, the
    ''' user is told to add options to the existing entry instead.
    ''' </summary>
    Private Sub btnAddNewCustType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddNewCustType.Click

        If gvCustTypes.FocusedRowHandle >= 0 Then
            If CheckCustAdded("iCUSTTYPEID", gvCustTypes.GetRowCellValue(gvCustTypes.FocusedRowHandle, "ID").ToString) = False Then
                AddNewCust(True, gvCustTypes.GetRowCellValue(gvCustTypes.FocusedRowHandle, "ID").ToString)
            Else
                s3GBCode.cMsgBoxOK("Ok", "The customer type has already been added. Please add to the current blocking options for it.", "Information", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Creates a new entry as a placeholder row, so it shows in gvBlocked before it has any
    ''' options. The stock, type and unused owner side are all -1. For example, customer 812 gives
    ''' VALUES (seed,-1,-1,-1,user,'date',812).
    ''' </summary>
    Private Sub AddNewCust(ByVal bCustType As Boolean, ByVal sVal As String)

        Dim sSQL As String = ""
        Dim myComm As New System.Data.OleDb.OleDbCommand
        Dim sCustID As String = ""
        Dim sCustTypeID As String = ""

        If bCustType Then
            sCustTypeID = sVal
            sCustID = "-1"
        Else
            sCustTypeID = "-1"
            sCustID = sVal
        End If

        sSQL = "INSERT INTO agSTOCKCUSTTYPEBLOCK (SYSSTOCKCUSTTYPEBLOCK,iCUSTTYPEID,iSTOCKID,iTYPEID,iADDEDBY,dDATEADDED,iCUSTID) VALUES ("
        sSQL &= GetNewSeed(myDad).ToString & ","
        sSQL &= sCustTypeID & ","
        sSQL &= "-1" & ","
        sSQL &= "-1" & ","
        sSQL &= myDad.UserId.ToString & ",'"
        sSQL &= Format(Now(), "MM/dd/yyyy HH:mm") & "',"
        sSQL &= sCustID & ")"

        'EXECUTE THE SQL TO ADD THE DATA
        myComm.Connection = myDad.myOleConnection
        myComm.CommandText = sSQL

        Try
            myComm.ExecuteScalar()
            PopBlockedCusts()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error adding the blocking option to the customer type.", "Error", False, False)
        End Try


    End Sub

    ''' <summary>
    ''' True when any row at all has sField equal to sVal, whatever its stock or type.
    ''' </summary>
    Private Function CheckCustAdded(ByVal sField As String, ByVal sVal As String) As Boolean

        CheckCustAdded = False
        If GetID("SYSSTOCKCUSTTYPEBLOCK", "agSTOCKCUSTTYPEBLOCK", sField & "=" & sVal, myDad) <> 0 Then
            CheckCustAdded = True
        End If

    End Function

    ''' <summary>
    ''' "0" means no customer has been picked through the lookup since the last edit.
    ''' </summary>
    Private Sub btnAddNewCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewCust.Click

        If Not lblCustID.Text = "0" Then
            If CheckCustAdded("iCUSTID", lblCustID.Text) = False Then
                AddNewCust(False, lblCustID.Text)
            Else
                s3GBCode.cMsgBoxOK("Ok", "The customer has already been added. Please add to the current blocking options for it.", "Information", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Replaces the options of a chosen target entry with copies of the focused entry's rows.
    ''' </summary>
    Private Sub btnCopyBlockOpts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyBlockOpts.Click
        If gvBlocked.FocusedRowHandle >= 0 Then

            Dim iToCust As Long = 0
            Dim sLabel As New LabelControl

            ' The lookup runs myGlblSQL and returns the merged ID column. The new label only
            ' serves as a display target for the lookup.
            iToCust = ShowLookupGrid(myDad, myGlblSQL, sLabel, "ID", "ID", True)

            If iToCust <> 0 Then

                Dim iCust As Long = 0
                Dim sCustVal As String = "iCUSTID"
                Dim iCustType As Long = 0
                Dim iToCustType As Long = 0

                ' The source is a customer when CUSTID is nonzero, otherwise the type in
                ' CUSTTYPEID. sCustVal names the matching column for the select below.
                iCust = FixNullInt(gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTID"))

                If iCust = 0 Then
                    iCust = FixNullInt(gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID"))
                    sCustVal = "iCUSTTYPEID"
                End If

                ' The target's kind is guessed from the data. If any row has iCUSTID equal to the
                ' ID, it goes into iToCustType, which is written to iCUSTID. Otherwise it goes
                ' into iCustType, which is written to iCUSTTYPEID. A type and a customer sharing
                ' one number therefore count as the customer.
                If GetID("SYSSTOCKCUSTTYPEBLOCK", "agSTOCKCUSTTYPEBLOCK", "iCUSTID=" & iToCust.ToString, myDad) = 0 Then
                    iCustType = iToCust
                Else
                    iToCustType = iToCust
                End If

                ' Only the numbers are compared, so a type and a customer with the same number are
                ' also refused.
                If Not iCust = iToCust Then
                    If s3GBCode.cMsgBox("Yes", "No", "This will remove the blocking options for the customer type/customer you have chosen and add these blocking options." & vbCrLf & "Are you sure you want to do this?", "Please Confirm", False, False) = 1 Then

                        Cursor.Current = Cursors.WaitCursor

                        ' Removes every row whose iCUSTTYPEID or iCUSTID equals the target number,
                        ' whichever kind the target is, before any copy is made.
                        DeleteData("agSTOCKCUSTTYPEBLOCK", "iCUSTTYPEID=" & iToCust.ToString, myDad)
                        DeleteData("agSTOCKCUSTTYPEBLOCK", "iCUSTID=" & iToCust.ToString, myDad)

                        Dim sSQL As String = ""
                        Dim myRS As New ADODB.Recordset
                        Dim bErrors As Boolean = False

                        ' Every source row is copied, a placeholder row included. It is read
                        ' through the ADO connection, not the OleDb one.
                        sSQL = "SELECT * FROM agSTOCKCUSTTYPEBLOCK WHERE " & sCustVal & "=" & iCust.ToString

                        ' A keyset cursor gives a usable RecordCount for the check below.
                        myRS.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                        If myRS.RecordCount > 0 Then
                            myRS.MoveFirst()

                            Do While Not myRS.EOF

                                Dim sCheck As String = ""
                                Dim iNewSeed As Long = 0
                                Dim sNewSeed As String = ""

                                'ADD TO DATA BASE
                                iNewSeed = GetNewSeed(myDad)
                                sNewSeed = iNewSeed.ToString

                                ' Values follow the order of myFields: new key, iCUSTTYPEID,
                                ' iSTOCKID, iTYPEID, the current user, the current time, iCUSTID.
                                ' The added-by and date of the source rows are not carried over.
                                sCheck = sNewSeed & "," & iCustType.ToString & "," & myRS.Fields("iSTOCKID").Value.ToString & ","

                                sCheck &= myRS.Fields("iTYPEID").Value.ToString & "," & myDad.UserId.ToString & ",'"
                                sCheck &= Format(Now(), "MM/dd/yyyy HH:mm") & "'," & iToCustType.ToString

                                Try
                                    ' A failed insert only sets bErrors and the loop goes on. The
                                    ' copy can end partial after the target's old rows were
                                    ' already deleted.
                                    InsertData("agSTOCKCUSTTYPEBLOCK", myFields, sCheck, myDad)
                                Catch ex As Exception
                                    bErrors = True
                                End Try

                                myRS.MoveNext()
                            Loop
                        End If

                        myRS.Close()

                        Cursor.Current = Cursors.Default

                        ' No grid is reloaded here. The copied rows appear after a refresh or a
                        ' change of focus.
                        If bErrors Then
                            s3GBCode.cMsgBoxOK("Ok", "1 or more errors occurred on copying the blocking options. Please check the information copied.", "Information", False, False)
                        End If
                    End If
                Else
                    s3GBCode.cMsgBoxOK("Ok", "Cannot copy the blocking options to the same customer type/customer.", "Information", False, False)
                End If
            End If
        End If
    End Sub
End Class
