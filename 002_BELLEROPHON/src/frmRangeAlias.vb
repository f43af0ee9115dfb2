' Lets the user give each range record a separate alias text for a customer type or a single
' customer, storing owners in agRANGEALIASCUSTTYPES and aliases in agRANGEALIASES. FormStart loads
' the customer type list and the owner list, and the add buttons insert new owner rows. Focusing
' an owner row, or ticking a filter box, makes PopRangeAliases list the ranges with that owner's
' alias and audit columns. Typing in the Alias cell then inserts, updates or deletes one
' agRANGEALIASES row. Every query runs on mydad's connections, so mydad must be assigned before
' FormStart, and bPopItems keeps reload-time cell events from being saved.
Option Explicit On

Imports bsGlobe = BELLEROPHON.s3GBCode
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
''' <summary>
''' Apart from the help hook-up done at Load, nothing touches the database until FormStart is
''' called.
''' </summary>
Public Class frmRangeAlias
    '''' Help and Quick access functions
    '''' 1) Add handler :: => AddHandler myForm.MouseHover, AddressOf DoHelp
    ''''                              or Handles myForm.MouseHover

    '''' 2) Add sub =>

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The caption shown in the help window is taken from the hovered control's own text, with
        ' "Help" used as the fallback.
        Dim Title As String

        ' sender is an Object, so .text is late bound; a sender with no Text member throws and
        ' ends up in the Catch.
        Try
            Title = sender.text
        Catch ex As Exception
            Title = "Help"
        End Try

        ' An empty caption gets the same fallback as a failed read, so the help window is never
        ' given a blank title.
        If Title = "" Then Title = "Help"
        ' The form name and the hovered control's name are passed together, so the help topic is
        ' keyed per control and not just per form.
        bsGlobe.ShowHelp(Me.Name, sender.Name, mydad, Title, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, so every nested control at any depth gets DoHelp on
    ''' MouseHover, and children are wired before their parent.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim oControl As Control

        ' AddHandler does not check for an existing handler, so this walk is meant to run once; a
        ' second run would show help twice per hover.
        For Each oControl In ParentCont.Controls
            If oControl.Controls.Count > 0 Then Call ItterateControls(oControl)
            Try
                AddHandler oControl.MouseHover, AddressOf Me.DoHelp
            Catch ex As Exception
                '// DO NOTHING JUST BE STUPID PROOF... ADIOS!!
            End Try
        Next
    End Sub

    '///***** Call me to hook up with the mother form
    Public mymum As frmBellerophon
    ''' <summary>
    ''' Supplies myOleConnection for the OleDb queries, myConnection for the ADODB copy, UserId for
    ''' the audit columns, and is passed to every bsGlobe helper, so it must be set before
    ''' FormStart.
    ''' </summary>
    Public mydad As frmBellerophon
    ''' <summary>
    ''' True while PopRangeAliases is rebinding the alias grid; gvAliases_CellValueChanged saves
    ''' nothing while it is set.
    ''' </summary>
    Private bPopItems As Boolean = False
    ''' <summary>
    ''' Bold header font for the Alias column, made on the first alias load, reused on every later
    ''' load and disposed with the form.
    ''' </summary>
    Private myAliasFont As Font = Nothing

    ''' <summary>
    ''' The cached header font is released here because it is created by this form and assigned to a
    ''' grid column, not owned by the grid.
    ''' </summary>
    Private Sub frmRangeAlias_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            If myAliasFont IsNot Nothing Then myAliasFont.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only wires the hover help; the data lists are loaded by FormStart, which the caller runs
    ''' after assigning mydad.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call ItterateControls(Me) '///// Call Auto help function
    End Sub  '/// LOAD THE FORM ITEMS
#Region "Setup Form Options"
    ''' <summary>
    ''' Column list handed to bsGlobe.InsertData for agRANGEALIASES. Its first two names are table
    ''' identifiers and the rest are the six data columns, so every value string built for it must
    ''' keep this exact order of eight items.
    ''' </summary>
    Private myFields As String = ""
    ''' <summary>
    ''' Set by PopAliasCusts and used by btnCopyAliases_Click as the query for the copy-target
    ''' picker.
    ''' </summary>
    Private myGlblSQL As String = ""

#End Region
    ''' <summary>
    ''' The field list is set before any list is loaded. Customer types are loaded before the owner
    ''' list, and the alias grid fills only once an owner row gains focus or a filter box changes.
    ''' </summary>
    Public Sub FormStart()

        myFields = "SYSRANGEALIASES,SYSRANGEALIASCUSTTYPES,iRANGEID,vRANGEALIAS,iUSERIDADD,dDATETIMEADD,iUSERIDMOD,dDATETIMEMOD"
        PopCustTypes()
        PopAliasCusts()

        ' The editor's key handler is attached here rather than in PopRangeAliases, so repeated
        ' alias reloads do not add it again.
        AddHandler myGridTxtBox.KeyDown, AddressOf myGridTxtBox_KeyDown


    End Sub
    ''' <summary>
    ''' One editor instance is reused as the Alias column editor on every reload; PopRangeAliases
    ''' forces it to upper case.
    ''' </summary>
    Private myGridTxtBox As New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Private bMoveNextLine As Boolean = True
    Public Sub myGridTxtBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

    End Sub

#Region "Populate Customer Types"
    ''' <summary>
    ''' Rebuilds the customer type grid while keeping the focused position. The row handle, not the
    ''' ID, is restored, so after a reorder the same position is refocused, which may be a different
    ''' type.
    ''' </summary>
    Private Sub PopCustTypes()
        Dim myDA As OleDb.OleDbDataAdapter
        Dim myDT As DataTable
        Dim myVal As Integer
        Dim mySQL As String = ""
        Try
            myVal = 0
            ' Handle 0 is the default, so the first row is focused when nothing was focused
            ' before.
            If gvCustTypes.FocusedRowHandle >= 0 Then myVal = gvCustTypes.FocusedRowHandle
            Dim CLEARTable As New DataTable("Clear")
            ' Binding an empty table first drops the old rows and columns before the new query's
            ' columns are bound.
            gcCustTypes.DataSource = CLEARTable

            mySQL = ""
            mySQL = "SELECT " & _
                "s3CUSTOMERTYPES.SYSID AS ID, " & _
                "s3CUSTOMERTYPES.DESCRIPTION AS [Customer Type], " & _
                "s3CUSTOMERTYPES.CODE AS Code "

            ' The division join adds no columns and, being an outer join, removes no customer
            ' types.
            mySQL = mySQL & "FROM " & _
                                "s3CUSTOMERTYPES LEFT OUTER JOIN " & _
                                "s3STAFFDIVISIONS ON s3CUSTOMERTYPES.DIVISIONID = s3STAFFDIVISIONS.SYSID "

            mySQL = mySQL & "ORDER BY s3CUSTOMERTYPES.DESCRIPTION"

            myDA = New OleDb.OleDbDataAdapter(mySQL, mydad.myOleConnection)
            myDT = New DataTable("CustTypes")
            myDA.Fill(myDT)
            gcCustTypes.DataSource = myDT
            ' ID is hidden but still read by btnAddNewCustType_Click through GetRowCellValue.
            gvCustTypes.Columns("ID").Visible = False
            gvCustTypes.Columns("Customer Type").Width = 200
            gvCustTypes.Columns("Code").Width = 60

            gvCustTypes.FocusedRowHandle = myVal
            '/// Disable the rest of the form if no items...
            If gvCustTypes.RowCount = 0 And gvCustAliases.RowCount = 0 Then
                SplitContainerControl1.Panel2.Enabled = False
            Else
                SplitContainerControl1.Panel2.Enabled = True
            End If

        Catch myError As System.Exception
            ' Any failure, including a renamed result column, ends here with one generic message
            ' and leaves the grid on whatever was bound last.
            bsGlobe.cMsgBoxOK("Ok", "Error Populating the Customer Types List.", "Error", False, False)
        End Try

    End Sub
#End Region
#Region "Populate Range Lists"
    ''' <summary>
    ''' Populates the ranges listing.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopRangesList()
        Dim myDA As OleDb.OleDbDataAdapter
        Dim CLEARTable As New DataTable("Clear")
        gcAliases.DataSource = CLEARTable
        Dim myDT As DataTable
        Dim mySQL As String = ""



        mySQL = "SELECT s3RANGES.SYSID AS ID, s3RANGES.rRANGENAME AS Range, s3RANGES.rAVAILABLE as Available, ISNULL(s3PRICEGROUPS.pPRICEGROUP, '0') AS PG, " & _
                     "  ISNULL(s3RANGECATTYPES.rCODE, '') AS [Cat Type] " & _
                     "FROM s3RANGES LEFT OUTER JOIN " & _
                     "s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID LEFT OUTER JOIN " & _
                     "s3PRICEGROUPS ON s3RANGES.rPRICEGROUP = s3PRICEGROUPS.SYSID " & _
                     "ORDER BY rRANGENAME ASC"

        gvAliases.Columns.Clear()
        myDA = New OleDb.OleDbDataAdapter(mySQL, mydad.myOleConnection)
        myDT = New DataTable("Ranges")
        myDA.Fill(myDT)
        gcAliases.DataSource = myDT
        gvAliases.Columns("ID").Visible = False
        gvAliases.Columns("Range").Width = 200
        gvAliases.Columns("Available").Width = 70
        gvAliases.Columns("PG").Visible = False
        gvAliases.Columns("Cat Type").Visible = False
    End Sub
#End Region
#Region "Add Customer Options"

    Private Sub txtCustName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustName.ButtonClick
        ' Blank or all-space text does not start a search.
        If Trim(txtCustName.Text) <> "" Then
            SearchCustNames()
        End If
    End Sub

    Private Sub txtCustName_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.EditValueChanged
        ' Any edit of the name resets the chosen customer to "0", which btnAddNewCust_Click treats
        ' as no customer, so a stale ID cannot be added under a changed name.
        lblCustID.Text = "0"
    End Sub

    Private Sub txtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(txtCustName.Text) <> "" Then
                SearchCustNames()
            End If
        End If
    End Sub
    Private Sub SearchCustNames()
        Dim mySQL As String = ""
        ' Single quotes are doubled so the term stays inside the SQL literal; O'Brien becomes
        ' O''Brien.
        Dim sSearch As String = Replace(txtCustName.Text, "'", "''")

        mySQL = "SELECT SYSID, NAME AS Name, CUSTOMERNO AS [Cust No], ACCOUNTNO AS [Acc No] FROM s3CUSTOMER "
        ' The same term is matched as a substring of name, customer number or account number, so
        ' typing 123 also finds names containing 123.
        mySQL = mySQL & "WHERE NAME LIKE '%" & sSearch & "%' OR "
        mySQL = mySQL & "CUSTOMERNO LIKE '%" & sSearch & "%' OR "
        mySQL = mySQL & "ACCOUNTNO LIKE '%" & sSearch & "%' "

        mySQL = mySQL & "ORDER BY NAME"

        ' The lookup writes its choice into txtCustName, which fires EditValueChanged and resets
        ' the label. The returned SYSID is assigned only after the call returns, so the label ends
        ' up holding the chosen ID.
        lblCustID.Text = CStr(bsGlobe.ShowLookupGrid(mydad, mySQL, txtCustName, "Name", "SYSID", True))

    End Sub

    Private Sub btnAddNewCustType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewCustType.Click
        ' Nothing happens without a focused customer type row.
        If gvCustTypes.FocusedRowHandle >= 0 Then
            ' CheckCustAdded stops a second owner row being made for the same customer type.
            If CheckCustAdded("iCUSTTYPEID", gvCustTypes.GetRowCellValue(gvCustTypes.FocusedRowHandle, "ID").ToString) = False Then
                AddNewCust(True, gvCustTypes.GetRowCellValue(gvCustTypes.FocusedRowHandle, "ID").ToString)
            Else
                bsGlobe.cMsgBoxOK("Ok", "The customer type has already been added. Please add to the current alias options for it.", "Information", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a condition such as iCUSTTYPEID=12 and reports True when bsGlobe.GetID returns a
    ''' non-zero owner ID for it.
    ''' </summary>
    Private Function CheckCustAdded(ByVal sField As String, ByVal sVal As String) As Boolean
        CheckCustAdded = False
        If bsGlobe.GetID("SYSRANGEALIASCUSTTYPES", "agRANGEALIASCUSTTYPES", sField & "=" & sVal, mydad) <> 0 Then
            CheckCustAdded = True
        End If

    End Function
    ''' <summary>
    ''' An owner row holds exactly one real ID and -1 in the other column. Type 12 gives (seed, -1,
    ''' 12), and customer 345 gives (seed, 345, -1).
    ''' </summary>
    Private Sub AddNewCust(ByVal bCustType As Boolean, ByVal sVal As String)
        Dim mySQL As String = ""
        Dim myCOMM As New OleDb.OleDbCommand
        Dim sCUSTTYPEID As String = ""
        Dim sCUSTID As String = ""
        ' The -1 matches no joined record as long as no customer or type has SYSID -1.
        ' PopAliasCusts then turns it into 0, and PopRangeAliases uses CUSTID 0 to tell a type
        ' owner from a customer owner.
        If bCustType = True Then
            sCUSTTYPEID = sVal
            sCUSTID = "-1"
        Else
            sCUSTTYPEID = "-1"
            sCUSTID = sVal
        End If


        mySQL = "INSERT INTO agRANGEALIASCUSTTYPES (SYSRANGEALIASCUSTTYPES,iCUSTID,iCUSTTYPEID) VALUES ("
        ' bsGlobe.GetNewSeed supplies the new primary key before the statement is run.
        mySQL = mySQL & bsGlobe.GetNewSeed(mydad).ToString & ","
        mySQL = mySQL & sCUSTID & ","
        mySQL = mySQL & sCUSTTYPEID & ")"

        myCOMM.Connection = mydad.myOleConnection
        myCOMM.CommandText = mySQL
        Try
            ' ExecuteScalar runs the INSERT and its result is ignored; the owner list is reloaded
            ' only when the insert did not throw.
            myCOMM.ExecuteScalar()
            Call PopAliasCusts()
        Catch myError As Exception
            bsGlobe.cMsgBoxOK("Ok", "Error adding the new customer type/customer.", "Error", False, False)

        End Try


    End Sub

    ''' <summary>
    ''' Binds the owner grid and also stores a second query for the copy picker. Both queries share
    ''' the same joins and ordering, so the picker lists owners in the same order as the grid.
    ''' </summary>
    Private Sub PopAliasCusts()
        Try
            Dim myDA As OleDb.OleDbDataAdapter
            Dim myDT As DataTable
            Dim CLEARTable As New DataTable("Clear")
            Dim myVal As Integer = 0
            If gvCustAliases.FocusedRowHandle >= 0 Then myVal = gvCustAliases.FocusedRowHandle
            gcCustAliases.DataSource = CLEARTable
            Dim mySQL As String = ""
            Dim mySQL_Glbl As String = ""
            ' The ISNULLs turn the -1 placeholders, which have no joined record, into 0 in the
            ' hidden CUSTID and CUSTTYPEID columns.
            mySQL = "SELECT " & _
                    "agRANGEALIASCUSTTYPES.SYSRANGEALIASCUSTTYPES AS ID, ISNULL(s3CUSTOMER.SYSID, 0) AS CUSTID, ISNULL(s3CUSTOMERTYPES.SYSID, 0) AS CUSTTYPEID, s3CUSTOMERTYPES.DESCRIPTION AS [Cust Type], "
            mySQL = mySQL & "s3CUSTOMER.NAME AS Name, s3CUSTOMER.CUSTOMERNO AS [Cust No], s3CUSTOMER.ACCOUNTNO AS [Acc No] "
            mySQL = mySQL & "FROM " & _
                            "agRANGEALIASCUSTTYPES LEFT OUTER JOIN " & _
                            "s3CUSTOMER ON agRANGEALIASCUSTTYPES.iCUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN " & _
                            "s3CUSTOMERTYPES ON agRANGEALIASCUSTTYPES.iCUSTTYPEID = s3CUSTOMERTYPES.SYSID "
            ' Type owners have no customer name and customer owners have no type description, so
            ' the sort groups each kind by its own name column.
            mySQL = mySQL & "ORDER BY s3CUSTOMERTYPES.DESCRIPTION, s3CUSTOMER.NAME"

            ' The picker version leaves out CUSTID and CUSTTYPEID, so the lookup shows only the ID
            ' and the readable columns.
            mySQL_Glbl = "SELECT " & _
                    "agRANGEALIASCUSTTYPES.SYSRANGEALIASCUSTTYPES AS ID, s3CUSTOMERTYPES.DESCRIPTION AS [Cust Type], "
            mySQL_Glbl = mySQL_Glbl & "s3CUSTOMER.NAME AS Name, s3CUSTOMER.CUSTOMERNO AS [Cust No], s3CUSTOMER.ACCOUNTNO AS [Acc No] "
            mySQL_Glbl = mySQL_Glbl & "FROM " & _
                            "agRANGEALIASCUSTTYPES LEFT OUTER JOIN " & _
                            "s3CUSTOMER ON agRANGEALIASCUSTTYPES.iCUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN " & _
                            "s3CUSTOMERTYPES ON agRANGEALIASCUSTTYPES.iCUSTTYPEID = s3CUSTOMERTYPES.SYSID "
            mySQL_Glbl = mySQL_Glbl & "ORDER BY s3CUSTOMERTYPES.DESCRIPTION, s3CUSTOMER.NAME"

            myGlblSQL = mySQL_Glbl

            myDA = New OleDb.OleDbDataAdapter(mySQL, mydad.myOleConnection)
            myDT = New DataTable("AliasCusts")
            myDA.Fill(myDT)
            gcCustAliases.DataSource = myDT
            gvCustAliases.Columns("ID").Visible = False
            gvCustAliases.Columns("CUSTID").Visible = False
            gvCustAliases.Columns("CUSTTYPEID").Visible = False
            gvCustAliases.Columns("Name").Width = 120
            ' Reapplying the remembered handle can raise FocusedRowChanged, which reloads the
            ' aliases for the row now focused.
            gvCustAliases.FocusedRowHandle = myVal
        Catch ex As Exception
            bsGlobe.cMsgBoxOK("Ok", "Error populating the customer types/customers.", "Error", False, False)
        End Try
    End Sub

    Private Sub chkboxShowAlias_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShowAlias.CheckedChanged
        Call PopRangeAliases()
    End Sub

    Private Sub btnRefreshCurrCusts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCurrCusts.Click
        Call PopAliasCusts()
    End Sub


    Private Sub btnDelAliasCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAliasCust.Click
        ' Both deletions use the focused owner's ID, and a cMsgBox result of 1 is taken as Yes.
        If gvCustAliases.FocusedRowHandle >= 0 Then
            If bsGlobe.cMsgBox("Yes", "No", "This will remove all the aliases setup for this customer type/customer. " & vbCrLf & "Are you sure you want to do this?", "Please confirm", False, False) = 1 Then
                Try
                    ' The owner's aliases are removed before the owner row itself. Both deletions
                    ' sit in one Try, so if the first throws the owner row is kept.
                    bsGlobe.DeleteData("agRANGEALIASES", "SYSRANGEALIASCUSTTYPES=" & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString, mydad)

                    '/// delete the link between customers and types.
                    bsGlobe.DeleteData("agRANGEALIASCUSTTYPES", "SYSRANGEALIASCUSTTYPES=" & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString, mydad)
                Catch myerror As Exception
                    bsGlobe.cMsgBoxOK("Ok", "Error removing the customer type/customer.", "Error", False, False)
                End Try
                ' The list is reloaded whether or not the deletion failed, so the grid matches the
                ' database.
                Call PopAliasCusts()
            End If
        End If
    End Sub

    Private Sub gcCustAliases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gcCustAliases.Click

    End Sub

    ''' <summary>
    ''' Each change of owner row rebuilds the alias grid for the new owner.
    ''' </summary>
    Private Sub gvCustAliases_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvCustAliases.FocusedRowChanged
        Call PopRangeAliases()

    End Sub

    ''' <summary>
    ''' Lists every range with the focused owner's alias, or a filtered subset. The alias, its ID
    ''' and the audit values are read through correlated subqueries keyed on range and owner, which
    ''' assumes at most one agRANGEALIASES row per range and owner.
    ''' </summary>
    Private Sub PopRangeAliases()
        If gvCustAliases.FocusedRowHandle >= 0 Then
            Try
                ' Raised before rebinding so the cell events fired by the reload are not taken as
                ' user edits.
                bPopItems = True
                Dim CLEARTable As New DataTable("Clear")
                gcAliases.DataSource = CLEARTable
                Dim myDA As OleDb.OleDbDataAdapter
                Dim myDT As DataTable
                Dim mySQL As String = ""
                Dim mySQLWHERE As String = ""
                Dim mySQLAND As String = ""
                Dim mySQLAND1_1 As String = ""
                Dim mySQLAND1_2 As String = ""
                Dim mySQLAND2_0 As String = ""
                Dim mySQLAND2_1 As String = ""

                Dim mySearchCustTemp As String
                '/// Add the search (if any) on the aliases
                If chkboxShowAlias.Checked = True Then
                    ' With "show alias" ticked, only ranges whose alias for this owner is not
                    ' empty are kept; a missing alias becomes '' through ISNULL and is dropped.
                    mySQLAND1_1 = " (ISNULL "
                    mySQLAND1_1 = mySQLAND1_1 & "((SELECT vRANGEALIAS "
                    mySQLAND1_1 = mySQLAND1_1 & "FROM agRANGEALIASES AS agRANGEALIASES_2 "
                    mySQLAND1_1 = mySQLAND1_1 & "WHERE (s3RANGES.SYSID = iRANGEID) AND (SYSRANGEALIASCUSTTYPES = " & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString & ")), '') <> '') "

                End If
                If chkboxAvail.Checked = True Then
                    ' rAVAILABLE is compared as the text 'True'.
                    mySQLAND2_0 = " (rAVAILABLE='True') "
                End If

                If chkboxAssigned.Checked = True Then
                    mySearchCustTemp = ""
                    ' CUSTID 0 means the owner row is a customer type, as set up by AddNewCust and
                    ' PopAliasCusts, so the filter uses the type ID; otherwise it uses the
                    ' customer ID.
                    If gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "CUSTID") = 0 Then
                        '/// filter on cust type id.
                        mySearchCustTemp = " AND (iCUSTTYPE= " & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "CUSTTYPEID").ToString & ") "
                    Else
                        '/// filter on cust id

                        mySearchCustTemp = " AND (iCUSTID= " & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "CUSTID").ToString & ") "
                    End If
                    mySQLAND2_1 = " ((SELECT iRANGEID "
                    mySQLAND2_1 = mySQLAND2_1 & "FROM agRANGECUSTTYPES "
                    ' A range with no matching agRANGECUSTTYPES row makes the subquery NULL, and
                    ' NULL <> 0 is not true, so that range is filtered out.
                    mySQLAND2_1 = mySQLAND2_1 & "WHERE (iRANGEID = s3RANGES.SYSID) " & mySearchCustTemp & " ) <> 0) "
                    ' The AND before the assigned-ranges clause is added only when an earlier
                    ' clause exists.
                    If mySQLAND1_1 <> "" Or mySQLAND2_0 <> "" Then mySQLAND = " AND "
                End If
                ' WHERE is added only when at least one filter box is ticked; with none ticked
                ' every range is listed.
                If (chkboxShowAlias.Checked = True) Or (chkboxAvail.Checked = True) Or (chkboxAssigned.Checked = True) Then
                    mySQLWHERE = " WHERE "

                End If
                ' This joiner is needed only between the alias and the availability clauses. With
                ' alias and assigned ticked, the result is WHERE alias AND assigned; with all
                ' three ticked it is WHERE alias AND available AND assigned.
                If (chkboxShowAlias.Checked = True) And (chkboxAvail.Checked = True) Then
                    mySQLAND1_2 = " AND "

                End If
                ' A range with no alias gets an Alias of '' and an ALIASID of 0, and that 0 later
                ' sends a first edit down the insert path of gvAliases_CellValueChanged.
                mySQL = "SELECT SYSID AS RANGEID, rRANGENAME AS Range, rAVAILABLE as Available, "
                mySQL = mySQL & "ISNULL((SELECT vRANGEALIAS "
                mySQL = mySQL & "FROM agRANGEALIASES "
                mySQL = mySQL & "WHERE (s3RANGES.SYSID = iRANGEID) AND (SYSRANGEALIASCUSTTYPES = " & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString & ")), '') AS Alias, "
                mySQL = mySQL & "ISNULL((SELECT SYSRANGEALIASES "
                mySQL = mySQL & "FROM agRANGEALIASES AS agRANGEALIASES_1 "
                mySQL = mySQL & "WHERE (s3RANGES.SYSID = iRANGEID) AND (SYSRANGEALIASCUSTTYPES = " & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString & ")), 0) AS ALIASID, "


                ' Staff names come from iUSERIDADD and iUSERIDMOD, and are '' when the range has
                ' no alias or no matching staff record.
                mySQL = mySQL & "ISNULL((SELECT s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS UserAdd "
                mySQL = mySQL & "FROM agRANGEALIASES AS agRANGEALIASES_2 LEFT OUTER JOIN "
                mySQL = mySQL & "s3STAFF ON agRANGEALIASES_2.iUSERIDADD = s3STAFF.USERid "
                mySQL = mySQL & "WHERE (s3RANGES.SYSID = agRANGEALIASES_2.iRANGEID) AND (agRANGEALIASES_2.SYSRANGEALIASCUSTTYPES = " & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString & ")), '') AS UserAdd, "
                mySQL = mySQL & "(SELECT dDATETIMEADD "
                mySQL = mySQL & "FROM agRANGEALIASES AS agRANGEALIASES_3 "
                mySQL = mySQL & "WHERE (s3RANGES.SYSID = iRANGEID) AND (SYSRANGEALIASCUSTTYPES = " & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString & ")) AS DateAdd, "


                mySQL = mySQL & "ISNULL((SELECT s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME AS UserMod "
                mySQL = mySQL & "FROM agRANGEALIASES AS agRANGEALIASES_2 LEFT OUTER JOIN "
                mySQL = mySQL & "s3STAFF AS s3STAFF_1 ON agRANGEALIASES_2.iUSERIDMOD = s3STAFF_1.USERid "
                mySQL = mySQL & "WHERE (s3RANGES.SYSID = agRANGEALIASES_2.iRANGEID) AND (agRANGEALIASES_2.SYSRANGEALIASCUSTTYPES = " & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString & ")), '') AS UserMod, "
                mySQL = mySQL & "(SELECT dDATETIMEMOD "
                mySQL = mySQL & "FROM agRANGEALIASES AS agRANGEALIASES_3 "
                mySQL = mySQL & "WHERE (s3RANGES.SYSID = iRANGEID) AND (SYSRANGEALIASCUSTTYPES = " & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString & ")) AS DateMod, "

                '/// Search results
                mySQL = mySQL & "'False' AS Problem "
                ' Every row starts with Problem 'False'; gvAliases_CellValueChanged flips it and
                ' gvAliases_RowCellStyle paints from it.
                mySQL = mySQL & "FROM s3RANGES " & mySQLWHERE & mySQLAND1_1 & mySQLAND1_2 & mySQLAND2_0 & mySQLAND & mySQLAND2_1
                mySQL = mySQL & " ORDER BY rRANGENAME"


                myDA = New OleDb.OleDbDataAdapter(mySQL, mydad.myOleConnection)
                myDT = New DataTable("Current")
                Dim i As Short = 0

                myDA.Fill(myDT)
                gcAliases.DataSource = myDT
                '/// add the fonts
                If myAliasFont Is Nothing Then myAliasFont = New Font( _
                            gcAliases.Font.Name, _
                            gcAliases.Font.Size, _
                            FontStyle.Bold)
                Dim LocFont As Font = myAliasFont
                gvAliases.Columns("Alias").AppearanceHeader.Font = LocFont


                ' RANGEID and ALIASID stay in the data, hidden, because the edit handler reads
                ' them to decide between insert and update.
                gvAliases.Columns("RANGEID").Visible = False
                gvAliases.Columns("ALIASID").Visible = False
                gvAliases.Columns("Problem").Visible = False
                gvAliases.Columns("Range").Width = 200
                gvAliases.Columns("Alias").Width = 200
                ' The editor upper-cases typed text, and the save code also upper-cases the value
                ' it writes.
                myGridTxtBox.CharacterCasing = CharacterCasing.Upper
                gvAliases.Columns("Alias").ColumnEdit = myGridTxtBox

                gvAliases.Columns("DateAdd").Width = 100
                gvAliases.Columns("DateAdd").DisplayFormat.FormatType = FormatType.DateTime
                ' This format only changes how the audit times are shown, not the stored values.
                gvAliases.Columns("DateAdd").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"
                gvAliases.Columns("DateMod").Width = 100
                gvAliases.Columns("DateMod").DisplayFormat.FormatType = FormatType.DateTime
                gvAliases.Columns("DateMod").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"


                ' Only the column named colAlias stays editable, which is the same name
                ' gvAliases_CellValueChanged tests, so the editable column and the saved column
                ' are the same one.
                For i = 0 To gvAliases.Columns.Count - 1
                    If Not gvAliases.Columns(i).Name = "colAlias" Then
                        gvAliases.Columns(i).OptionsColumn.AllowEdit = False
                    Else
                        gvAliases.Columns(i).OptionsColumn.AllowEdit = True
                    End If
                Next
                bPopItems = False
            Catch myError As Exception
                bsGlobe.cMsgBoxOK("Ok", "Error retrieving the alias details for the customer type/customer.", "Error", False, False)
            End Try
        Else
            ' With no owner focused, the alias grid is simply emptied.
            Dim CLEARTable As New DataTable("Clear")
            gcAliases.DataSource = CLEARTable

        End If
    End Sub

    ''' <summary>
    ''' Saves one Alias cell edit. ALIASID decides the path: a row with no stored alias is inserted,
    ''' and a stored one is updated, or deleted when blanked. Either path first checks that no other
    ''' range of this owner already uses the text.
    ''' </summary>
    Private Sub gvAliases_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvAliases.CellValueChanged
        Dim mySQL As String
        Dim myUA As String
        Dim i As String
        If bPopItems = False Then
            ' Edits are handled only for the alias column and only when no reload is under way.
            If e.Column.Name = "colAlias" Then
                '/// the alias.
                myUA = CStr(e.Value)
                ' A row listed without an alias carries ALIASID 0, which finds no record, so its
                ' first edit takes the insert branch.
                If CheckRangeAliasAdded(gvAliases.GetRowCellValue(e.RowHandle, "ALIASID").ToString) = False Then
                    '/// needs to be inserted.
                    If CheckRangeAliasExists(gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString, bsGlobe.CheckString(myUA), "") = False Then
                        ' Clearing a cell that was never saved writes nothing.
                        If Trim(myUA) <> "" Then
                            mySQL = ""
                            i = bsGlobe.GetNewSeed(mydad).ToString
                            ' The values follow myFields order. Seed 5001, owner 77, range 12 and
                            ' alias abc give 5001,77,12,'ABC', then the user ID and the current
                            ' time for the add columns, then the same pair for the modify columns.
                            mySQL = i & "," & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString & ","
                            mySQL = mySQL & gvAliases.GetRowCellValue(e.RowHandle, "RANGEID").ToString & ",'" & bsGlobe.CheckString(myUA.ToUpper) & "',"
                            mySQL = mySQL & mydad.UserId.ToString & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                            mySQL = mySQL & mydad.UserId.ToString & ",'"
                            mySQL = mySQL & Format(Now, "MM/dd/yyyy HH:mm") & "'"
                            Try
                                bsGlobe.InsertData("agRANGEALIASES", myFields, mySQL, mydad)
                                ' Clears any earlier duplicate mark so the cell goes back to
                                ' white.
                                gvAliases.SetRowCellValue(e.RowHandle, "Problem", "False")


                            Catch myerror As Exception
                                bsGlobe.cMsgBoxOK("Ok", "Error adding the alias.", "Error", False, False)
                            End Try
                            '/// set the id so we don't keep inserting (before re-popping the form with the new ID)
                            gvAliases.SetRowCellValue(e.RowHandle, "ALIASID", i)
                        End If
                    Else
                        bsGlobe.cMsgBoxOK("Ok", "This alias already exists for this customer type/customer. Please amend.", "Information", False, False)
                        ' The typed text stays in the grid but nothing is written, and the cell is
                        ' marked so gvAliases_RowCellStyle paints it orange-red.
                        gvAliases.SetRowCellValue(e.RowHandle, "Problem", "True")

                    End If
                Else
                    Try
                        ' The row's own ALIASID is excluded, so saving the same text again does
                        ' not count as a clash with itself.
                        If CheckRangeAliasExists(gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString, bsGlobe.CheckString(myUA), gvAliases.GetRowCellValue(e.RowHandle, "ALIASID").ToString) = False Then
                            ' Alias, modifying user and modify time are written by three separate
                            ' updates on the same ALIASID.
                            bsGlobe.UpdateData("agRANGEALIASES", "vRANGEALIAS", "'" & bsGlobe.CheckString(myUA.ToUpper) & "'", "SYSRANGEALIASES=" & gvAliases.GetRowCellValue(e.RowHandle, "ALIASID").ToString, mydad)

                            bsGlobe.UpdateData("agRANGEALIASES", "iUSERIDMOD", mydad.UserId.ToString, "SYSRANGEALIASES=" & gvAliases.GetRowCellValue(e.RowHandle, "ALIASID").ToString, mydad)
                            bsGlobe.UpdateData("agRANGEALIASES", "dDATETIMEMOD", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "SYSRANGEALIASES=" & gvAliases.GetRowCellValue(e.RowHandle, "ALIASID").ToString, mydad)
                            gvAliases.SetRowCellValue(e.RowHandle, "Problem", "False")
                        Else
                            bsGlobe.cMsgBoxOK("Ok", "This alias already exists for this customer type/customer. Please amend.", "Information", False, False)
                            gvAliases.SetRowCellValue(e.RowHandle, "Problem", "True")
                        End If
                        '/// if the value is empty, delete it from the database
                        If Trim(CStr(e.Value)) = "" Then
                            bsGlobe.DeleteData("agRANGEALIASES", "SYSRANGEALIASES=" & gvAliases.GetRowCellValue(e.RowHandle, "ALIASID").ToString, mydad)
                        End If
                    Catch myerror As Exception
                        bsGlobe.cMsgBoxOK("Ok", "Error updating the alias.", "Error", False, False)
                    End Try
                End If
            End If
        End If
    End Sub
    Private Function CheckRangeAliasExists(ByVal myID As String, ByVal sAlias As String, ByVal myLineID As String) As Boolean

        CheckRangeAliasExists = False

        Dim mySQL As String = ""
        Dim mySQLWhere As String = ""
        Dim myCOMM As New OleDb.OleDbCommand
        ' An empty line ID leaves out the self-exclusion, which is what an insert needs.
        If myLineID <> "" Then
            mySQLWhere = " AND SYSRANGEALIASES<>" & myLineID
        End If
        mySQL = "SELECT SYSRANGEALIASES FROM agRANGEALIASES WHERE SYSRANGEALIASCUSTTYPES=" & myID & " AND vRANGEALIAS='" & sAlias & "'" & mySQLWhere
        myCOMM.Connection = mydad.myOleConnection
        myCOMM.CommandText = mySQL
        Try
            ' A query failure is swallowed and leaves the result False, so the caller goes on as
            ' if there were no clash.
            If bsGlobe.FixNullInt(myCOMM.ExecuteScalar) <> 0 Then
                CheckRangeAliasExists = True
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Reports True only when an alias row with this ID exists, so an ALIASID of 0 gives False.
    ''' </summary>
    Private Function CheckRangeAliasAdded(ByVal myID As String) As Boolean

        CheckRangeAliasAdded = False

        Dim mySQL As String = ""
        Dim myCOMM As New OleDb.OleDbCommand
        mySQL = "SELECT SYSRANGEALIASES FROM agRANGEALIASES WHERE SYSRANGEALIASES=" & myID
        myCOMM.Connection = mydad.myOleConnection
        myCOMM.CommandText = mySQL
        Try
            If bsGlobe.FixNullInt(myCOMM.ExecuteScalar) <> 0 Then
                CheckRangeAliasAdded = True
            End If

        Catch ex As Exception

        End Try

    End Function
    Private Sub gvAliases_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvAliases.CellValueChanging

    End Sub

    Private Sub gvAliases_CustomRowCellEdit(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles gvAliases.CustomRowCellEdit

    End Sub

    Private Sub gvAliases_CustomRowCellEditForEditing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles gvAliases.CustomRowCellEditForEditing

    End Sub

    Private Sub gvAliases_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gvAliases.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter moves focus to the next row so aliases can be typed down the list; any
                ' exception from moving, such as past the last row, is ignored.
                gvAliases.FocusedRowHandle = gvAliases.FocusedRowHandle + 1
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnAddNewCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewCust.Click
        ' "0" is the no-customer value kept by txtCustName_EditValueChanged, so the button does
        ' nothing until a lookup has chosen a customer.
        If lblCustID.Text <> "0" Then
            If CheckCustAdded("iCUSTID", lblCustID.Text) = False Then
                AddNewCust(False, lblCustID.Text)
            Else
                bsGlobe.cMsgBoxOK("Ok", "The customer has already been added. Please add to the current alias options for it.", "Information", False, False)
            End If
        End If


    End Sub

    Private Sub gvAliases_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gvAliases.KeyPress
        Beep()
    End Sub

    Private Sub btnRemoveAllAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAllAlias.Click
        ' Clears every alias of the focused owner; the owner row itself is kept.
        If gvCustAliases.FocusedRowHandle >= 0 Then
            If bsGlobe.cMsgBox("Yes", "No", "Are you sure you want to remove all the aliases?", "Please Confirm", False, False) = 1 Then
                Try
                    bsGlobe.DeleteData("agRANGEALIASES", "SYSRANGEALIASCUSTTYPES=" & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString, mydad)
                Catch myerror As Exception
                    bsGlobe.cMsgBoxOK("Ok", "Error removing the aliases.", "Error", False, False)
                End Try
                ' The grid is reloaded even when the deletion failed, so it shows what the
                ' database holds.
                Call PopRangeAliases()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the focused owner's aliases onto another owner chosen in a lookup. The target's
    ''' aliases are replaced, not merged, and each copy gets a new ID plus the current user and time
    ''' as both add and modify values.
    ''' </summary>
    Private Sub btnCopyAliases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyAliases.Click
        If gvCustAliases.FocusedRowHandle >= 0 Then
            Dim LookupID As Long = 0
            Dim llabel As New DevExpress.XtraEditors.LabelControl
            ' The throwaway label only receives the lookup's display value; the returned ID is
            ' what is used, and 0 means nothing was chosen.
            LookupID = bsGlobe.ShowLookupGrid(mydad, myGlblSQL, llabel, "ID", "ID", True)
            If LookupID <> 0 Then

                ' Copying onto the same owner would delete the source aliases before they are
                ' read, so that case is refused.
                If gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID") <> LookupID Then
                    If bsGlobe.cMsgBox("Yes", "No", "This will remove any aliases for the customer type/customer you have chosen and add these aliases." & vbCrLf & _
                                       "Are you sure you want to do this?", "Please Confirm", False, False) _
                                    = 1 Then
                        Cursor.Current = Cursors.WaitCursor

                        ' The target's aliases are removed first, so each range ends up with one
                        ' alias for that owner.
                        bsGlobe.DeleteData("agRANGEALIASES", "SYSRANGEALIASCUSTTYPES=" & LookupID.ToString, mydad)

                        Dim mySQL_Run As String = ""
                        Dim myRS As New ADODB.Recordset
                        Dim bAddError As Boolean = False
                        mySQL_Run = "SELECT * FROM agRANGEALIASES WHERE SYSRANGEALIASCUSTTYPES=" & gvCustAliases.GetRowCellValue(gvCustAliases.FocusedRowHandle, "ID").ToString
                        ' A keyset cursor is opened so RecordCount returns a real count for the
                        ' check below.
                        myRS.Open(mySQL_Run, mydad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                        If myRS.RecordCount > 0 Then

                            myRS.MoveFirst()
                            While Not myRS.EOF
                                Dim myNEWSQL As String = ""
                                Dim myID As String = bsGlobe.GetNewSeed(mydad).ToString
                                myNEWSQL = myID & "," & LookupID.ToString & ","
                                myNEWSQL = myNEWSQL & myRS.Fields("iRANGEID").Value.ToString & ",'" & bsGlobe.CheckString(CStr(myRS.Fields("vRANGEALIAS").Value)) & "',"
                                myNEWSQL = myNEWSQL & mydad.UserId.ToString & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                                myNEWSQL = myNEWSQL & mydad.UserId.ToString & ",'"
                                myNEWSQL = myNEWSQL & Format(Now, "MM/dd/yyyy HH:mm") & "'"
                                Try
                                    ' A failed insert only raises the flag and the loop goes on,
                                    ' so one bad row does not stop the rest of the copy.
                                    bsGlobe.InsertData("agRANGEALIASES", myFields, myNEWSQL, mydad)
                                Catch myerror As Exception
                                    bAddError = True
                                End Try
                                myRS.MoveNext()
                            End While
                        End If
                        myRS.Close()

                        Cursor.Current = Cursors.WaitCursor
                        ' The reload shows the source owner, which stays focused; the copied
                        ' aliases are seen by focusing the target.
                        Call PopRangeAliases()
                        If bAddError = True Then
                            bsGlobe.cMsgBoxOK("Ok", "1 or more errors occurred on copying the aliases. Please check the information copied.", "Information", False, False)
                        End If
                    End If
                Else
                    bsGlobe.cMsgBoxOK("Ok", "Cannot copy the aliases to the same customer type/customer.", "Information", False, False)
                End If
            End If
            ' The label is created only to take the lookup's text and is disposed on every path
            ' through the focused-row branch.
            llabel.Dispose()
        End If
    End Sub

    Private Sub btnCopyItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyItems.Click
        Cursor.Current = Cursors.WaitCursor
        '/// selection is glitchy... need to toogle when copying it to the clipboard or it screws up the selection on the form...
        gvAliases.SelectAll()
        '/// copy whats selected...
        Try
            ' Copies the whole alias grid, hidden-column rules included, as the grid view exports
            ' it.
            gvAliases.CopyToClipboard()

        Catch myError As Exception
            bsGlobe.cMsgBoxOK("Ok", "Error copying the items to the clipboard.", "Error", False, False)
        End Try
        gvAliases.OptionsSelection.MultiSelect = False
        gvAliases.OptionsSelection.MultiSelect = True
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub gvAliases_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles gvAliases.RowCellStyle
        '/// VERY IMPORTANT!!!! DEVEXPRESS MISSES PAINT METHOD FOR SOME UNFATHOMABLE REASON!!

        Try
            If e.Column.FieldName = "Alias" Then
                ' Problem holds the text "True" or "False", set by gvAliases_CellValueChanged, and
                ' only "True" paints the alias cell orange-red with white text.
                If gvAliases.GetRowCellValue(e.RowHandle, "Problem") = "True" Then
                    e.Appearance.BackColor = Color.OrangeRed
                    e.Appearance.ForeColor = Color.White
                Else
                    ' Every other alias cell is painted back to white and black, so a corrected
                    ' duplicate loses its highlight on the next repaint.
                    e.Appearance.BackColor = Color.White
                    e.Appearance.ForeColor = Color.Black
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub chkboxAvail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAvail.CheckedChanged
        ' Each filter box rebuilds the alias query at once with the new combination of WHERE
        ' clauses.
        Call PopRangeAliases()
    End Sub

    Private Sub chkboxAssigned_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAssigned.CheckedChanged
        Call PopRangeAliases()
    End Sub
#End Region
End Class
