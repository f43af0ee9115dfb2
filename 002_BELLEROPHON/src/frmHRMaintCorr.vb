' Maintains the HR correspondence tree and the letter library, using OLE DB commands and adapters
' on myDad.myOleConnection plus ADODB recordsets on myDad.myConnection. The tree is a three-level
' master-detail grid: one "All" root, the divisions under it, and the departments under each
' division. Each tree node can be given up to two special-dates staff and two attendance staff.
' LoadForm seeds the tree once, when the table is empty, and then fills the event, staff, letter
' and group grids. Grid focus and click handlers record the selected node, column and nesting
' level in shared fields, which the assign, remove and reload code reads later.
Imports ADODB

Public Class frmHRMaintCorr
#Region "Declarations"
    ' ******************************************************************************************
    ' Declare The Local Variables
    ' ******************************************************************************************

    Dim mySQLString As String
    ''' <summary>
    ''' One command object is reused for every scalar and non-query call on the form, so each use
    ''' sets CommandText and Connection again just before it runs.
    ''' </summary>
    Dim myExec As New OleDb.OleDbCommand
    ''' <summary>
    ''' Loop counter shared across methods, so a method looping on it must not call another method
    ''' that also loops on it mid-loop.
    ''' </summary>
    Dim iAloop As Integer
    ' Declare The Public Variables
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Holds the three event tables and the two relations between them; PopEventGrid tears it down
    ''' and rebuilds it on every reload.
    ''' </summary>
    Dim myEventSet As New DataSet()
    ''' <summary>
    ''' Despite its name, this receives the rows whose sCHILDTYPE is 'Department', which are the
    ''' division nodes and the detail table named "Divisions".
    ''' </summary>
    Dim myDivisionDatatable As New DataTable("Divisions")
    ''' <summary>
    ''' Receives the rows whose sCHILDTYPE is 'Division'. This is the master level of the event grid
    ''' and, after seeding, holds the single 'All' root.
    ''' </summary>
    Dim myAllDatatable As New DataTable("All")
    Dim myDeptDatatable As New DataTable("Departments")
    ''' <summary>
    ''' Key of the last tree node focused at any grid level; the assign and remove buttons update
    ''' this row.
    ''' </summary>
    Dim myEventID As Long
    ''' <summary>
    ''' Caption of the last focused event column. The assign and remove buttons accept only the four
    ''' staff captions, so the captions set in PopEventGrid and MasterRowExpanded must stay exactly
    ''' as written.
    ''' </summary>
    Dim myEventColumn As String
    ''' <summary>
    ''' Row handle of the division focused inside the division detail view, or -1 when no
    ''' department-level reopen is wanted.
    ''' </summary>
    Dim myDivHandle As Integer = -1
    ''' <summary>
    ''' Set when the user last clicked inside a detail level, so a reload re-expands the tree down
    ''' to that level.
    ''' </summary>
    Dim blnDivisionLevel As Boolean = False
    Dim blnEventsLoading As Boolean = False
    ''' <summary>
    ''' Bound to the letter grid and reused across reloads, so it is cleared before each fill.
    ''' </summary>
    Dim myLetterTable As New DataTable("Letters")
    Dim myGroupTable As New DataTable("Groups")
    Dim myExecstring As String

#End Region

