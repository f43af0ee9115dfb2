''' <summary>
''' Maintains route stages and the work types attached to them. PopRoutes loads routes joined to
''' their machine group into a master grid, with attached types as detail rows. popGroupMenu fills
''' the group combo and calls popTypes, which fills the type combo for the chosen group. The host
''' form must be assigned to mydad before formstart runs, because every query uses its connections.
''' GlobGroupNumber (from the group combo) feeds route add and amend, and globSysTypes (from the
''' focused detail row) feeds type removal. Each button handler finishes by reloading the grid
''' through PopRoutes.
''' </summary>
Public Class frmRoutes

    ''' <summary>
    ''' Host form that supplies both connections: myOleConnection for OleDb commands and adapters,
    ''' myConnection for ADODB recordsets. It is also passed to GetNewSeed, ShowHelp and
    ''' DelUserScreen.
    ''' </summary>
    Public mydad As frmBellerophon
    ''' <summary>
    ''' Read only when the form is disposed, to clear bRouteNew, so it is assigned separately from
    ''' mydad.
    ''' </summary>
    Public mymum As frmBellerophon


    '	*****************************************************************************************
    '	**	Nature of Function : When the users sets the screen off this is triggered.  It 
    '	**	Nature of Function : just sets the bRoutenew to false for when the user clicks back on the button.
    '	**	Parameters : none
    '	**	Returns    : 
    '	**	In/Out     : none
    '	**	Global Vars: bRouteNew
    '	*****************************************************************************************
    Private Sub frmRoutes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each step has its own Try, so a failure here, such as mymum never being assigned, does
        ' not skip the DelUserScreen call.
        Try
            mymum.bRouteNew = False
        Catch ex As Exception
        End Try

        Try
            DelUserScreen(Me.Tag, mydad, 0)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Load only wires up hover help; no data is read until formstart is called.
    ''' </summary>
    Private Sub frmRoutes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'THIS IS USED TO ADD THE MOUSEHOVERS
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Set True at the end of popGroupMenu; nothing else in this class reads it.
    ''' </summary>
    Public bGroup2 As Boolean = False
    ''' <summary>
    ''' Key of the selected machine group, read from HiddenGroupIDlist. It stays Nothing until a
    ''' group is chosen, and it is used as rGROUPID and as the popTypes filter.
    ''' </summary>
    Private GlobGroupNumber As String
    Private GlobGroupname As String
    ''' <summary>
    ''' sysRoutetypes key of the focused detail row; 0 means none, and BtnRemType then refuses to
    ''' delete.
    ''' </summary>
    Public globSysTypes As Integer = 0

    ''' <summary>
    ''' PopRoutes binds the grid before FocusedRowHandle is set to 0. Setting the handle focuses the
    ''' first row, which raises FocusedRowChanged and copies that row into the edit boxes.
    ''' </summary>
    Sub formstart()
        Call PopRoutes()
        Call popGroupMenu()
        GvRoutes.FocusedRowHandle = 0
        GvRoutes.OptionsDetail.ShowDetailTabs = False
        GvRoutes.OptionsCustomization.AllowFilter = False
        GvRoutes.OptionsCustomization.AllowSort = False
        GvRoutes.OptionsCustomization.AllowColumnMoving = False
        GvRoutes.OptionsMenu.EnableColumnMenu = False


    End Sub


    '**********************************************************************************************
    '   Adds a new route to the database for machine routes
    '**********************************************************************************************
    Private Sub BtnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdd.Click

        ' Only emptiness is checked. Cost is sent as text, so any conversion to the column type
        ' happens at the database, and a rejection surfaces through the Catch below.
        If Not TxtCost.Text = "" And _
         Not TxtCode.Text = "" And _
         Not TxtRouteName.Text = "" Then


            Dim RoutesADD As New OleDb.OleDbCommand
            ' The new SYSID from GetNewSeed is placed directly in the SQL text. The other values
            ' use ? placeholders, which OleDb binds by position rather than by the @ names, so the
            ' AddWithValue calls must follow the column order.
            Dim query1 As String = "INSERT INTO s3ROUTESTAGES (SYSID,rROUTEDESCRIPTION,rROUTECODE,rROUTECOST, rGROUPID) VALUES (" & _
              GetNewSeed(mydad).ToString & ",?,?,?,?)"

            RoutesADD.Connection = mydad.myOleConnection
            RoutesADD.CommandText = query1
            RoutesADD.Parameters.AddWithValue("@RouteName", TxtRouteName.Text)
            RoutesADD.Parameters.AddWithValue("@RouteCode", TxtCode.Text)
            RoutesADD.Parameters.AddWithValue("@RouteCost", TxtCost.Text)
            ' Falls back to an empty string when no group has been chosen yet.
            RoutesADD.Parameters.AddWithValue("@GroupId", If(GlobGroupNumber, ""))
            Try
                ' The statement returns no rows, so the result of ExecuteScalar is ignored.
                RoutesADD.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            cMsgBoxOK("OK", "Please fill in all fields", "Error on Add", True, True)
        End If

        ' Runs in both branches, so the grid is rebuilt even after a failed or refused add.
        Call PopRoutes()

    End Sub


    '**********************************************************************************************
    '   Amends a route in the database for machine routes
    '**********************************************************************************************
    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEdit.Click

        ' Amend also needs a focused row with a SYSID, which becomes the WHERE key.
        If Not TxtCost.Text = "" And _
         Not TxtCode.Text = "" And _
         Not TxtRouteName.Text = "" And _
         GvRoutes.GetFocusedRowCellValue("SYSID") IsNot Nothing Then

            Dim RoutesAmend As New OleDb.OleDbCommand
            Dim query1 As String = "UPDATE s3ROUTESTAGES SET " & _
                 "rROUTEDESCRIPTION=?, rROUTECODE=?,rROUTECOST=?,rGROUPID=? " & _
             " WHERE SYSID=?"

            RoutesAmend.Connection = mydad.myOleConnection
            RoutesAmend.CommandText = query1
            RoutesAmend.Parameters.AddWithValue("@RouteName", TxtRouteName.Text)
            RoutesAmend.Parameters.AddWithValue("@RouteCode", TxtCode.Text)
            RoutesAmend.Parameters.AddWithValue("@RouteCost", TxtCost.Text)
            RoutesAmend.Parameters.AddWithValue("@GroupId", GlobGroupNumber.ToString)
            ' Bound last, to match the WHERE placeholder that follows the four SET placeholders.
            RoutesAmend.Parameters.AddWithValue("@SysId", GvRoutes.GetFocusedRowCellValue("SYSID").ToString)
            Try
                RoutesAmend.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            cMsgBoxOK("OK", "Please select a route to amend and fill in all fields", "Error on Update", True, True)
        End If
        Call PopRoutes()
    End Sub

    '**********************************************************************************************
    '   Removes a route from the database for machine routes
    '**********************************************************************************************
    Private Sub BtnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRemove.Click

        ' A handle of -1 means no row is focused. A result of 0 from cMsgBox leaves the route in
        ' place; any other result falls through to the delete.
        If GvRoutes.FocusedRowHandle = -1 Then
            cMsgBoxOK("OK", "Please select a route to Delete", "Error on Update", True, True)

        ElseIf cMsgBox("OK", "Cancel", "Delete route: " & GvRoutes.GetFocusedRowCellValue("Description").ToString, "Error on Update", True, False) = 0 Then

        Else

            Dim RoutesRemove As New OleDb.OleDbCommand
            ' Only the s3ROUTESTAGES row is removed by this statement.
            Dim query1 As String = "DELETE FROM s3ROUTESTAGES WHERE SYSID=?"

            RoutesRemove.Connection = mydad.myOleConnection
            RoutesRemove.CommandText = query1
            RoutesRemove.Parameters.AddWithValue("@SysId", GvRoutes.GetFocusedRowCellValue("SYSID").ToString)
            Try
                Dim checker As Integer = RoutesRemove.ExecuteScalar
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End If
        Call PopRoutes()

    End Sub


    '**********************************************************************************************
    '   Populate the grid
    '**********************************************************************************************
    Private Sub PopRoutes()

        'create a dataset and recordset to grab the information from the database
        Dim ds As New DataSet
        Dim rs As New ADODB.Recordset
        Dim SQL As String = ""

        ' The aliases Code, Description, Cost and Group are the field names the other handlers
        ' read with GetFocusedRowCellValue, so renaming them breaks those reads. The INNER JOIN
        ' leaves out routes whose rGROUPID matches no machine group.
        SQL = " SELECT  s3ROUTESTAGES.SYSID, s3ROUTESTAGES.rROUTECODE AS 'Code', s3ROUTESTAGES.rROUTEDESCRIPTION AS 'Description', "
        SQL += " s3ROUTESTAGES.rRouteCost AS 'Cost', agMACHINEGROUPS.sGROUPNAME AS 'Group' , s3ROUTESTAGES.rGROUPID "
        SQL += " FROM s3ROUTESTAGES INNER JOIN "
        SQL += " agMACHINEGROUPS ON s3ROUTESTAGES.rGROUPID = agMACHINEGROUPS.sSYSMACHINEGROUPS "
        SQL += " ORDER BY 'Group', 'Description' "


        Try
            rs.Open(SQL, mydad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)

            'create an data adapter 
            Dim da As New OleDb.OleDbDataAdapter(SQL, mydad.myOleConnection)
            Dim dt As New DataTable("TBLroutes")
            da.Fill(dt)

            '--------------------------NOW DO FOR THE TYPES
            Dim rs1 As New ADODB.Recordset
            Dim SQL1 As String = ""
            ' Loads every attached type for every route, with its name and X/Y/Z dimensions. The
            ' relation added below decides which rows appear under each route.
            SQL1 += " SELECT agROUTETYPES.sysRoutetypes, agROUTETYPETYPES.routename as 'Name' ,  agROUTETYPETYPES.GROUPID, agROUTETYPES.TypeTypeSys, agROUTETYPES.RouteSys, "
            SQL1 += " agROUTETYPETYPES.Xdimension as 'X', agROUTETYPETYPES.Ydimension as 'Y', agROUTETYPETYPES.Zdimension as 'Z'"
            SQL1 += " FROM agROUTETYPES INNER JOIN "
            SQL1 += " agROUTETYPETYPES ON agROUTETYPES.TypeTypeSys = agROUTETYPETYPES.SYSROUTETYPETYPES "


            rs1.Open(SQL1, mydad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)

            'create an data adapter 
            Dim da1 As New OleDb.OleDbDataAdapter(SQL1, mydad.myOleConnection)
            Dim dt1 As New DataTable("TBLtypes")
            da1.Fill(dt1)
            rs1.Close()

            ' Both tables have to belong to the same DataSet before the DataRelation between them
            ' can be added.
            ds.Tables.Add(dt)
            ds.Tables.Add(dt1)

            ' The relation links each route's SYSID to RouteSys in the types table, which makes
            ' the grid show attached work types as detail rows. It adds no constraints, so a
            ' RouteSys that matches no loaded route SYSID is simply not shown.
            Dim Drel As New DataRelation("grouping", ds.Tables("TBLroutes").Columns("SYSID"), ds.Tables("TBLtypes").Columns("RouteSys"), False)
            ds.Relations.Add(Drel)
            ' The grid is bound to the route table only; the detail rows come through the
            ' relation.
            GcRoutes.DataSource = dt


            ' The key columns can only be hidden after binding, because the grid creates its
            ' columns from the data source.
            GvRoutes.Columns("SYSID").Visible = False
            GvRoutes.Columns("rGROUPID").Visible = False


        Catch ex As Exception
        Finally
            ' State is checked because an exception can occur before Open succeeds.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        End Try


    End Sub

    '*************************************************************************************************************
    '   Populate the Group Combo
    '*************************************************************************************************************
    Sub popGroupMenu()


        ' Clearing first keeps repeated calls from duplicating entries.
        ComGroups.Properties.Items.Clear()

        ComGroups.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor

        Dim rs2 As New ADODB.Recordset
        Dim SQL2 As String = ""
        SQL2 = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP"
        SQL2 += "  FROM agMACHINEGROUPS   ORDER BY sGROUPNAME DESC "
        ' The same query is read twice: the adapter fills the table behind the hidden lists, and
        ' the recordset fills the combo. Both use the same ORDER BY, so combo index i matches row
        ' i of the hidden lists, and the rest of the form relies on that alignment.
        rs2.Open(SQL2, mydad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)

        'create an data adapter 
        Dim da1 As New OleDb.OleDbDataAdapter(SQL2, mydad.myOleConnection)
        Dim dt1 As New DataTable("Groups")
        da1.Fill(dt1)

        ' Both hidden lists are bound to one DataTable within the form's BindingContext, so they
        ' share one position. Moving HiddenGroupIDlist therefore moves HiddenGroupDefault too.
        HiddenGroupIDlist.DataSource = dt1
        HiddenGroupIDlist.DisplayMember = "sSYSMACHINEGROUPS"

        HiddenGroupDefault.DataSource = dt1
        HiddenGroupDefault.DisplayMember = "sDEFAULTGROUP"

        If rs2.RecordCount > 0 Then
            rs2.MoveFirst()
            While Not rs2.EOF
                ComGroups.Properties.Items.Add(
                    rs2.Fields("Machine Group").Value)
                rs2.MoveNext()
            End While
        End If
        rs2.Close()


        Dim myCount As Short
        For myCount = 0 To ComGroups.Properties.Items.Count - 1
            ' Setting SelectedIndex changes the combo's value, so ComGroups_EditValueChanged moves
            ' the hidden lists to the same row. For example, with three groups where the second is
            ' flagged, index 0 shows a non-True flag, index 1 shows "True", and that name and key
            ' are kept.
            ComGroups.SelectedIndex = myCount
            ' The flag is compared as display text, so only a value that displays as "True" counts
            ' as the default.
            If HiddenGroupDefault.Text = "True" Then
                GlobGroupname = ComGroups.Text
                GlobGroupNumber = HiddenGroupIDlist.Text
                Exit For

            End If
        Next

        ' If no row is flagged, GlobGroupname keeps its earlier value. The steps that follow
        ' re-read the name and key from whatever entry the combo then shows.
        bGroup2 = True
        ComGroups.Text = GlobGroupname
        HiddenGroupIDlist.SelectedIndex = ComGroups.SelectedIndex
        GlobGroupname = ComGroups.Text
        GlobGroupNumber = HiddenGroupIDlist.Text
        ' Must come after GlobGroupNumber is set, because popTypes filters on it.
        Call popTypes()




    End Sub

    '*************************************************************************************************************
    '   Populate the Type Combo
    '*************************************************************************************************************
    Sub popTypes()

        ' Any failure here, including a group key that is still Nothing, leaves the type combo
        ' empty with no message.
        Try
            ComType.Properties.Items.Clear()
            ComType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            Dim SQL2 As String = ""
            Dim rs2 As New ADODB.Recordset
            SQL2 = "SELECT SYSROUTETYPETYPES, ROUTENAME "
            ' Only types of the chosen group are offered, and the key is compared as quoted text.
            SQL2 += "  FROM agROUTETYPETYPES where GROUPID  = '" & GlobGroupNumber.ToString & "'"
            rs2.Open(SQL2, mydad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)

            'create an data adapter 
            Dim da1 As New OleDb.OleDbDataAdapter(SQL2, mydad.myOleConnection)
            Dim dt1 As New DataTable("types")
            da1.Fill(dt1)

            ' ComType and HiddenTypeIdList follow the same index alignment as the group controls.
            HiddenTypeIdList.DataSource = dt1
            HiddenTypeIdList.DisplayMember = "SYSROUTETYPETYPES"


            If rs2.RecordCount > 0 Then
                rs2.MoveFirst()
                While Not rs2.EOF
                    ComType.Properties.Items.Add(
                     rs2.Fields("ROUTENAME").Value)
                    rs2.MoveNext()
                End While
            End If
            rs2.Close()
        Catch ex As Exception

        End Try
    End Sub

    '*******************************************************************************************
    ' This gets called when any object in the form is hovered over (started in LOAD)
    ' it then tries to show the help associated with that object
    '*******************************************************************************************
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim strHelp As String

        Try
            ' Text is read late-bound, so a sender without a Text member throws, and the help key
            ' falls back to "Help".
            strHelp = sender.text
        Catch ex As Exception
            strHelp = "Help"
        End Try

        If strHelp = "" Then strHelp = "Help"
        'THIS IS SIMPLY THE HELP FUNCTION WHICH TELLS WHAT THE CONTROLS DO 
        ShowHelp(Me.Name, sender.Name, mydad, strHelp, Nothing)


    End Sub

    '*******************************************************************************************
    '    this code sets up the links to help (tells host form how to communicate)
    '*******************************************************************************************
    Private Sub ItterateControls(ByVal ParentCont As Control)


        Dim objectControl As Control
        ' Recurses depth-first, so nested controls get the hover handler too. Each call adds
        ' another handler, so this runs once, from Load.
        For Each objectControl In ParentCont.Controls
            ' If this control has any children, then call this proc again
            If objectControl.Controls.Count > 0 Then ItterateControls(objectControl)
            ' this tells the code which subroutine to call when this 
            ' control is moused over ..
            Try
                AddHandler objectControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next objectControl
    End Sub

    Private Sub GvRoutes_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GvRoutes.FocusedRowChanged
        Try
            ' No focused row makes ToString throw, and the boxes then keep their old values.
            ' Assigning the group name goes through ComGroups_EditValueChanged, which refreshes
            ' GlobGroupNumber and the type list, so an amend keeps the row's group unless the user
            ' changes it.
            TxtCode.Text = GvRoutes.GetFocusedRowCellValue("Code").ToString
            TxtRouteName.Text = GvRoutes.GetFocusedRowCellValue("Description").ToString
            TxtCost.Text = GvRoutes.GetFocusedRowCellValue("Cost").ToString

            ComGroups.Text = GvRoutes.GetFocusedRowCellValue("Group").ToString

        Catch ex As Exception
        End Try

    End Sub

    Private Sub ComGroups_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComGroups.EditValueChanged
        ' Relies on the index alignment set up in popGroupMenu to turn the chosen name into its
        ' key.
        HiddenGroupIDlist.SelectedIndex = ComGroups.SelectedIndex
        GlobGroupname = ComGroups.Text
        GlobGroupNumber = HiddenGroupIDlist.Text
        Call popTypes()
    End Sub

    Private Sub ComType_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComType.EditValueChanged
        ' After this, HiddenTypeIdList.Text holds the SYSROUTETYPETYPES key that BtnAddType_Click
        ' inserts.
        HiddenTypeIdList.SelectedIndex = ComType.SelectedIndex
    End Sub

    Private Sub GvRoutes_MasterRowExpanded(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs) Handles GvRoutes.MasterRowExpanded
        Dim mygrid As DevExpress.XtraGrid.Views.Grid.GridView
        ' Reset first so a key from an earlier detail view cannot be used for removal.
        globSysTypes = 0
        ' Relation index 0 is the only one added, "grouping", so this is the route's list of
        ' types.
        mygrid = sender.GetDetailView(e.RowHandle, 0)
        ' A handler is added on each expansion, so the focused detail row keeps globSysTypes
        ' current.
        AddHandler mygrid.FocusedRowChanged, AddressOf Gvtypes_FocusedRowChanged


        'remove unwanted columns
        Try
            mygrid.Columns("RouteSys").Visible = False
            mygrid.Columns("GROUPID").Visible = False
            mygrid.Columns("TypeTypeSys").Visible = False
            mygrid.Columns("sysRoutetypes").Visible = False
        Catch ex As Exception

        End Try

        mygrid.OptionsCustomization.AllowColumnResizing = True
        mygrid.OptionsCustomization.AllowColumnMoving = False

        mygrid.OptionsCustomization.AllowSort = False

        ' Picks up the row that is focused when the detail first opens, before any focus change
        ' fires.
        globSysTypes = mygrid.GetFocusedRowCellValue("sysRoutetypes")

    End Sub

    '**********************************************************************************************
    '   Attaches the selected work type to the focused route
    '**********************************************************************************************
    Private Sub BtnAddType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddType.Click

        ' Only the route fields and the focused route are checked here; the type key comes from
        ' HiddenTypeIdList and the route key from the focused row.
        If Not TxtCost.Text = "" And _
         Not TxtCode.Text = "" And _
         Not TxtRouteName.Text = "" And _
         GvRoutes.GetFocusedRowCellValue("SYSID") IsNot Nothing Then


            Dim RoutesADD As New OleDb.OleDbCommand
            ' Uses the same pattern as the route insert: a seeded key in the SQL text, then
            ' positional placeholders bound in order, type key first and route key second.
            Dim query1 As String = "INSERT INTO agROUTETYPES (sysRouteTypes, TYPETYPESYS,ROUTESYS) VALUES (" & _
              GetNewSeed(mydad).ToString & ",?,?)"


            RoutesADD.Connection = mydad.myOleConnection
            RoutesADD.CommandText = query1
            RoutesADD.Parameters.AddWithValue("@TypeTypeSys", HiddenTypeIdList.Text)
            RoutesADD.Parameters.AddWithValue("@RouteSys", GvRoutes.GetFocusedRowCellValue("SYSID").ToString)
            Try
                RoutesADD.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            cMsgBoxOK("OK", "Please fill in all fields", "Error on Add", True, True)
        End If

        Call PopRoutes()

    End Sub
    Private Sub Gvtypes_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GvRoutes.FocusedRowChanged
        ' Sender is whichever view raised the event, read late-bound, so the key comes from the
        ' detail view the user is working in.
        Me.globSysTypes = sender.GetFocusedRowCellValue("sysRoutetypes")
    End Sub

    Private Sub BtnRemType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemType.Click

        ' 0 means no detail row has been focused since the last expansion.
        If globSysTypes <> 0 Then
            Dim TypesRemove As New OleDb.OleDbCommand
            ' The key is placed in the SQL as quoted text rather than passed as a parameter.
            Dim query1 As String = "Delete from agROUTETYPES where sysroutetypes = '" & globSysTypes.ToString & "'"

            TypesRemove.Connection = mydad.myOleConnection
            TypesRemove.CommandText = query1
            Try
                TypesRemove.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            cMsgBoxOK("OK", "Please fill in all fields", "Error on Add", True, True)
        End If

        ' Reloading rebuilds the data source, so any expanded detail rows close.
        Call PopRoutes()

    End Sub
End Class
