' Maintains route types and, for the selected route type, its list of sub types, on a DevExpress
' form that reaches the database through mydad's OleDb and ADODB connections. formstart loads the
' machine groups and then the route grid. Focusing a route row fills the route editors, looks up
' routeID and loads that route's sub types. Clicking a sub type row fills the sub type editors.
' Every add, update and delete writes straight to the database and then reloads the affected grid.
' The group combo and two hidden lists are kept aligned by index, which is how GlobGroupNumber
' stays in step with the visible group name.
Imports System.Data.OleDb

Public Class frmRouteMaintenance
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Supplies both database connections (myConnection for ADODB, myOleConnection for OleDb) and
    ''' is passed to every s3GBCode helper, so it must be set before formstart or any button runs.
    ''' </summary>
    Public mydad As frmBellerophon
    ''' <summary>
    ''' Only used on dispose, where its bRoutetypes flag is cleared.
    ''' </summary>
    Public mymum As frmBellerophon

    ''' <summary>
    ''' Set to True at the end of popGroupMenu once the group combo has been filled and a group
    ''' chosen.
    ''' </summary>
    Public bGroup2 As Boolean = False
    ''' <summary>
    ''' Key of the chosen machine group, written into GROUPID on add and update; it is Nothing until
    ''' popGroupMenu or a combo change sets it, so formstart must run first.
    ''' </summary>
    Dim GlobGroupNumber As String
    Dim GlobGroupname As String
    ''' <summary>
    ''' Key of the route type whose sub types are shown; stays 0 until a route row is focused, and
    ''' is not reset by BtnClear2, so sub type changes after a clear still target the last focused
    ''' route.
    ''' </summary>
    Dim routeID As Integer = 0

    Private Sub frmRouteMaintenance_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    ''' <summary>
    ''' Each step has its own Try so that a failure clearing the parent flag still lets
    ''' DelUserScreen run with this form's Tag.
    ''' </summary>
    Private Sub frmRoutes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bRoutetypes = False
        Catch ex As Exception

        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, mydad, 0)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub frmRoutes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Attaches hover help to every control before the form is shown.
        ItterateControls(Me)
    End Sub
    ''' <summary>
    ''' Groups are loaded before routes so GlobGroupNumber already holds the default group when the
    ''' user first adds a route.
    ''' </summary>
    Public Sub formstart()

        popGroupMenu()
        PopRoutes()
        ' Moves focus to the first row; when focus changes this fires
        ' GvRouteTypes_FocusedRowChanged, which fills the editors and the sub type grid.
        GvRouteTypes.FocusedRowHandle = 0
    End Sub
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        ' Only the name is checked; the group comes from GlobGroupNumber as last set by
        ' popGroupMenu or the combo.
        If txtroutename.Text <> "" Then
            Dim cmd As New OleDbCommand
            Dim sQy As String = ""
            sQy = sQy & "INSERT INTO agROUTETYPETYPES (SYSROUTETYPETYPES,ROUTENAME, Xdimension, Ydimension, Zdimension, Groupid, sCOL, bSTRUCTURE) "
            ' Checkbox values are written as the strings 'True' or 'False', and the colour as its
            ' signed ARGB integer, so opaque red is stored as -65536. The new key comes from
            ' GetNewSeed before the insert runs.
            sQy = sQy & " VALUES (" & s3GBCode.GetNewSeed(mydad).ToString & ",?,'" & ChkX.Checked.ToString & "','" & ChkY.Checked.ToString & "','" & ChkZ.Checked.ToString & "','" & GlobGroupNumber.ToString & "', " & ColorEdit1.Color.ToArgb.ToString & ", '" & chShowWork.Checked & "')"
            cmd.Connection = mydad.myOleConnection
            cmd.CommandText = sQy
            ' OleDb binds ? markers by position, so the parameter name is ignored and only its
            ' order counts.
            cmd.Parameters.AddWithValue("@ROUTENAME", txtroutename.Text)
            Try
                ' A failed insert shows the full exception text, and the grid is reloaded either
                ' way.
                cmd.ExecuteScalar()
            Catch exy As Exception
                MsgBox(exy.ToString)
            End Try


        Else
            s3GBCode.cMsgBoxOK("OK", "Please fill in all fields", "Error on Add", True, True)
        End If

        PopRoutes()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        'route update sql
        If txtroutename.Text <> "" And ComGroups.Text <> "" AndAlso GvRouteTypes.GetDataRow(GvRouteTypes.FocusedRowHandle) IsNot Nothing Then
            Dim r As DataRow = GvRouteTypes.GetDataRow(GvRouteTypes.FocusedRowHandle)
            ' The update goes ahead only when cMsgBox returns 1.
            If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm that you wish update the route " & r.Item("Name") & "?", "Confirm Update", False, False) = 1 Then


                Dim cmd As New OleDbCommand
                Dim sQy As String = ""
                sQy = sQy & "UPDATE agROUTETYPETYPES SET Routename=?, "
                sQy = sQy & "Xdimension='" & ChkX.Checked.ToString & "' , Ydimension='" & ChkY.Checked.ToString & "' , Zdimension='" & ChkZ.Checked.ToString & "',GROUPID='" & GlobGroupNumber.ToString & "', sCOL = " & ColorEdit1.Color.ToArgb.ToString & ", bSTRUCTURE = '" & chShowWork.Checked & "'"
                ' The key comes from the focused row's hidden SYSROUTETYPETYPES column, so the row
                ' being edited is the one in focus, not the one matching the typed name.
                sQy = sQy & "WHERE SYSROUTETYPETYPES=" & GvRouteTypes.GetFocusedRowCellValue("SYSROUTETYPETYPES").ToString
                cmd.Connection = mydad.myOleConnection
                cmd.CommandText = sQy
                cmd.Parameters.AddWithValue("@Routename", txtroutename.Text)

                Try
                    cmd.ExecuteScalar()
                Catch exy As Exception
                    MsgBox(exy.ToString)
                End Try

            End If
            ' Reloads even when the user cancels, which moves focus and refills the editors.
            PopRoutes()
        Else
            s3GBCode.cMsgBoxOK("OK", "Please select a route to amend and fill in all fields", "Error on Update", True, True)
        End If
    End Sub

    Private Sub BtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemove.Click

        ' A handle of -1 means no row is focused.
        If GvRouteTypes.FocusedRowHandle = -1 Then
            s3GBCode.cMsgBoxOK("OK", "Please select a route to Delete", "Error on Update", True, False)
        ElseIf s3GBCode.cMsgBox("OK", "Cancel", "Delete type: " + GvRouteTypes.GetFocusedRowCellValue("Name"), "Remove Type", False, False) <> -1 Then

            'remove type
            Dim cmd As New OleDbCommand
            ' Only the route type row is deleted; sub type rows that point at it through
            ' sysROUTETYPETYPES are left as they are.
            Dim strQuery As String = "DELETE FROM agROUTETYPETYPES WHERE SYSROUTETYPETYPES=" & GvRouteTypes.GetFocusedRowCellValue("SYSROUTETYPETYPES").ToString

            cmd.Connection = mydad.myOleConnection
            cmd.CommandText = strQuery
            Dim seed As Integer
            Try
                seed = cmd.ExecuteScalar
            Catch ee As Exception
                MsgBox(ee.ToString)
            End Try
        End If
        PopRoutes()
    End Sub

    ''' <summary>
    ''' The inner join hides any route type whose GroupId matches no machine group. The aliases
    ''' Name, Group, X, Y and Z are the column names the focus handler reads back.
    ''' </summary>
    Private Sub PopRoutes()

        Dim myTableCheckcel As New ADODB.Recordset
        Dim strQuery As String
        strQuery = ""
        strQuery = strQuery + " SELECT     agROUTETYPETYPES.SYSROUTETYPETYPES, agROUTETYPETYPES.Routename AS 'Name',  agMACHINEGROUPS.sGROUPNAME as 'Group', agROUTETYPETYPES.Xdimension AS 'X', "
        strQuery = strQuery + " agROUTETYPETYPES.Ydimension AS 'Y', agROUTETYPETYPES.Zdimension AS 'Z', agROUTETYPETYPES.sCOL, agROUTETYPETYPES.bSTRUCTURE "
        strQuery = strQuery + " FROM         agROUTETYPETYPES INNER JOIN "
        strQuery = strQuery + " agMACHINEGROUPS ON agROUTETYPETYPES.GroupId = agMACHINEGROUPS.sSYSMACHINEGROUPS "
        Try
            ' The same query is first opened and closed through the ADODB connection; if that
            ' throws, the whole block is skipped and the grid keeps its previous data.
            myTableCheckcel.Open(strQuery, mydad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
            myTableCheckcel.Close()
            Dim sqlMecheckA As New OleDb.OleDbDataAdapter(strQuery, mydad.myOleConnection)
            Dim myDatasetMecheck As New DataTable("types")
            sqlMecheckA.Fill(myDatasetMecheck)
            Me.GcRouteTypes.DataSource = myDatasetMecheck
            ' Hidden columns stay in the DataTable, so GetFocusedRowCellValue can still read the
            ' key, colour and structure flag.
            Me.GvRouteTypes.Columns("SYSROUTETYPETYPES").Visible = False
            Me.GvRouteTypes.Columns("sCOL").Visible = False
            Me.GvRouteTypes.Columns("bSTRUCTURE").Visible = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the visible combo from an ADODB recordset and binds two hidden lists to an OleDb
    ''' DataTable built from the same ordered query, so index i in the combo is row i in both hidden
    ''' lists.
    ''' </summary>
    Public Sub popGroupMenu()
        Try
            ComGroups.Properties.Items.Clear()
            ' Hiding the text editor stops free typing, so the combo text is always one of its
            ' items.
            ComGroups.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor

            Dim strQuery As String = ""
            Dim myTableCheck As New ADODB.Recordset
            strQuery = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP"
            strQuery += "  FROM agMACHINEGROUPS   ORDER BY sGROUPNAME DESC "

            myTableCheck.Open(strQuery, mydad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
            Dim sqlMecheck As New OleDb.OleDbDataAdapter(strQuery, mydad.myOleConnection)
            Dim myDatasetMecheck As New DataTable("Groups")
            sqlMecheck.Fill(myDatasetMecheck)
            HiddenGroupIDlist.DataSource = myDatasetMecheck
            ' DisplayMember makes each hidden list's Text return the selected row's group key or
            ' default flag.
            HiddenGroupIDlist.DisplayMember = "sSYSMACHINEGROUPS"

            HiddenGroupDefault.DataSource = myDatasetMecheck
            HiddenGroupDefault.DisplayMember = "sDEFAULTGROUP"

            ' A keyset cursor reports a real RecordCount, so an empty group table skips the loop.
            If myTableCheck.RecordCount > 0 Then
                myTableCheck.MoveFirst()
                While myTableCheck.EOF = False
                    ComGroups.Properties.Items.Add(myTableCheck.Fields("Machine Group").Value)
                    myTableCheck.MoveNext()
                End While
            End If
            myTableCheck.Close()

            Dim intCountRow As Short
            ' Selecting each index fires ComGroups_EditValueChanged, which moves the hidden lists
            ' to the same row and overwrites the globals. The loop stops at the first group whose
            ' default flag reads "True". For groups ordered "B" then "A", with only A marked
            ' default, it stops at index 1. With no default, it ends on the last item.
            For intCountRow = 0 To ComGroups.Properties.Items.Count - 1
                ComGroups.SelectedIndex = intCountRow
                If HiddenGroupDefault.Text = "True" Then
                    GlobGroupname = ComGroups.Text
                    GlobGroupNumber = HiddenGroupIDlist.Text
                    Exit For
                End If
            Next intCountRow

            bGroup2 = True
            ' Re-selects the chosen group by its text and realigns the key list, so the globals
            ' match whatever the combo finally shows.
            ComGroups.Text = GlobGroupname
            HiddenGroupIDlist.SelectedIndex = ComGroups.SelectedIndex
            GlobGroupname = ComGroups.Text
            GlobGroupNumber = HiddenGroupIDlist.Text

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the group key in step with the combo by position, relying on both lists sharing the
    ''' same sort order.
    ''' </summary>
    Private Sub ComGroups_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComGroups.EditValueChanged
        HiddenGroupIDlist.SelectedIndex = ComGroups.SelectedIndex
        GlobGroupname = ComGroups.Text
        GlobGroupNumber = HiddenGroupIDlist.Text
    End Sub

    ''' <summary>
    ''' Recurses into child containers before attaching the handler, so controls at every nesting
    ''' depth get hover help.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctl As Control
        For Each ctl In ParentCont.Controls
            Dim i As Integer
            i = ctl.Controls.Count
            If i > 0 Then ItterateControls(ctl)
            Try
                AddHandler ctl.MouseHover, AddressOf Me.DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim hlptxt As String
        Try
            ' Late-bound access to Text; a control without that property falls back to "Help", and
            ' so does empty text.
            hlptxt = sender.text
        Catch ex As Exception
            hlptxt = "Help"
        End Try
        If hlptxt = "" Then hlptxt = "Help"
        ' Help is looked up by the form name and the hovered control's name.
        s3GBCode.ShowHelp(Me.Name, sender.Name, mydad, hlptxt, Nothing)
    End Sub

    Private Sub GvRouteTypes_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GvRouteTypes.FocusedRowChanged
        Try

            ' With no focused row the cell value is Nothing and ToString throws, so the Try leaves
            ' the editors unchanged.
            txtroutename.Text = (GvRouteTypes.GetFocusedRowCellValue("Name")).ToString
            ComGroups.Text = (GvRouteTypes.GetFocusedRowCellValue("Group")).ToString
            ChkX.Checked = s3GBCode.FixNullBool(GvRouteTypes.GetFocusedRowCellValue("X"))
            ChkY.Checked = s3GBCode.FixNullBool(GvRouteTypes.GetFocusedRowCellValue("Y"))
            ChkZ.Checked = s3GBCode.FixNullBool(GvRouteTypes.GetFocusedRowCellValue("Z"))
            ' Runs after the route fields are filled because it clears the sub type editors and
            ' disables BtnEdit, which is re-enabled below.
            clearDetails()
            ' routeID is looked up by route name rather than read from the hidden key column;
            ' quotes in the name are doubled so the literal stays intact.
            routeID = s3GBCode.GetID("SYSROUTETYPETYPES", "AGROUTETYPETYPES", "ROUTENAME = '" & txtroutename.Text.Replace("'", "''") & "'", mydad)
            ' The integer result is used as a Boolean, so any non-zero colour is applied and a
            ' stored 0 or null shows as Color.Empty.
            If s3GBCode.FixNullInt(GvRouteTypes.GetFocusedRowCellValue("sCOL")) Then
                ColorEdit1.Color = System.Drawing.Color.FromArgb(GvRouteTypes.GetFocusedRowCellValue("sCOL"))
            Else : ColorEdit1.Color = System.Drawing.Color.Empty
            End If
            chShowWork.Checked = s3GBCode.FixNullBool(GvRouteTypes.GetFocusedRowCellValue("bSTRUCTURE"))
            txtInfo.Text = "Viewing Sub Types for " & txtroutename.Text
            BtnEdit.Enabled = True
            ' Loads the sub type grid for the route just focused.
            getSubTypes(routeID)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The aliases Description, Code and Default are the column names the sub type delete handler
    ''' reads from grid rows. A routeID with no sub types binds an empty table.
    ''' </summary>
    Public Sub getSubTypes(ByVal routeID As Integer)
        Dim dtTypes As New DataTable
        Dim strsqlA As String
        strsqlA = "SELECT sysSTOCKWORKSUBSTYPE, sysROUTETYPETYPES, sDescription as Description, sCode as Code, sDefault as [Default] FROM agSTOCKWORKSUBSTYPE WHERE sysROUTETYPETYPES = " & routeID & " ORDER BY SCODE"
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(strsqlA, mydad.myOleConnection)
        da.Fill(dtTypes)
        gcSubTypes.DataSource = dtTypes
        gViewSubTypes.Columns("sysSTOCKWORKSUBSTYPE").Visible = False
        gViewSubTypes.Columns("sysROUTETYPETYPES").Visible = False
    End Sub

    Private Sub btnAddSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSub.Click
        Cursor.Current = Cursors.WaitCursor
        Dim sqlA As String = ""
        Dim cmd As New OleDbCommand
        cmd.Connection = mydad.myOleConnection

        If txtSubCode.Text <> "" And txtSubDesc.Text <> "" Then

            ' Code and description must be unique across every route type, not only within the
            ' current one.
            cmd.CommandText = "SELECT COUNT(sCode) FROM agSTOCKWORKSUBSTYPE WHERE SCODE = ? OR SDESCRIPTION = ?"
            cmd.Parameters.AddWithValue("@SCODE", txtSubCode.Text)
            cmd.Parameters.AddWithValue("@SDESCRIPTION", txtSubDesc.Text)
            If s3GBCode.FixNullInt(cmd.ExecuteScalar) = 0 Then
                cmd.Parameters.Clear()
                ' Counts the route's existing default sub types; this query runs before the
                ' insert, so the new row is not counted.
                cmd.CommandText = "SELECT COUNT(SCODE) FROM agSTOCKWORKSUBSTYPE WHERE sysROUTETYPETYPES = " & routeID & " AND SDEFAULT = 'TRUE'"
                'script to insert
                sqlA = "INSERT INTO agSTOCKWORKSUBSTYPE(sysSTOCKWORKSUBSTYPE, sysROUTETYPETYPES, sDescription, sCode, sDefault) VALUES (" & s3GBCode.GetNewSeed(mydad) & ", " & routeID & ", '" & s3GBCode.CheckString(txtSubDesc.Text) & "', '" & s3GBCode.CheckString(txtSubCode.Text) & "'"
                'set new as default if none selected
                If s3GBCode.FixNullInt(cmd.ExecuteScalar) = 0 Then
                    ' A route with no default yet gets the new sub type as its default, whatever
                    ' the checkbox says.
                    sqlA = sqlA & ", 'True')"
                Else
                    sqlA = sqlA & ", '" & chSubDefault.Checked & "')"
                End If
                If chSubDefault.Checked = True Then
                    ' Looks up the current default before the insert, then appends an UPDATE
                    ' clearing it to the same batch, so at most one default remains after both
                    ' statements run.
                    cmd.CommandText = "SELECT sysSTOCKWORKSUBSTYPE FROM agSTOCKWORKSUBSTYPE WHERE SDEFAULT = 'TRUE' AND sysROUTETYPETYPES = " & routeID
                    sqlA = sqlA & ";UPDATE agSTOCKWORKSUBSTYPE SET SDEFAULT = 'False' WHERE sysSTOCKWORKSUBSTYPE = " & s3GBCode.FixNullInt(cmd.ExecuteScalar)
                End If
                cmd.CommandText = sqlA
                Try
                    cmd.ExecuteScalar()
                    getSubTypes(routeID)
                    ' The grid is reloaded before the editors are cleared, so the new row appears
                    ' straight away.
                    clearDetails()
                Catch ex As Exception
                    MsgBox(ex.ToString)

                End Try
            Else
                ' Nothing is written when the code or description already exists.
                s3GBCode.cMsgBoxOK("OK", "There is already a sub type with either that code or description.", "Error", True, True)
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "Please ensure that you have entered both a code and description.", "More detail needed", True, True)
        End If

        Cursor.Current = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Reloads the row from the database, not from the grid, before editing.
    ''' </summary>
    Private Sub gViewSubTypes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gViewSubTypes.Click
        If gViewSubTypes.FocusedRowHandle > -1 Then
            Dim r As DataRow = gViewSubTypes.GetDataRow(gViewSubTypes.FocusedRowHandle)
            getSubTypeDetails(r.Item("sysSTOCKWORKSUBSTYPE"))
        End If
    End Sub
    ''' <summary>
    ''' Fills the sub type editors from the stored row and enables btnEditSub only when the key
    ''' matches a row.
    ''' </summary>
    Public Sub getSubTypeDetails(ByVal subTypeID As Integer)

        Dim myTableSubTypes As New ADODB.Recordset
        myTableSubTypes.ActiveConnection = mydad.myConnection
        myTableSubTypes.Open("SELECT * FROM agSTOCKWORKSUBSTYPE WHERE sysSTOCKWORKSUBSTYPE = " & subTypeID)

        If Not myTableSubTypes.EOF Then
            myTableSubTypes.MoveFirst()
            txtSubCode.Text = s3GBCode.FixNull(myTableSubTypes.Fields("sCode").Value)
            txtSubDesc.Text = s3GBCode.FixNull(myTableSubTypes.Fields("sDescription").Value)
            chSubDefault.Checked = s3GBCode.FixNullBool(myTableSubTypes.Fields("sDefault").Value)
            btnEditSub.Enabled = True
        End If
        myTableSubTypes.Close()

    End Sub

    Private Sub btnDelSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelSub.Click
        Cursor.Current = Cursors.WaitCursor
        Dim cmd As New OleDbCommand
        cmd.Connection = mydad.myOleConnection

        If gViewSubTypes.FocusedRowHandle > -1 Then
            Dim c As DataRow = gViewSubTypes.GetDataRow(gViewSubTypes.FocusedRowHandle)
            If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm that you wish to remove the sub type " & c.Item("Code") & "?", "Confirm Removal", False, False) = 1 Then
                ' Counts stock structure rows that use this sub type; any use blocks removal.
                cmd.CommandText = "SELECT COUNT(SSTOCKID) FROM AGSTOCKSTRUCTURE WHERE SUBTYPE = " & c.Item("sysSTOCKWORKSUBSTYPE")
                If s3GBCode.FixNullInt(cmd.ExecuteScalar) = 0 Then
                    ' The default sub type cannot be removed, so each route that has sub types
                    ' keeps a default.
                    If s3GBCode.FixNullBool(c.Item("Default")) = True Then
                        s3GBCode.cMsgBoxOK("OK", "The sub type you're trying to remove is a default sub type, please change the default sub type before removing this sub type.", "Error", True, True)
                        Exit Sub
                    Else
                        cmd.CommandText = "DELETE FROM agSTOCKWORKSUBSTYPE WHERE sysSTOCKWORKSUBSTYPE = " & c.Item("sysSTOCKWORKSUBSTYPE")
                        Try
                            ' A failed delete is silently ignored and the grid is not reloaded.
                            cmd.ExecuteScalar()
                            clearDetails()
                            getSubTypes(routeID)
                        Catch ex As Exception

                        End Try
                    End If
                Else
                    s3GBCode.cMsgBoxOK("OK", "The sub type you're trying to remove is assigned to stock items so cannot be removed.", "Error", True, True)
                    Exit Sub
                End If
            End If
        End If
        Cursor.Current = Cursors.Arrow
    End Sub

    Private Sub btnEditSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditSub.Click
        Cursor.Current = Cursors.WaitCursor
        Dim strsql As String = ""
        Dim bDontDo As Boolean = False
        Dim cmd As New OleDbCommand
        cmd.Connection = mydad.myOleConnection
        If txtSubCode.Text <> "" And txtSubDesc.Text <> "" Then

            If gViewSubTypes.FocusedRowHandle > -1 Then
                Dim c As DataRow = gViewSubTypes.GetDataRow(gViewSubTypes.FocusedRowHandle)
                If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm that you wish update the route " & c.Item("Code") & "?", "Confirm Update", False, False) = 1 Then
                    ' Excludes the row being edited, so saving it with its own unchanged code or
                    ' description passes the check.
                    cmd.CommandText = "SELECT COUNT(sCode) FROM agSTOCKWORKSUBSTYPE WHERE (SCODE = ? OR SDESCRIPTION = ?) AND sysSTOCKWORKSUBSTYPE <> " & c.Item("sysSTOCKWORKSUBSTYPE")
                    cmd.Parameters.AddWithValue("@SCODE", txtSubCode.Text)
                    cmd.Parameters.AddWithValue("@SDESCRIPTION", txtSubDesc.Text)
                    If s3GBCode.FixNullInt(cmd.ExecuteScalar) = 0 Then
                        cmd.Parameters.Clear()
                        cmd.CommandText = "SELECT SDEFAULT FROM agSTOCKWORKSUBSTYPE WHERE sysSTOCKWORKSUBSTYPE = " & c.Item("sysSTOCKWORKSUBSTYPE")
                        ' When the row is currently the default and the box is unticked, the
                        ' default flag is left out of the UPDATE, but the new code and description
                        ' are still saved.
                        If s3GBCode.FixNullBool(cmd.ExecuteScalar) = True And chSubDefault.Checked = False Then
                            s3GBCode.cMsgBoxOK("OK", "You have unselected this sub type as a default, you must have a default sub type.", "Error", True, True)
                            bDontDo = True
                        End If
                        strsql = "UPDATE agSTOCKWORKSUBSTYPE SET SDESCRIPTION = '" & s3GBCode.CheckString(txtSubDesc.Text) & "', SCODE = '" & s3GBCode.CheckString(txtSubCode.Text) & "'"

                        If bDontDo = False Then
                            strsql = strsql & ", sDEFAULT = '" & chSubDefault.Checked & "' "
                        End If
                        strsql = strsql & " WHERE sysSTOCKWORKSUBSTYPE = " & c.Item("sysSTOCKWORKSUBSTYPE")

                        If chSubDefault.Checked = True Then
                            ' Finds any other default of the same route and appends an UPDATE
                            ' clearing it, so ticking Default moves the default to this row.
                            cmd.CommandText = "SELECT sysSTOCKWORKSUBSTYPE FROM agSTOCKWORKSUBSTYPE WHERE SDEFAULT = 'TRUE' AND sysROUTETYPETYPES = " & routeID & " AND sysSTOCKWORKSUBSTYPE <> " & c.Item("sysSTOCKWORKSUBSTYPE")
                            strsql = strsql & ";UPDATE agSTOCKWORKSUBSTYPE SET SDEFAULT = 'False' WHERE sysSTOCKWORKSUBSTYPE = " & s3GBCode.FixNullInt(cmd.ExecuteScalar)
                        End If

                        cmd.CommandText = strsql
                        Try
                            cmd.ExecuteScalar()
                            ' The editors keep their values after a successful update.
                            getSubTypes(routeID)
                        Catch ex As Exception
                            MsgBox(ex.ToString)

                        End Try
                    End If
                End If
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "Please ensure that you have entered both a code and description.", "More detail needed", True, True)
        End If


        Cursor.Current = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Clears the sub type editors and disables the route edit button; btnEditSub is disabled
    ''' separately by the clear buttons.
    ''' </summary>
    Public Sub clearDetails()
        txtSubCode.Text = ""
        txtSubDesc.Text = ""
        chSubDefault.Checked = False
        BtnEdit.Enabled = False
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        clearDetails()
        btnEditSub.Enabled = False
    End Sub
    Private Sub BtnClear2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear2.Click
        txtroutename.Text = ""
        ComGroups.Text = ""
        ' A newly constructed Color equals Color.Empty, which clears the colour picker.
        Dim mycolor As New System.Drawing.Color
        ColorEdit1.Color = mycolor
        chShowWork.Checked = False
        ChkX.Checked = False
        ChkY.Checked = False
        ChkZ.Checked = False
        txtInfo.Text = ""
        Dim dt As New DataTable
        ' Binding an empty table empties the sub type grid without changing routeID.
        gcSubTypes.DataSource = dt
        clearDetails()
        btnEditSub.Enabled = False

    End Sub
End Class