#Region "PopEventGrid"
    ' ******************************************************************************************
    ' Routine:  PopEventGrid
    ' 
    ' Description: This Routine Will Populate The Grid With The Events
    ' 
    ' ******************************************************************************************
    Private Sub PopEventGrid()
        ' The three tables are reused across calls. Fill appends rows, so they are emptied first;
        ' otherwise every reload would duplicate the tree.
        blnEventsLoading = True
        Try
            ' Details are collapsed first because their detail views are bound to relations that
            ' are about to be removed.
            gridviewEvents.CollapseAllDetails()

            ' Skipped on the first call, when the set is still empty. After that, rows,
            ' constraints and relations are dropped before the tables, because a table still tied
            ' to a relation or a foreign-key constraint cannot be removed from a DataSet.
            If myEventSet.Tables.Count > 0 Then
                myEventSet.Tables("Departments").Clear()
                myEventSet.Tables("Divisions").Clear()
                myEventSet.Tables("All").Clear()

                For iAloop = 0 To myEventSet.Tables.Count - 1
                    myEventSet.Tables(iAloop).Constraints.Clear()
                Next
                myEventSet.Relations.Clear()
                myEventSet.Tables.Clear()
                myEventSet.Clear()

            End If


            ' ******************************************************************************************
            ' SQL To Select All Of The Divisions
            ' ******************************************************************************************
            mySQLString = "SELECT agHRCORRESPONDENCE.SYSHRCORRESPONDENCE, agHRCORRESPONDENCE.sCHILDTYPE, " & _
               "agHRCORRESPONDENCE.iPARENT, agHRCORRESPONDENCE.sAREA, agHRCORRESPONDENCE.iATTENDANCE, " & _
               "agHRCORRESPONDENCE.iSPECIALDATES, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS DATENAME, " & _
               "s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME AS ATTENDNAME, agHRCORRESPONDENCE.iSPECIALDATES2, " & _
               "agHRCORRESPONDENCE.iATTENDANCE2, s3STAFF_2.FORENAME + ' ' + s3STAFF_2.SURNAME AS DATENAME2, " & _
               "s3STAFF_3.FORENAME + ' ' + s3STAFF_3.SURNAME AS ATTENDNAME2 FROM s3STAFF RIGHT OUTER JOIN " & _
               "s3STAFF AS s3STAFF_1 RIGHT OUTER JOIN agHRCORRESPONDENCE ON s3STAFF_1.USERid = " & _
               "agHRCORRESPONDENCE.iATTENDANCE ON s3STAFF.USERid = agHRCORRESPONDENCE.iSPECIALDATES LEFT OUTER JOIN s3STAFF" & _
               " AS s3STAFF_3 ON agHRCORRESPONDENCE.iATTENDANCE2 = s3STAFF_3.USERid LEFT OUTER JOIN s3STAFF AS s3STAFF_2 " & _
               "ON agHRCORRESPONDENCE.iSPECIALDATES2 = s3STAFF_2.USERid WHERE agHRCORRESPONDENCE.sCHILDTYPE = 'Division' " & _
               "ORDER BY agHRCORRESPONDENCE.sAREA"
            ' The Following Will Add A Datatable To The Dataset
            Dim myAllOleDataAdapter As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            ' Top level: each node typed 'Division', with up to four staff names joined from
            ' s3STAFF. Outer joins keep nodes that have no staff assigned, leaving those names
            ' null.
            myAllOleDataAdapter.Fill(myAllDatatable)
            myEventSet.Tables.Add(myAllDatatable)

            ' *****************************************************************************************
            ' SQL String To Select All Of The Departments
            myDivisionDatatable.Clear()
            mySQLString = "SELECT agHRCORRESPONDENCE.SYSHRCORRESPONDENCE, agHRCORRESPONDENCE.sCHILDTYPE, " & _
               "agHRCORRESPONDENCE.iPARENT, agHRCORRESPONDENCE.sAREA, agHRCORRESPONDENCE.iATTENDANCE, " & _
               "agHRCORRESPONDENCE.iSPECIALDATES, s3STAFF_2.FORENAME + ' ' + s3STAFF_2.SURNAME AS DATENAME, " & _
               "s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME AS ATTENDNAME, agHRCORRESPONDENCE.iATTENDANCE2, " & _
               "agHRCORRESPONDENCE.iSPECIALDATES2, s3STAFF_3.FORENAME + ' ' + s3STAFF_3.SURNAME AS DATENAME2, " & _
               "s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS ATTENDNAME2 " & _
               "FROM s3STAFF AS s3STAFF_3 RIGHT OUTER JOIN s3STAFF RIGHT OUTER JOIN agHRCORRESPONDENCE " & _
               "ON s3STAFF.USERid = agHRCORRESPONDENCE.iATTENDANCE2 ON s3STAFF_3.USERid = agHRCORRESPONDENCE.iSPECIALDATES2 " & _
               "LEFT OUTER JOIN s3STAFF AS s3STAFF_2 ON agHRCORRESPONDENCE.iSPECIALDATES = s3STAFF_2.USERid " & _
               "LEFT OUTER JOIN s3STAFF AS s3STAFF_1 ON agHRCORRESPONDENCE.iATTENDANCE = s3STAFF_1.USERid " & _
               "WHERE agHRCORRESPONDENCE.sCHILDTYPE = 'Department' " & _
               "ORDER BY agHRCORRESPONDENCE.sAREA"
            ' The Following Will Add A Datatable To The Dataset
            Dim myDivisionOleDataAdapter As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            ' Relations.Add also builds a unique constraint on the parent key and a foreign key on
            ' iPARENT. A division row whose iPARENT matches no top-level key makes the add throw,
            ' which lands in the Catch below.
            myDivisionOleDataAdapter.Fill(myDivisionDatatable)
            myEventSet.Tables.Add(myDivisionDatatable)
            ' Link Up The Datatables With Relations
            myEventSet.Relations.Add("Division Relation", myEventSet.Tables("All").Columns("SYSHRCORRESPONDENCE"), _
               myEventSet.Tables("Divisions").Columns("iPARENT"))

            ' Third level: nodes with no sCHILDTYPE, which is how PopSQLFields stores departments,
            ' each parented to a division node.
            Dim myExecStr As String = "SELECT agHRCORRESPONDENCE.SYSHRCORRESPONDENCE, agHRCORRESPONDENCE.sCHILDTYPE, " & _
               "agHRCORRESPONDENCE.iPARENT, agHRCORRESPONDENCE.sAREA, agHRCORRESPONDENCE.iATTENDANCE, " & _
               "agHRCORRESPONDENCE.iSPECIALDATES, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS DATENAME, " & _
               "s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME AS ATTENDNAME, agHRCORRESPONDENCE.iATTENDANCE2, " & _
               "agHRCORRESPONDENCE.iSPECIALDATES2, s3STAFF_2.FORENAME + ' ' + " & _
               "s3STAFF_2.SURNAME AS DATENAME2, s3STAFF_3.FORENAME + ' ' + s3STAFF_3.SURNAME AS ATTENDNAME2 " & _
               "FROM s3STAFF AS s3STAFF_2 RIGHT OUTER JOIN s3STAFF AS s3STAFF_3 RIGHT OUTER JOIN agHRCORRESPONDENCE " & _
               "ON s3STAFF_3.USERid = agHRCORRESPONDENCE.iATTENDANCE2 ON s3STAFF_2.USERid = " & _
               "agHRCORRESPONDENCE.iSPECIALDATES2 LEFT OUTER JOIN s3STAFF AS s3STAFF_1 ON " & _
               "agHRCORRESPONDENCE.iATTENDANCE = s3STAFF_1.USERid LEFT OUTER JOIN s3STAFF ON " & _
               "agHRCORRESPONDENCE.iSPECIALDATES = s3STAFF.USERid WHERE(agHRCORRESPONDENCE.sCHILDTYPE Is NULL) " & _
                "ORDER BY agHRCORRESPONDENCE.sAREA"

            Dim myDepOleDataAdapter As New OleDb.OleDbDataAdapter
            Dim myOleCommand As New OleDb.OleDbCommand(myExecStr, myDad.myOleConnection)
            myDepOleDataAdapter.SelectCommand = myOleCommand
            ' The "Departments" table is created fresh on each call, unlike the two field tables,
            ' because Tables.Clear above removed it.
            myEventSet.Tables.Add("Departments")
            myDepOleDataAdapter.Fill(myEventSet.Tables("Departments"))
            ' Links each department to its division. With both relations in place, the grid shows
            ' All > division > department as nested detail views.
            myEventSet.Relations.Add("Department Relation", myEventSet.Tables("Divisions").Columns("SYSHRCORRESPONDENCE"), _
             myEventSet.Tables("Departments").Columns("iPARENT"))

            ' Set The Datasource Of The Master Grid
            gridEvents.DataSource = myAllDatatable

            ' The captions double as keys: bttnAssign and bttnRemove match myEventColumn against
            ' these exact strings.
            gridviewEvents.Columns("ATTENDNAME").Caption = "Attendance 1"
            gridviewEvents.Columns("DATENAME").Caption = "Special Dates 1"
            gridviewEvents.Columns("ATTENDNAME2").Caption = "Attendance 2"
            gridviewEvents.Columns("DATENAME2").Caption = "Special Dates 2"
            gridviewEvents.Columns("sAREA").Caption = "Division"
            ' Id and link columns are hidden but stay in the rows, where FocusedRowChanged and the
            ' staff join still read them.
            gridviewEvents.Columns("iATTENDANCE").Visible = False
            gridviewEvents.Columns("iSPECIALDATES").Visible = False
            gridviewEvents.Columns("iATTENDANCE2").Visible = False
            gridviewEvents.Columns("iSPECIALDATES2").Visible = False
            gridviewEvents.Columns("sCHILDTYPE").Visible = False
            gridviewEvents.Columns("iPARENT").Visible = False
            gridviewEvents.Columns("SYSHRCORRESPONDENCE").Visible = False

        Catch ex As Exception
            ' Any failure in the reload, whether SQL, a constraint or a missing column, ends here,
            ' and the grid is left with whatever was bound before the failing step.
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Populating The Events Grid", "Error", False, False)
        End Try
        blnEventsLoading = False
        ' After a reload started from a detail level, row 0 (the 'All' root in seeded data) is
        ' reopened. MasterRowExpanded then opens the remembered division when myDivHandle is 0 or
        ' more.
        If blnDivisionLevel = True Then
            gridviewEvents.ExpandMasterRow(0, "Division Relation")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' myDad's connections must already be open, since OleDbCommand.ExecuteScalar fails on a closed
    ''' connection. ExecuteScalar returns Nothing only when the SELECT yields no row, so the tree is
    ''' seeded just once, on an empty table.
    ''' </summary>
    Public Sub LoadForm()
        ' ******************************************************************************************
        ' Is There Any Records In The Table Yet
        myExecstring = "SELECT TOP 1 SYSHRCORRESPONDENCE FROM agHRCORRESPONDENCE"
        myExec.CommandText = myExecstring
        myExec.Connection = myDad.myOleConnection
        If myExec.ExecuteScalar() Is Nothing Then
            PopSQLFields()
        End If

        ' Seeding runs first so that the very first load already shows the new tree.
        PopEventGrid()
        PopStaffGrid()
        PopLetterGrid()
        PopGroups()

    End Sub

    ''' <summary>
    ''' Reloads the group list into the reused group table.
    ''' </summary>
    Private Sub PopGroups()

        mySQLString = "SELECT SYSHRCORRGROUPS, sGROUP FROM agHRCORRGROUPS"
        Dim myGroupAdapter As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
        myGroupTable.Clear()
        myGroupAdapter.Fill(myGroupTable)
        gridGroups.DataSource = myGroupTable

        ' Columns exist only once the grid has built them from the bound table, so the hide is
        ' guarded.
        If gridviewGroups.Columns.Count > 0 Then
            gridviewGroups.Columns("SYSHRCORRGROUPS").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Records how deep the clicked view sits in the tree. The detail views get this handler
    ''' through MasterRowExpanded, so clicks at every level arrive here.
    ''' </summary>
    Private Sub gridviewEvents_Click(ByVal sender As Object, _
   ByVal e As System.EventArgs) Handles gridviewEvents.Click

        Dim myView As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim divisionView As DevExpress.XtraGrid.Views.Grid.GridView

        Select Case myView.LevelName
            ' Clicking a department view stores the focused row of its parent division view. For
            ' example, a click under the third division stores handle 2, so a reload reopens that
            ' division's departments.
            Case "Department Relation"
                divisionView = CType(myView.ParentView, DevExpress.XtraGrid.Views.Grid.GridView)
                blnDivisionLevel = True
                myDivHandle = divisionView.FocusedRowHandle
            ' At division level only the root's division list has to be reopened, so no division
            ' handle is kept.
            Case "Division Relation"
                blnDivisionLevel = True
                myDivHandle = -1
            Case Else
                blnDivisionLevel = False
                myDivHandle = -1
        End Select


    End Sub

    ''' <summary>
    ''' Attached to the master and to every detail view, so the caption comes from whichever level
    ''' was used last.
    ''' </summary>
    Private Sub gridviewEvents_FocusedColumnChanged(ByVal sender As Object, _
     ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gridviewEvents.FocusedColumnChanged

        Dim myView As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        myEventColumn = myView.FocusedColumn.Caption

    End Sub


    ''' <summary>
    ''' Also attached to every detail view, so myEventID follows the focused node at any depth.
    ''' </summary>
    Private Sub gridviewEvents_FocusedRowChanged(ByVal sender As Object, _
                                             ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewEvents.FocusedRowChanged

        Dim myView As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        ' Negative handles belong to group rows or other non-data rows, which have no DataRow to
        ' read a key from.
        If myView.Columns.Count > 0 And myView.FocusedRowHandle >= 0 Then
            myEventID = myView.GetDataRow(myView.FocusedRowHandle).Item("SYSHRCORRESPONDENCE")
        End If


    End Sub

    ''' <summary>
    ''' Builds the initial tree. It inserts one 'All' root typed 'Division', then one node typed
    ''' 'Department' for each distinct staff division, then under every such node one untyped node
    ''' for every row in s3STAFFDEPARTMENTS.
    ''' </summary>
    Private Sub PopSQLFields()

        Dim mySQLRecordsetDivs As New Recordset
        Dim myExecString As String

        mySQLString = "SELECT DISTINCT DIVISION FROM s3STAFF"
        ' A keyset cursor is opened because the plain forward-only ADO cursor reports RecordCount
        ' as -1, and the checks below rely on a real count.
        mySQLRecordsetDivs.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        ' s3GBCode.GetNewSeed supplies the key for each inserted row. The root's key is kept,
        ' because every division row names it as iPARENT.
        Dim intNewRecordA As Long = s3GBCode.GetNewSeed(myDad)
        myExecString = "INSERT INTO agHRCORRESPONDENCE (SYSHRCORRESPONDENCE, sAREA, iPARENT, sCHILDTYPE) VALUES (" + CStr(intNewRecordA) + ",'All',0,'Division')"
        myExec.CommandText = myExecString
        myExec.Connection = myDad.myOleConnection
        myExec.ExecuteNonQuery()

        ' Each distinct division becomes a child of the root. The name goes in as a parameter, and
        ' & "" turns a null division into an empty string.
        mySQLRecordsetDivs.MoveFirst()
        Do While Not mySQLRecordsetDivs.EOF

            Dim intNewRecordB As Long = s3GBCode.GetNewSeed(myDad)
            myExecString = "INSERT INTO agHRCORRESPONDENCE (SYSHRCORRESPONDENCE, sAREA, iPARENT, sCHILDTYPE) VALUES (" + CStr(intNewRecordB) + ",?," + CStr(intNewRecordA) + ",'Department')"
            Dim myDivInsert As New OleDb.OleDbCommand(myExecString, myDad.myOleConnection)
            myDivInsert.Parameters.AddWithValue("?", mySQLRecordsetDivs.Fields("DIVISION").Value & "")
            myDivInsert.ExecuteNonQuery()

            mySQLRecordsetDivs.MoveNext()
        Loop

        mySQLRecordsetDivs.Close()

        ' The recordset is closed and reopened on the freshly inserted division nodes so that
        ' their new keys can serve as department parents.
        mySQLString = "SELECT SYSHRCORRESPONDENCE FROM agHRCORRESPONDENCE WHERE sCHILDTYPE = 'Department'"
        mySQLRecordsetDivs.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        ' Every division gets the full department list. For example, 3 divisions and 4 departments
        ' give 1 + 3 + 12 = 16 rows in total.
        If mySQLRecordsetDivs.RecordCount > 0 Then
            mySQLRecordsetDivs.MoveFirst()
            Do While Not mySQLRecordsetDivs.EOF
                ' The department list is reopened for each division, because the inner loop walks
                ' it to EOF.
                Dim myStaffSet As New Recordset
                Dim myStaffString As String = "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS"
                myStaffSet.Open(myStaffString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                If myStaffSet.RecordCount > 0 Then
                    myStaffSet.MoveFirst()
                    Do While Not myStaffSet.EOF
                        Dim intNewRecordC As Long = s3GBCode.GetNewSeed(myDad)
                        ' sCHILDTYPE is left out here. PopEventGrid picks these rows out by
                        ' sCHILDTYPE IS NULL, so departments depend on it staying unset.
                        myExecString = "INSERT INTO agHRCORRESPONDENCE (SYSHRCORRESPONDENCE,sAREA,iPARENT) VALUES (" + CStr(intNewRecordC) + ",?," + CType(mySQLRecordsetDivs.Fields("SYSHRCORRESPONDENCE").Value, Object).ToString + ")"
                        Dim myDeptInsert As New OleDb.OleDbCommand(myExecString, myDad.myOleConnection)
                        myDeptInsert.Parameters.AddWithValue("?", myStaffSet.Fields("DEPARTMENT").Value & "")
                        myDeptInsert.ExecuteNonQuery()
                        myStaffSet.MoveNext()
                    Loop
                End If
                ' Closing the inner recordset before moving on releases it, because a new one is
                ' opened for the next division.
                myStaffSet.Close()
                mySQLRecordsetDivs.MoveNext()
            Loop
        End If

        mySQLRecordsetDivs.Close()

    End Sub

    ''' <summary>
    ''' Runs for the master grid and, through the handler it attaches, for each detail view as it
    ''' expands. Index 0 is the only relation below each level, so GetDetailView(e.RowHandle, 0)
    ''' gets the new view, which is then given the master's captions and hidden columns. sender is
    ''' late-bound here.
    ''' </summary>
    Private Sub gridviewEvents_MasterRowExpanded1(ByVal sender As Object, _
            ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs) Handles gridviewEvents.MasterRowExpanded
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = sender.GetDetailView(e.RowHandle, 0)
        view.Columns("SYSHRCORRESPONDENCE").Visible = False
        view.Columns("iPARENT").Visible = False
        view.Columns("sCHILDTYPE").Visible = False
        view.Columns("iSPECIALDATES").Visible = False
        view.Columns("iATTENDANCE").Visible = False
        view.Columns("DATENAME").Caption = "Special Dates 1"
        view.Columns("ATTENDNAME").Caption = "Attendance 1"
        view.Columns("DATENAME2").Caption = "Special Dates 2"
        view.Columns("ATTENDNAME2").Caption = "Attendance 2"
        view.Columns("iSPECIALDATES2").Visible = False
        view.Columns("iATTENDANCE2").Visible = False

        ' sAREA holds a division name at the second level and a department name at the third, so
        ' its caption follows the level.
        Select Case view.LevelName
            Case "Division Relation"
                view.Columns("sAREA").Caption = "Division"
            Case "Department Relation"
                view.Columns("sAREA").Caption = "Department"
        End Select
        ' Always Put A Handler In To Trap The Row Change In The Detail
        ' Grid So The Edit Can Be Performed Correctly
        AddHandler view.MasterRowExpanded, _
          New DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventHandler(AddressOf Me.gridviewEvents_MasterRowExpanded1)
        ' A detail view is a fresh clone, so the master's handlers are attached again. This lets
        ' focus, clicks and further expansion inside the detail feed the shared fields.
        AddHandler view.FocusedColumnChanged, _
          New DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventHandler(AddressOf Me.gridviewEvents_FocusedColumnChanged)
        AddHandler view.FocusedRowChanged, _
                  New DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventHandler(AddressOf Me.gridviewEvents_FocusedRowChanged)
        AddHandler view.Click, _
                 New System.EventHandler(AddressOf Me.gridviewEvents_Click)
        ' Reached during the reopen started by PopEventGrid. The flag is cleared before expanding,
        ' so when this handler runs for the department view it does not try to expand again.
        If blnDivisionLevel = True And myDivHandle >= 0 Then
            blnDivisionLevel = False
            view.ExpandMasterRow(myDivHandle, "Department Relation")
        End If

    End Sub

    ''' <summary>
    ''' Lists enabled staff with a usable id, sorted by surname then forename, for the assign
    ''' button. A new table is built on each call, so no rows carry over.
    ''' </summary>
    Private Sub PopStaffGrid()

        Try
            ' ******************************************************************************************
            ' Declare The Datatable
            Dim myStaffTable As New DataTable("Staff")
            myStaffTable.Clear()
            ' ******************************************************************************************
            ' SQL To Select All Of The Users
            mySQLString = "SELECT USERID AS [User ID], FORENAME + ' '+ SURNAME AS [Name] FROM s3STAFF " + _
            "WHERE ENABLED = 'True' AND USERID IS NOT NULL AND USERID <> 0 " + _
            "ORDER BY SURNAME, FORENAME"
            ' The Following Will Add A Datatable To The Dataset
            Dim myAdapter As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            ' The "User ID" alias is the name bttnAssign reads from the selected staff row.
            myAdapter.Fill(myStaffTable)

            ' ******************************************************************************************
            ' Populate The Invitees Field
            ' Set The Datasource Of The Master Grid
            gridStaff.DataSource = myStaffTable
            ' The id column is hidden but stays in each DataRow, where bttnAssign still reads it.
            If gridviewStaff.Columns.Count > 1 Then
                gridviewStaff.Columns("User ID").Visible = False

            End If

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Populating The Staff Grid", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the focused staff member's id into the staff column that matches the focused event
    ''' column, on the node held in myEventID.
    ''' </summary>
    Private Sub bttnAssign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnAssign.Click

        ' Only the four staff captions are accepted; a focus on any other column, or no focus yet,
        ' gives the "Please Select An Event" message instead.
        If myEventColumn = "Special Dates 1" Or myEventColumn = "Attendance 1" Or _
        myEventColumn = "Special Dates 2" Or myEventColumn = "Attendance 2" Then
            Try
                ' GetDataRow returns Nothing when no staff data row is focused, and then nothing
                ' is written.
                Dim myUser As DataRow = gridviewStaff.GetDataRow(gridviewStaff.FocusedRowHandle)
                If myUser IsNot Nothing Then
                    Dim myfieldname As String = ""
                    Select Case myEventColumn
                        Case "Special Dates 1"
                            myfieldname = "iSPECIALDATES"
                        Case "Attendance 1"
                            myfieldname = "iATTENDANCE"
                        Case "Special Dates 2"
                            myfieldname = "iSPECIALDATES2"
                        Case "Attendance 2"
                            myfieldname = "iATTENDANCE2"
                    End Select
                    ' For example, "Attendance 2" with user 57 on node 1203 gives UPDATE
                    ' agHRCORRESPONDENCE SET iATTENDANCE2 = '57' WHERE
                    ' agHRCORRESPONDENCE.SYSHRCORRESPONDENCE = 1203.
                    mySQLString = "UPDATE agHRCORRESPONDENCE SET " + myfieldname + " = '" + _
                                  myUser.Item("User ID").ToString + "' WHERE " + _
                                  "agHRCORRESPONDENCE.SYSHRCORRESPONDENCE = " + myEventID.ToString

                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                End If
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "There Was An Error Assigning Staff Member To Selected Event.", "Error", False, False)
            End Try
            ' The tree is reloaded even after a failed update. A click inside a detail level makes
            ' the reload reopen that level.
            PopEventGrid()
        Else
            s3GBCode.cMsgBoxOK("OK", "Please Select An Event", "Error", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Counterpart to bttnAssign: the same caption-to-column mapping, but it sets the matching
    ''' column to NULL on the node in myEventID.
    ''' </summary>
    Private Sub bttnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnRemove.Click

        If myEventColumn = "Special Dates 1" Or myEventColumn = "Attendance 1" Or _
           myEventColumn = "Special Dates 2" Or myEventColumn = "Attendance 2" Then
            Try
                Dim myfieldname As String = ""

                Select Case myEventColumn
                    Case "Special Dates 1"
                        myfieldname = "iSPECIALDATES"
                    Case "Attendance 1"
                        myfieldname = "iATTENDANCE"
                    Case "Special Dates 2"
                        myfieldname = "iSPECIALDATES2"
                    Case "Attendance 2"
                        myfieldname = "iATTENDANCE2"
                End Select

                ' The outer joins in PopEventGrid show a NULL id as a blank name, so the slot
                ' looks empty after the reload.
                mySQLString = "UPDATE agHRCORRESPONDENCE SET " + myfieldname + " = NULL " + _
                "WHERE agHRCORRESPONDENCE.SYSHRCORRESPONDENCE = " + myEventID.ToString
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "There Was An Error Removing The Staff Member From The Selected Event", "Error", False, False)
            End Try
            ' The reload runs whether or not the update succeeded.
            PopEventGrid()
        Else
            s3GBCode.cMsgBoxOK("OK", "Please Select An Event", "Error", False, False)
        End If

    End Sub

#Region "Letter Tab Code"
    ''' <summary>
    ''' Fills the document grid, groups it by Group, and expands the group whose name is blank.
    ''' Other methods call this after every change to documents or groups.
    ''' </summary>
    Public Sub PopLetterGrid()
        myLetterTable.Clear()
        Try

            ' The left outer join keeps documents that have no group; their Group value is null.
            mySQLString = "SELECT agHRCORRGROUPS.sGROUP AS [Group], " & _
                                    " agHRCORREVENTS.sDESC AS [Document], " & _
                                    "agHRCORREVENTS.SYSHRCORREVENTS AS [SYSID] " & _
                                    "FROM agHRCORREVENTS LEFT OUTER JOIN agHRCORRGROUPS " & _
                                    "ON agHRCORREVENTS.iGROUP = agHRCORRGROUPS.SYSHRCORRGROUPS"

            Dim Letteradapter As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            Letteradapter.Fill(myLetterTable)
            gridLetters.DataSource = myLetterTable

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Populating The Documents Grid", "Error", False, False)
        End Try

        If gridviewLetters.Columns.Count > 0 Then
            gridviewLetters.Columns("SYSID").Visible = False
        End If

        ' The trailing 1 makes the first sort column, Group, a grouping column, so the grid builds
        ' the group rows the loop below walks. Both columns sort descending.
        gridviewLetters.SortInfo.ClearAndAddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(gridviewLetters.Columns("Group"), DevExpress.Data.ColumnSortOrder.Descending), New DevExpress.XtraGrid.Columns.GridColumnSortInfo(gridviewLetters.Columns("Document"), DevExpress.Data.ColumnSortOrder.Descending)}, 1)
        ' Group rows have handles -1, -2 and so on, one per group, and never outnumber the data
        ' rows. Each group's first data row supplies its Group value.
        For iAloop = -1 To 0 - gridviewLetters.DataRowCount Step -1
            ' ******************************************************************************************
            ' Get The DataRow
            Dim myDataRow As DataRow = Nothing
            ' For example, 5 documents in 2 groups: handles -1 and -2 are valid, and -3 to -5 are
            ' skipped because IsValidRowHandle fails for them.
            If gridviewLetters.IsValidRowHandle(iAloop) Then myDataRow = gridviewLetters.GetDataRow(gridviewLetters.GetDataRowHandleByGroupRowHandle(iAloop))
            ' ******************************************************************************************
            ' Verify The DataRow Was Found
            If myDataRow IsNot Nothing Then
                ' Only the group whose name FixNull turns into an empty string, meaning the
                ' ungrouped documents, is expanded; named groups stay collapsed.
                If s3GBCode.FixNull(myDataRow.Item("Group")) = "" Then
                    gridviewLetters.SetRowExpanded(iAloop, True)
                End If
            End If
        Next iAloop

    End Sub

    ''' <summary>
    ''' Opens the letter editor for the focused document. It does nothing when a group row is
    ''' focused, because GetDataRow returns Nothing for it.
    ''' </summary>
    Private Sub bttnEditLetter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnEditLetter.Click

        If gridviewLetters.SelectedRowsCount > 0 AndAlso gridviewLetters.GetDataRow(gridviewLetters.FocusedRowHandle) IsNot Nothing Then
            Dim frm As New frmHRLetter
            frm.myDad = myDad
            frm.myHeader = CStr(gridviewLetters.GetDataRow(gridviewLetters.FocusedRowHandle).Item("Document"))
            frm.blnNew = False
            frm.myMum = Me
            ' The editor gets its text from tempText, which gridviewLetters_FocusedRowChanged
            ' loaded for this same document when it took focus.
            frm.txtDoc.Rtf = tempText.Rtf
            frm.myEventID = gridviewLetters.GetDataRow(gridviewLetters.FocusedRowHandle).Item("SYSID")

            ' ShowDialog blocks until the editor closes.
            frm.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' On each focus move to a document row, pulls the stored letter into tempText and rebuilds the
    ''' print preview from it. Group rows give Nothing and are ignored.
    ''' </summary>
    Private Sub gridviewLetters_FocusedRowChanged(ByVal sender As Object, _
    ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewLetters.FocusedRowChanged

        Dim myLetter As DataRow = gridviewLetters.GetDataRow(e.FocusedRowHandle)

        If myLetter IsNot Nothing Then

            Try
                ' -------------------------------------------------------------------------------------------
                ' Display The Document
                '
                s3GBCode.GetFileFromDB("sLETTER", "agHRCORREVENTS", "SYSHRCORREVENTS=" + myLetter.Item("SYSID").ToString, _
                                       s3GBCode.cnstFILEPATH + "\agLetterTemp1234", myDad)
                ' RichTextBox.LoadFile(path) reads the file as RTF, so a stored document in
                ' another format throws into the Catch.
                tempText.LoadFile(s3GBCode.cnstFILEPATH + "\agLetterTemp1234")
                ' ******************************************************************************************
                ' Delete The Temporary File
                IO.File.Delete(s3GBCode.cnstFILEPATH + "\agLetterTemp1234")
                ' Link 0 of PrintingSystem1 is rebuilt to produce a new preview, which
                ' PrintControl1 then redraws.
                PrintingSystem1.Links(0).CreateDocument()
                PrintControl1.UpdatePageView()

            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "There Was An Error Displaying The Document", "Error", False, False)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Opens the letter editor empty, with blnNew set, so the editor creates a document instead of
    ''' editing one.
    ''' </summary>
    Private Sub bttnAddDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnAddDoc.Click

        Dim frm As New frmHRLetter

        frm.myDad = myDad
        frm.myHeader = "New Document"
        frm.blnNew = True
        frm.myMum = Me

        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the focused document by its hidden SYSID. Group rows give Nothing, so they delete
    ''' nothing.
    ''' </summary>
    Private Sub bttnRemoveDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnRemoveDoc.Click

        Dim myDoc As DataRow = gridviewLetters.GetDataRow(gridviewLetters.FocusedRowHandle)

        If myDoc IsNot Nothing Then
            Try
                ' The grid is reloaded after the delete, whether or not it succeeded.
                mySQLString = "DELETE FROM agHRCORREVENTS " + _
                    "WHERE SYSHRCORREVENTS=" + myDoc.Item("SYSID").ToString

                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "There Was An Error Removing The Document", "Error", False, False)
            End Try
            PopLetterGrid()
        End If

    End Sub

    ''' <summary>
    ''' Adds a group when the name is not blank and does not match any loaded group name.
    ''' </summary>
    Private Sub bttnAddGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnAddGroup.Click

        Try
            If Not s3GBCode.FixNull(txtNewGroup.Text) = "" Then
                Dim blnFound As Boolean = False
                ' Only the rows loaded in the group grid are compared, by simple equality on the
                ' text.
                For iAloop = 0 To gridviewGroups.RowCount - 1
                    If txtNewGroup.Text = gridviewGroups.GetDataRow(iAloop).Item("sGROUP") Then
                        blnFound = True
                    End If
                Next

                If Not blnFound Then

                    ' The new key comes from s3GBCode.GetNewSeed, and the name goes in as a
                    ' parameter.
                    mySQLString = "INSERT INTO agHRCORRGROUPS (SYSHRCORRGROUPS, sGROUP) " + _
                        "VALUES (" + s3GBCode.GetNewSeed(myDad).ToString + ",?)"
                    Dim myGroupInsert As New OleDb.OleDbCommand(mySQLString, myDad.myOleConnection)
                    myGroupInsert.Parameters.AddWithValue("?", txtNewGroup.Text)
                    myGroupInsert.ExecuteNonQuery()

                    ' The groups are reloaded and the box cleared only when the insert does not
                    ' throw.
                    PopGroups()

                    txtNewGroup.Text = ""
                Else
                    s3GBCode.cMsgBoxOK("OK", "A Group Already Exists With This Name", "Error", False, False)

                End If

            Else
                s3GBCode.cMsgBoxOK("OK", "Please Enter A Group Name", "Error", False, False)
            End If

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error Inserting New Group", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the focused group and then ungroups every document that used it.
    ''' </summary>
    Private Sub bttnRemoveGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnRemoveGroup.Click

        Try
            ' ******************************************************************************************
            ' Check A Row Is Selected
            If gridviewGroups.FocusedRowHandle >= 0 Then
                ' The grid keeps the deleted row until PopGroups runs at the end, so the second
                ' statement can still read the same key from the focused row.
                mySQLString = "DELETE FROM agHRCORRGROUPS " + _
                     "WHERE SYSHRCORRGROUPS=" + gridviewGroups.GetDataRow(gridviewGroups.FocusedRowHandle).Item("SYSHRCORRGROUPS").ToString
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()

                ' Documents of the removed group get a null iGROUP, so PopLetterGrid shows them
                ' under the blank group.
                mySQLString = "UPDATE agHRCORREVENTS SET iGROUP= NULL " + _
                    "WHERE iGROUP=" + gridviewGroups.GetDataRow(gridviewGroups.FocusedRowHandle).Item("SYSHRCORRGROUPS").ToString
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error Removing Selected Group", "Error", False, False)
        End Try

        ' Both grids are reloaded because group names show in the document list too.
        PopGroups()
        PopLetterGrid()

    End Sub

    Private Sub bttnAssignDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnAssignDoc.Click

        Try
            ' ******************************************************************************************
            ' Check A Grid Row Is Selected
            If gridviewLetters.FocusedRowHandle >= 0 And gridviewGroups.FocusedRowHandle >= 0 Then
                ' Both checks need handles of 0 or more, so a focused group row in the document
                ' grid blocks the update. For example, group 12 and document 40 give UPDATE
                ' agHRCORREVENTS SET iGROUP=12 WHERE SYSHRCORREVENTS=40.
                mySQLString = "UPDATE agHRCORREVENTS SET iGROUP=" + gridviewGroups.GetDataRow(gridviewGroups.FocusedRowHandle).Item("SYSHRCORRGROUPS").ToString + _
                    " WHERE SYSHRCORREVENTS=" + gridviewLetters.GetDataRow(gridviewLetters.FocusedRowHandle).Item("SYSID").ToString
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            End If

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Assigning The Document To The Selected Group", "Error", False, False)
        End Try

        PopLetterGrid()

    End Sub


#End Region

    ''' <summary>
    ''' MouseHover handler attached to every control by ItterateControls; it passes the form name,
    ''' the control name and a caption to s3GBCode.ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim myStr As String
        ' ******************************************************************************************
        ' Different Objects Have Different Names For The Text Property When Switching Tab Pages
        Try
            ' The late-bound read throws on a sender without a text member, and the caption then
            ' falls back to "Help"; an empty text does the same below.
            myStr = sender.text
        Catch ex As Exception
            myStr = "Help"
        End Try
        'Set Default String
        If myStr = "" Then myStr = "Help"
        ' Call The Routine To Change The Tooltip And Popup
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myStr, Nothing)


    End Sub

    ' ***************************************************************************************
    ' Iterate Through The Controls
    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)
        ' Recurses depth-first, so children are wired before their container. Containers also get
        ' a handler, and each call adds one more handler per control.
        For Each KidCont As Windows.Forms.Control In ParentCont.Controls
            If KidCont.Controls.Count > 0 Then ItterateControls(KidCont)

            Try
                ' Any control that refuses the handler is skipped silently, so the walk carries
                ' on.
                AddHandler KidCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ' ***************************************************************************************
    ' Iterate Through The Controls
    ' 
    ' Adds The Help Tooltips To The Buttons And Menu Items
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Wiring starts from the form itself, so every nested control gets the hover help.
        ItterateControls(Me)

    End Sub

End Class
