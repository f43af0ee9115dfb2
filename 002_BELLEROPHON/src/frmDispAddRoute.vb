' Lets a user build, edit and delete dispatch routes: one list shows routes from s3DISPROUTES, the
' other holds the ordered way points being edited. FormStart fills the route list and the
' order-type tick boxes, and only after that clears bLoad, so the enabled-only filter requeries
' the list from then on. Each way point is checked against s3UKPOST through CheckExists, which
' also sets the shared myGridRef that AddWayPoint copies into the grid's easting and northing
' columns. Saving writes the route row, then its order-type links, then one way-point row per list
' item in list order. Deleting removes the way points before the route.
Imports System.Data.OleDb
Public Class frmDispAddRoute
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Owning main form. Every query here runs on its ADO connection myConnection or its OLE DB
    ''' connection myOleConnection, and its UserId is stamped into rADDBY and rMODBY.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Its bAddRoute flag is set to False when this form is disposed.
    ''' </summary>
    Public mymum As frmDispManageRoutes
    Public MainForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Order number that the next added way point will show in column 0. It starts at 1, goes up on
    ''' each add and down on each remove, and ResetRoute sets it back to 1. GetRouteInfo sets it to
    ''' the last loaded WAYORDER plus one. Once two points exist it is 3, which is the test that
    ''' enables the order buttons.
    ''' </summary>
    Private myOrder As Short = 1
    Private myStartCodeFound As Boolean = False
    Private myEndCodeFound As Boolean = False
    ''' <summary>
    ''' Easting and northing of the last location looked up. CheckExists or ConvertGridRef set it,
    ''' and AddWayPoint reads it into columns 6 and 7.
    ''' </summary>
    Private myGridRef As GridRef
    ''' <summary>
    ''' Route name as GetRouteInfo loaded it, so that an update which keeps the same name skips the
    ''' duplicate-name query.
    ''' </summary>
    Private myOriginalRouteName As String
    ''' <summary>
    ''' Set by every TextChanged of txtRouteName, including the one fired when GetRouteInfo writes
    ''' the loaded name. ResetRoute clears it.
    ''' </summary>
    Private bRouteNameChanged As Boolean = False
    ''' <summary>
    ''' True until FormStart has run, which stops cbShowEnabled_CheckedChanged from requerying while
    ''' the form is being set up.
    ''' </summary>
    Private bLoad As Boolean = True
#End Region

    ''' <summary>
    ''' Paints a diagonal gradient from white to the standard colour over the whole client area. On
    ''' Error Resume Next lets any failure in building or using the brush pass silently, so only the
    ''' base background is left.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim myBrush As New Drawing2D.LinearGradientBrush( _
                            Me.ClientRectangle, _
                            Color.White, _
                            Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
                            Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' The gradient is skipped when bRemote is set, so only the plain base background shows.
        If Not bRemote Then e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        myBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Two clean-up steps, each in its own Try so that a failure in the first (for example mymum
    ''' never set) does not stop the screen being unregistered.
    ''' </summary>
    Private Sub frmDispAddRoute_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bAddRoute = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on Load and applies the common skin.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Entry point for whoever opens the form. It must run after myDad is set, because both
    ''' population routines query myDad's connection.
    ''' </summary>
    Public Sub FormStart()
        PopRoutesLIST()
        PopOrdTypes()
        bLoad = False
    End Sub
    ''' <summary>
    ''' Rebuilds lviewRoutes from s3DISPROUTES sorted by name. Column 0 holds the route SYSID, then
    ''' come name and description. Enabled routes are shown in green and the rest in dark red.
    ''' </summary>
    Private Sub PopRoutesLIST()
        Try
            Dim I As Short
            Dim myFilterStr As String
            Dim myStatus As Color
            Dim myRS As New ADODB.Recordset
            Dim myQueryS As String
            myFilterStr = ""
            ' Compares against the text 'True' because SaveRoute stores rENABLED as
            ' Checked.ToString, i.e. "True" or "False".
            If cbShowEnabled.Checked Then myFilterStr = "WHERE rENABLED='True'"
            myQueryS = "SELECT * FROM s3DISPROUTES " & myFilterStr & " ORDER BY rROUTENAME"

            myRS.Open(myQueryS, myDad.myConnection, _
            ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            lviewRoutes.Items.Clear()
            If myRS.RecordCount > 0 Then
                Dim myRouteID As Long
                myRS.MoveFirst()
                For I = 1 To myRS.RecordCount
                    If FixNullBool(myRS.Fields("rENABLED").Value) Then
                        myStatus = Color.Green
                    Else
                        myStatus = Color.DarkRed
                    End If

                    myRouteID = myRS.Fields("SYSID").Value

                    ' The route SYSID is kept as item text. SaveRoute, btnDelRoute_Click and
                    ' GetRouteInfo read it back as the key in their WHERE clauses.
                    Dim lvwItem As New ListViewItem(CStr(myRouteID))
                    lvwItem.ForeColor = myStatus
                    lvwItem.SubItems.Add(myRS.Fields("rROUTENAME").Value)
                    lvwItem.SubItems.Add(myRS.Fields("rROUTEDESC").Value)

                    lviewRoutes.Items.AddRange(New ListViewItem() {lvwItem})

                    myRS.MoveNext()
                Next
            End If
            myRS.Close()
        Catch ex As Exception
            ' Any failure, including the query failing to open, shows one message and leaves the
            ' list as far as it had been built.
            cMsgBoxOK("Ok", "There was an Error Populating the Routes List.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnAddPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPoint.Click
        AddWayPoint("ADD")
    End Sub

    Private Sub btnUpdatePoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdatePoint.Click
        AddWayPoint("UPDATE")
        ' Disabled after each update, so changing another point needs a fresh double-click, which
        ' re-enables it.
        btnUpdatePoint.Enabled = False
    End Sub

    ''' <summary>
    ''' Validates in a fixed chain, and each step runs only if every earlier one passed: some
    ''' location given, post code lookup, grid-ref conversion, town lookup, then radial distance.
    ''' ADD appends a row with columns order, code, ref, city, description, distance, easting,
    ''' northing. UPDATE overwrites columns 1 to 7 of the selected row and keeps its order number.
    ''' </summary>
    Private Sub AddWayPoint(ByVal myMode As String)
        Dim bErr As Boolean = False
        If Not bErr Then
            If txtWayCode.Text = "" And txtWayRef.Text = "" And txtWayCity.Text = "" Then
                bErr = True
                cMsgBoxOK("Ok", "You must Enter either a Post Code, Grid Ref or City/Town Name.", "Error", False, False)
            End If
        End If

        If Not bErr Then
            If txtWayCode.Text <> "" Then
                Dim Result As String = ""
                ' Exact match on PCD. On success CheckExists writes the address into txtWayAddress
                ' and the coordinates into myGridRef.
                Result = CheckExists("SELECT TOP 1 * FROM s3UKPOST WHERE PCD=?", txtWayCode.Text, txtWayAddress)
                If Result = "NOT FOUND" Then
                    cMsgBoxOK("Ok", "The Post Code you are trying to Add as a Way Point does not exist. Please check and re-enter.", "Error", False, False)
                    txtWayAddress.Text = ""
                    bErr = True
                End If
            End If
        End If
        If Not bErr Then
            ' A grid reference is not looked up. ConvertGridRef alone produces myGridRef from the
            ' typed text.
            If txtWayRef.Text <> "" Then myGridRef = ConvertGridRef(txtWayRef.Text, myDad)
        End If
        If Not bErr Then
            If txtWayCity.Text <> "" Then
                Dim Result As String = ""
                ' Fetches up to 50 rows for the town, and CheckExists uses the first of them that
                ' has both GRE and GRN. For example, if rows 1 to 3 lack GRN and row 4 has both,
                ' row 4's address and coordinates are used.
                Result = CheckExists("SELECT TOP 50 * FROM s3UKPOST WHERE TWN=?", txtWayCity.Text, txtWayAddress)
                If Result = "NOT FOUND" Then
                    cMsgBoxOK("Ok", "The City/Town you are trying to Add as a Way Point does not exist. Please check and re-enter.", "Error", False, False)
                    txtWayAddress.Text = ""
                    bErr = True
                End If
            End If
        End If
        If Not bErr Then
            ' Only emptiness is checked here. The KeyPress filter already limits the box to
            ' digits, so the later CDbl in SaveRoute gets a number.
            If txtWayPointDist.Text = "" Then
                cMsgBoxOK("Ok", "You must enter a Radial Distance for the Way Point.", "Error", False, False)
                bErr = True
            End If
        End If

        If Not bErr Then
            If myMode = "ADD" Then
                ' With two points already listed, myOrder is 3, so the new row shows 3 and myOrder
                ' becomes 4.
                Dim lvwItem As New ListViewItem(CStr(myOrder))
                lvwItem.SubItems.Add(txtWayCode.Text)
                lvwItem.SubItems.Add(txtWayRef.Text)
                lvwItem.SubItems.Add(txtWayCity.Text)
                lvwItem.SubItems.Add(txtWayDesc.Text)
                lvwItem.SubItems.Add(txtWayPointDist.Text)
                lvwItem.SubItems.Add(CStr(myGridRef.E))
                lvwItem.SubItems.Add(CStr(myGridRef.N))

                lviewWayPoints.Items.AddRange(New ListViewItem() {lvwItem})

                myOrder += 1
            End If
            ' Needs a selected row. btnUpdatePoint is enabled only by a double-click on a row and
            ' is disabled again on any selection change, so the row being edited is the one
            ' loaded.
            If myMode = "UPDATE" Then

                With lviewWayPoints
                    .SelectedItems(0).SubItems(1).Text = txtWayCode.Text
                    .SelectedItems(0).SubItems(2).Text = txtWayRef.Text
                    .SelectedItems(0).SubItems(3).Text = txtWayCity.Text
                    .SelectedItems(0).SubItems(4).Text = txtWayDesc.Text
                    .SelectedItems(0).SubItems(5).Text = txtWayPointDist.Text
                    .SelectedItems(0).SubItems(6).Text = CStr(myGridRef.E)
                    .SelectedItems(0).SubItems(7).Text = CStr(myGridRef.N)
                End With
            End If
            ' Inputs are cleared only on success, so after an error message the user can correct
            ' what was typed.
            txtWayCode.Text = ""
            txtWayRef.Text = ""
            txtWayCity.Text = ""
            txtWayDesc.Text = ""
            txtWayPointDist.Text = ""
            txtWayCode.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Returns "OK" or "NOT FOUND". It also writes the address into myTextBox and sets myGridRef as
    ''' side effects. The search text is passed as a single adVarWChar parameter bound to the ? in
    ''' myFilter. The return value is set to "NOT FOUND" first, so an exception shows its own
    ''' message and the caller then also reports not found.
    ''' </summary>
    Private Function CheckExists(ByVal myFilter As String, ByVal mySearchText As String, ByVal myTextBox As System.Windows.Forms.TextBox) As String
        Dim ChkError As New ADODB.Recordset
        Dim ChkErrorCmd As New ADODB.Command
        CheckExists = "NOT FOUND"
        Dim sAddress As String = ""
        Try
            ChkErrorCmd.ActiveConnection = myDad.myConnection
            ChkErrorCmd.CommandText = myFilter
            ' Math.Max keeps the declared parameter size at least 1 when the search text is empty.
            ' For example, the double-click handler passes an empty post code for grid-ref and
            ' town points.
            ChkErrorCmd.Parameters.Append(ChkErrorCmd.CreateParameter("SearchText", ADODB.DataTypeEnum.adVarWChar, _
            ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, mySearchText.Length), mySearchText))

            ChkError.Open(ChkErrorCmd, System.Reflection.Missing.Value, ADODB.CursorTypeEnum.adOpenDynamic, _
            ADODB.LockTypeEnum.adLockOptimistic)

            If ChkError.RecordCount > 0 Then
                ChkError.MoveFirst()
                Dim bFound As Boolean = False
                ' Skips rows where either grid column is null. It stops at the first row with
                ' both, or at EOF.
                Do
                    If ChkError.Fields("GRE").Value Is System.DBNull.Value Or ChkError.Fields("GRN").Value Is System.DBNull.Value Then
                        ChkError.MoveNext()
                    Else
                        bFound = True
                    End If
                Loop Until bFound Or ChkError.EOF
                If bFound Then
                    CheckExists = "OK"
                    ' The address is built as street, locality, town, county, then the searched
                    ' text. For example, STR "S", empty DLO, TWN "T", CTT "C" and search "X" give
                    ' "S, , T, C, X".
                    sAddress = sAddress & FixNull(ChkError.Fields("STR").Value) & ", "
                    sAddress = sAddress & FixNull(ChkError.Fields("DLO").Value) & ", "
                    sAddress = sAddress & FixNull(ChkError.Fields("TWN").Value) & ", "
                    sAddress = sAddress & FixNull(ChkError.Fields("CTT").Value) & ", "
                    sAddress = sAddress & mySearchText
                    myTextBox.Text = sAddress

                    myGridRef.E = ChkError.Fields("GRE").Value
                    myGridRef.N = ChkError.Fields("GRN").Value
                Else
                    ' Rows were found but none had both coordinates. The grid ref is zeroed and
                    ' the address box blanked, and the result stays "NOT FOUND".
                    myGridRef.E = 0
                    myGridRef.N = 0
                    myTextBox.Text = sAddress
                End If
            Else
                myGridRef.E = 0
                myGridRef.N = 0
                myTextBox.Text = sAddress
            End If
            ChkError.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error checking the Post Code or City exists.", "Error", False, False)
        End Try
    End Function

    ''' <summary>
    ''' Copies the selected point back into the inputs for editing. The post-code lookup runs first
    ''' to refresh txtWayAddress and myGridRef; for grid-ref or town points the code is empty, so it
    ''' finds nothing and zeroes myGridRef until the update repeats the proper lookup. Each radio
    ''' set here clears the other two boxes through its CheckedChanged handler before this code
    ''' fills its own box.
    ''' </summary>
    Private Sub lviewWayPoints_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewWayPoints.DoubleClick
        If lviewWayPoints.SelectedItems.Count > 0 Then
            CheckExists("SELECT TOP 1 * FROM s3UKPOST WHERE PCD=?", lviewWayPoints.SelectedItems(0).SubItems(1).Text, txtWayAddress)
            With lviewWayPoints
                If .SelectedItems(0).SubItems(1).Text <> "" Then
                    rbPostCode.Checked = True
                    txtWayCode.Text = .SelectedItems(0).SubItems(1).Text
                End If
                If .SelectedItems(0).SubItems(2).Text <> "" Then
                    rbGridRef.Checked = True
                    txtWayRef.Text = .SelectedItems(0).SubItems(2).Text
                End If
                If .SelectedItems(0).SubItems(3).Text <> "" Then
                    rbCity.Checked = True
                    txtWayCity.Text = .SelectedItems(0).SubItems(3).Text
                End If
                txtWayDesc.Text = .SelectedItems(0).SubItems(4).Text
                txtWayPointDist.Text = .SelectedItems(0).SubItems(5).Text
            End With
            btnUpdatePoint.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Selecting a row enables Remove. The order buttons are enabled only when myOrder is above 2,
    ''' i.e. at least two points exist.
    ''' </summary>
    Private Sub lviewWayPoints_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewWayPoints.SelectedIndexChanged
        If lviewWayPoints.SelectedItems.Count > 0 Then
            btnRemovePoint.Enabled = True
            btnUpdatePoint.Enabled = False
            If myOrder > 2 Then
                btnOrderUp.Enabled = True
                btnOrderDown.Enabled = True
            End If
        Else
            btnRemovePoint.Enabled = False
            btnOrderUp.Enabled = False
            btnOrderDown.Enabled = False
            btnUpdatePoint.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A result of 1 from cMsgBox is taken as the first button, Yes.
    ''' </summary>
    Private Sub btnRemovePoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemovePoint.Click
        If cMsgBox("Yes", "No", "Remove this Way Point?", "Confirm Remove", False, False) = 1 Then
            lviewWayPoints.SelectedItems(0).Remove()
            ' After the removal the remaining rows are renumbered 1 to n. For example, removing
            ' order 2 from 1,2,3 leaves 1,2, and myOrder goes from 4 to 3.
            myOrder -= 1
            ' reset order
            Dim I As Short
            For I = 0 To lviewWayPoints.Items.Count - 1
                lviewWayPoints.Items(I).SubItems(0).Text = I + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Moves a row by swapping the text of every column with its neighbour rather than moving the
    ''' item itself. The selected row's order number is adjusted before the swap and again after it,
    ''' so both rows end with correct numbers. For example, moving up the row at index 2 holding
    ''' "3": it becomes "2", the swap leaves "2" on both rows, then the still-selected lower row is
    ''' raised back to "3". The moved contents sit at index 1 with "2".
    ''' </summary>
    Private Sub MoveListViewItem(ByRef lv As ListView, ByVal moveUp As Boolean, ByVal myTableName As String, ByVal myFieldName As String)
        Try
            ' determine selected item index in ListView
            With lv
                Dim ndx As Integer = .SelectedItems(0).Index
                If moveUp Then
                    ' action not allowed if item already at top
                    If ndx = 0 Then Exit Sub
                    ' decrease order for item to move (index will decrease)
                    .SelectedItems(0).SubItems(0).Text = CDbl(.SelectedItems(0).SubItems(0).Text) - 1

                    ' swap the contents of item to move with that of
                    ' item above it in ListView
                    Dim i As Integer
                    Dim tempString As String
                    ' Uses the selected row's column count. Rows added by AddWayPoint and by
                    ' GetRouteInfo both have 8 columns, so the neighbour has the same.
                    For i = 0 To .Items(ndx).SubItems.Count - 1
                        tempString = .Items(ndx - 1).SubItems(i).Text
                        .Items(ndx - 1).SubItems(i).Text = .Items(ndx).SubItems(i).Text
                        .Items(ndx).SubItems(i).Text = tempString
                    Next
                    ' adjust ListView selection
                    .SelectedItems(0).SubItems(0).Text = CDbl(.SelectedItems(0).SubItems(0).Text) + 1
                    ' Selects the row the contents moved to, so repeated clicks keep moving the
                    ' same point.
                    .Items(ndx - 1).Selected = True
                    .Refresh()
                    .Focus()
                Else
                    ' action not allowed if item already at bottom
                    If ndx = .Items.Count - 1 Then Exit Sub
                    ' Mirror of the upward case: plus one now, swap with the row below, then minus
                    ' one on the row left behind.
                    .SelectedItems(0).SubItems(0).Text = CDbl(.SelectedItems(0).SubItems(0).Text) + 1

                    ' code similar to above but table is reversed
                    Dim i As Integer
                    Dim tempString As String
                    For i = 0 To .Items(ndx).SubItems.Count - 1
                        tempString = .Items(ndx + 1).SubItems(i).Text
                        .Items(ndx + 1).SubItems(i).Text = .Items(ndx).SubItems(i).Text
                        .Items(ndx).SubItems(i).Text = tempString
                    Next

                    ' adjust ListView selection
                    .SelectedItems(0).SubItems(0).Text = CDbl(.SelectedItems(0).SubItems(0).Text) - 1
                    .Items(ndx + 1).Selected = True
                    .Refresh()
                    .Focus()
                End If
            End With
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Changing Order of Item.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnOrderUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrderUp.Click
        MoveListViewItem(lviewWayPoints, True, "s3ORDERSTATUS", "sORDER")

    End Sub

    Private Sub btnOrderDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrderDown.Click
        MoveListViewItem(lviewWayPoints, False, "s3ORDERSTATUS", "sORDER")
    End Sub

    Private Sub btnSaveRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveRoute.Click
        SaveRoute("NEW", "Save", "Saved", "Saving")
    End Sub

    Private Sub btnUpdateRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateRoute.Click
        SaveRoute("UPDATE", "Update", "Updated", "Updating")
    End Sub
    ''' <summary>
    ''' Runs every check before any write: non-blank name, duplicate name, at least two way points,
    ''' then confirmation. Only if all pass does it write, in this order: for UPDATE, delete the old
    ''' way points; insert or update the route row; rewrite the order-type links; insert every
    ''' listed way point. It finishes by resetting the form and reloading the route list.
    ''' </summary>
    Private Sub SaveRoute(ByVal myStatus As String, ByVal myMsg1 As String, ByVal myMsg2 As String, ByVal myMsg3 As String)
        ' myStatus is either NEW or UPDATE
        Dim bErr As Boolean = False
        Dim bNameCheck As Boolean = True
        If txtRouteName.Text = "" Then
            bErr = True
            cMsgBoxOK("Ok", "You must give this Route a Name.", "Blank Route Name", False, False)
        End If
        If Not bErr Then
            ' The duplicate query runs only when the name box changed since the last load or
            ' reset. For example, load route "A" and update it still named "A": no query. Rename
            ' it to "B": B is checked.
            If bRouteNameChanged Then
                If myStatus = "UPDATE" Then
                    If myOriginalRouteName = txtRouteName.Text Then
                        bNameCheck = False
                    End If
                End If
                If bNameCheck Then
                    Dim myRS As New ADODB.Recordset
                    Dim myQueryS As String
                    Dim myNameCmd As New ADODB.Command
                    myQueryS = "SELECT rROUTENAME FROM s3DISPROUTES WHERE rROUTENAME=?"
                    myNameCmd.ActiveConnection = myDad.myConnection
                    myNameCmd.CommandText = myQueryS
                    myNameCmd.Parameters.Append(myNameCmd.CreateParameter("RouteName", ADODB.DataTypeEnum.adVarWChar, _
                    ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, txtRouteName.Text.Length), txtRouteName.Text))

                    myRS.Open(myNameCmd, System.Reflection.Missing.Value, _
                    ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                    ' Any existing row with this name rejects the save.
                    If myRS.RecordCount > 0 Then
                        cMsgBoxOK("Ok", "The Route Name you are trying to add already exists.", "Duplicate Route Name", False, False)
                        bErr = True
                    End If
                    myRS.Close()
                End If
            End If


        End If
        If Not bErr Then
            ' Two points is the minimum, being a start and an end.
            If lviewWayPoints.Items.Count < 2 Then
                bErr = True
                cMsgBoxOK("Ok", "You must Add at least a Start Point and End Point to this Route before you can " & myMsg1 & " it.", "Way Point Error", False, False)
            End If
        End If
        If Not bErr Then
            If cMsgBox("Yes", "No", "Are you sure you want to " & myMsg1 & " this Route?", "Confirm " & myMsg1, False, False) = 1 Then
                bErr = False
            Else
                bErr = True
            End If
        End If
        If Not bErr Then
            'proceed

            ' ## START THE DATABASE SAVE PROCESS ##
            Try
                Dim myUpdateCmd As New OleDbCommand
                Dim myUpdateSQL As String
                With myDad
                    If myStatus = "UPDATE" Then
                        ' All of the route's way points are deleted here and re-inserted below
                        ' from the list with new SYSIDs. This needs the loaded route to still be
                        ' selected in lviewRoutes, which the Update button's enabling ensures.
                        myUpdateSQL = "DELETE FROM s3DISPROUTESWAYPOINTS WHERE rROUTEID=" & lviewRoutes.SelectedItems(0).SubItems(0).Text
                        myUpdateCmd.CommandText = myUpdateSQL
                        myUpdateCmd.Connection = .myOleConnection
                        myUpdateCmd.ExecuteScalar()
                    End If
                    Dim myRouteID As Long
                    If myStatus = "NEW" Then
                        Dim mySeed As Long
                        ' A new route gets a fresh id from GetNewSeed. An update reuses the SYSID
                        ' held in column 0 of the selected route.
                        mySeed = GetNewSeed(myDad)
                        myRouteID = mySeed.ToString
                    Else
                        myRouteID = lviewRoutes.SelectedItems(0).SubItems(0).Text
                    End If
                    Dim myRouteName As String
                    Dim myRouteDesc As String
                    myRouteName = txtRouteName.Text
                    myRouteDesc = txtRouteDesc.Text

                    If myStatus = "NEW" Then
                        myUpdateSQL = "INSERT INTO s3DISPROUTES (SYSID,rROUTENAME,rROUTEDESC,rCOLOR,rADDBY,rADATETIME,rMODBY,"
                        myUpdateSQL = myUpdateSQL & "rMDATETIME,rHIDE,rFORCE,rKIT,rBED,rBATH,rENABLED) VALUES ("
                        ' OLE DB binds ? placeholders by position and not by name, so the
                        ' AddWithValue calls must stay in the same order as the column list.
                        myUpdateSQL = myUpdateSQL & "?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                        myUpdateCmd.CommandText = myUpdateSQL
                        myUpdateCmd.Connection = .myOleConnection
                        myUpdateCmd.Parameters.Clear()
                        myUpdateCmd.Parameters.AddWithValue("@SYSID", myRouteID)
                        myUpdateCmd.Parameters.AddWithValue("@rROUTENAME", myRouteName)
                        myUpdateCmd.Parameters.AddWithValue("@rROUTEDESC", myRouteDesc)
                        myUpdateCmd.Parameters.AddWithValue("@rCOLOR", txtColor.BackColor.ToArgb)
                        myUpdateCmd.Parameters.AddWithValue("@rADDBY", myDad.UserId)
                        ' Dates are stored as "MM/dd/yyyy HH:mm" text, and the flags as the
                        ' strings "True" or "False" that PopRoutesLIST filters on.
                        myUpdateCmd.Parameters.AddWithValue("@rADATETIME", Format(Now, "MM/dd/yyyy HH:mm"))
                        myUpdateCmd.Parameters.AddWithValue("@rMODBY", myDad.UserId)
                        myUpdateCmd.Parameters.AddWithValue("@rMDATETIME", Format(Now, "MM/dd/yyyy HH:mm"))
                        myUpdateCmd.Parameters.AddWithValue("@rHIDE", cbHide.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rFORCE", cbForce.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rKIT", chkKit.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rBED", chkBed.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rBATH", chkBath.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rENABLED", cbEnabled.Checked.ToString)
                        myUpdateCmd.ExecuteScalar()
                        ' check the types they have
                        SaveNewRouteTypes(myRouteID.ToString)
                    Else
                        ' update the existing one
                        myUpdateSQL = "UPDATE s3DISPROUTES SET rROUTENAME = ?,"
                        myUpdateSQL = myUpdateSQL & "rROUTEDESC=?,"
                        myUpdateSQL = myUpdateSQL & "rCOLOR=?,"
                        myUpdateSQL = myUpdateSQL & "rMODBY=?,"
                        myUpdateSQL = myUpdateSQL & "rHIDE=?,"
                        myUpdateSQL = myUpdateSQL & "rFORCE=?,"
                        myUpdateSQL = myUpdateSQL & "rKIT=?,"
                        myUpdateSQL = myUpdateSQL & "rBED=?,"
                        myUpdateSQL = myUpdateSQL & "rBATH=?,"
                        myUpdateSQL = myUpdateSQL & "rENABLED=?,"
                        myUpdateSQL = myUpdateSQL & "rMDATETIME=? "
                        myUpdateSQL = myUpdateSQL & "WHERE SYSID=?"
                        myUpdateCmd.CommandText = myUpdateSQL
                        myUpdateCmd.Connection = .myOleConnection
                        ' rADDBY and rADATETIME are not in the SET list, so the creator is kept.
                        ' The parameters follow the SET order, with SYSID last for the WHERE
                        ' clause.
                        myUpdateCmd.Parameters.Clear()
                        myUpdateCmd.Parameters.AddWithValue("@rROUTENAME", myRouteName)
                        myUpdateCmd.Parameters.AddWithValue("@rROUTEDESC", myRouteDesc)
                        myUpdateCmd.Parameters.AddWithValue("@rCOLOR", txtColor.BackColor.ToArgb)
                        myUpdateCmd.Parameters.AddWithValue("@rMODBY", myDad.UserId)
                        myUpdateCmd.Parameters.AddWithValue("@rHIDE", cbHide.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rFORCE", cbForce.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rKIT", chkKit.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rBED", chkBed.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rBATH", chkBath.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rENABLED", cbEnabled.Checked.ToString)
                        myUpdateCmd.Parameters.AddWithValue("@rMDATETIME", Format(Now, "MM/dd/yyyy HH:mm"))
                        myUpdateCmd.Parameters.AddWithValue("@SYSID", myRouteID)
                        myUpdateCmd.ExecuteScalar()
                        ' check the types they have
                        SaveNewRouteTypes(myRouteID.ToString)
                    End If

                    Dim i As Short
                    ' Each point gets its own new SYSID. rORDER comes from column 0, so the order
                    ' saved is the list's order after any moves and removals. Columns map as 1
                    ' code, 2 ref, 3 city, 4 description, 5 distance, 6 easting, 7 northing.
                    If lviewWayPoints.Items.Count > 0 Then
                        For i = 0 To lviewWayPoints.Items.Count - 1
                            ' insert the new way points
                            Dim myNewPointID As Long
                            Dim mySeed2 As Long = GetNewSeed(myDad)
                            myNewPointID = mySeed2.ToString

                            Dim myWayCode As String = lviewWayPoints.Items(i).SubItems(1).Text
                            Dim myWayRef As String = lviewWayPoints.Items(i).SubItems(2).Text
                            myUpdateSQL = "INSERT INTO s3DISPROUTESWAYPOINTS (SYSID,rROUTEID,rORDER,rWAYCODE,rWAYREF,rWAYCITY,rWAYREFE,"
                            myUpdateSQL = myUpdateSQL & "rWAYREFN,rWAYDIST,rWAYDESC) VALUES ("
                            myUpdateSQL = myUpdateSQL & "?,?,?,?,?,?,?,?,?,?)"
                            myUpdateCmd.CommandText = myUpdateSQL
                            myUpdateCmd.Connection = .myOleConnection
                            myUpdateCmd.Parameters.Clear()
                            myUpdateCmd.Parameters.AddWithValue("@SYSID", myNewPointID)
                            myUpdateCmd.Parameters.AddWithValue("@rROUTEID", myRouteID)
                            myUpdateCmd.Parameters.AddWithValue("@rORDER", CDbl(lviewWayPoints.Items(i).SubItems(0).Text))
                            myUpdateCmd.Parameters.AddWithValue("@rWAYCODE", myWayCode)
                            myUpdateCmd.Parameters.AddWithValue("@rWAYREF", myWayRef)
                            myUpdateCmd.Parameters.AddWithValue("@rWAYCITY", lviewWayPoints.Items(i).SubItems(3).Text)
                            myUpdateCmd.Parameters.AddWithValue("@rWAYREFE", CDbl(lviewWayPoints.Items(i).SubItems(6).Text))
                            myUpdateCmd.Parameters.AddWithValue("@rWAYREFN", CDbl(lviewWayPoints.Items(i).SubItems(7).Text))
                            myUpdateCmd.Parameters.AddWithValue("@rWAYDIST", CDbl(lviewWayPoints.Items(i).SubItems(5).Text))
                            myUpdateCmd.Parameters.AddWithValue("@rWAYDESC", lviewWayPoints.Items(i).SubItems(4).Text)
                            myUpdateCmd.ExecuteScalar()

                        Next
                    End If

                    ' ResetRoute clears the editing state, and PopRoutesLIST then shows the saved
                    ' name, description and colour.
                    ResetRoute()
                    PopRoutesLIST()

                    cMsgBoxOK("Ok", "The Route has been " & myMsg2 & ".", myMsg1 & " Success", False, False)

                End With
            Catch ex As Exception
                ' Any exception ends the remaining statements. Statements already run are not
                ' undone by this handler.
                cMsgBoxOK("Ok", "There was an Error " & myMsg3 & " the Route.", "Error", False, False)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Replaces the route's order-type links: it deletes all of them, then inserts one row per
    ''' ticked box with the box's Tag as iORDLVL1ID. A failing delete is ignored. A failing insert
    ''' shows a message and the loop carries on. For example, three types with two ticked run one
    ''' delete and two inserts.
    ''' </summary>
    Private Sub SaveNewRouteTypes(ByVal myRouteID As String)
        Dim myOrdType As DevExpress.XtraEditors.CheckEdit
        Dim myUpdateSQL As String = ""
        Dim myUpdateCmd As New System.Data.OleDb.OleDbCommand
        myUpdateCmd.Connection = myDad.myOleConnection
        myUpdateSQL = "DELETE FROM agDISPROUTETYPES WHERE iROUTEID=" & myRouteID
        myUpdateCmd.CommandText = myUpdateSQL
        Try
            myUpdateCmd.ExecuteScalar()
        Catch ex As Exception

        End Try
        ' Every control in xscTypes is taken as a CheckEdit. PopOrdTypes clears the panel and adds
        ' only CheckEdits, which keeps this cast valid.
        For Each myOrdType In xscTypes.Controls
            If myOrdType.Checked Then
                myUpdateSQL = "INSERT INTO agDISPROUTETYPES (SYSDISPROUTETYPES,iROUTEID,iORDLVL1ID) VALUES ("
                myUpdateSQL = myUpdateSQL & s3GBCode.GetNewSeed(myDad).ToString & ","
                myUpdateSQL = myUpdateSQL & myRouteID & ","

                myUpdateSQL = myUpdateSQL & myOrdType.Tag.ToString & ")"
                myUpdateCmd.CommandText = myUpdateSQL
                Try
                    myUpdateCmd.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error saving the route type details.", "Error", False, False)
                End Try
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the form to a blank new-route state. It empties the text boxes placed directly on
    ''' pMain, ticks all three service types and all order types, sets the colour to blue and the
    ''' flags to not hidden, not forced and enabled. It disables Update and Delete, so only a new
    ''' save is possible until a route is double-clicked.
    ''' </summary>
    Private Sub ResetRoute()
        Dim myTxtBox As System.Windows.Forms.Control
        For Each myTxtBox In pMain.Controls
            If TypeOf myTxtBox Is System.Windows.Forms.TextBox Then
                myTxtBox.Text = ""
            End If
        Next
        ' default the service types
        chkKit.Checked = True
        chkBed.Checked = True
        chkBath.Checked = True
        Call ClearOrdTypeTicks(True)
        btnOrderUp.Enabled = False
        btnOrderDown.Enabled = False
        btnRemovePoint.Enabled = False
        btnUpdateRoute.Enabled = False
        btnDelRoute.Enabled = False
        ' Cleared after the clearing loop, so a TextChanged raised by emptying the route name
        ' there cannot leave it True.
        bRouteNameChanged = False
        lviewWayPoints.Items.Clear()
        lviewRoutes.SelectedItems.Clear()
        ' Matches the now empty way-point list, so the next point added is numbered 1.
        myOrder = 1
        ' default the color
        txtColor.BackColor = Color.Blue

        txtRouteName.Focus()
        cbHide.Checked = False
        cbForce.Checked = False
        cbEnabled.Checked = True
    End Sub

    Private Sub txtWayPointDist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWayPointDist.KeyPress
        ' Only digits and backspace get through, and MaxLength 3 caps the radius
        ' at 999 kilometres.
        If Not Char.IsNumber(e.KeyChar) Then
            ' Keys.Back equals character code 8, so backspace passes. e.Handled drops every other
            ' non-digit.
            If Asc(e.KeyChar) <> Keys.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Letters, digits, space and backspace only. CheckExists compares the text with PCD by plain
    ''' equality, so the spacing typed has to match the stored form.
    ''' </summary>
    Private Sub txtWayCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWayCode.KeyPress
        If Not Char.IsLetterOrDigit(e.KeyChar) Then
            ' Post codes may hold letters, digits and spaces.
            If Asc(e.KeyChar) <> Keys.Back And Asc(e.KeyChar) <> Keys.Space Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Grid references take letters and digits only, with no spaces.
    ''' </summary>
    Private Sub txtWayRef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWayRef.KeyPress
        If Not Char.IsLetterOrDigit(e.KeyChar) Then
            If Asc(e.KeyChar) <> Keys.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Digits and backspace only.
    ''' </summary>
    Private Sub txtRouteUnits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRouteUnits.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar) <> Keys.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing an input mode enables its panel and blanks the other two boxes, so AddWayPoint
    ''' normally sees a single location. The grid-ref and town handlers below do the same for their
    ''' own mode.
    ''' </summary>
    Private Sub rbPostCode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPostCode.CheckedChanged
        If rbPostCode.Checked Then
            pPostCode.Enabled = True
            pGridRef.Enabled = False
            pCity.Enabled = False
            txtWayRef.Text = ""
            txtWayCity.Text = ""
        End If
    End Sub

    Private Sub rbGridRef_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbGridRef.CheckedChanged
        If rbGridRef.Checked Then
            pGridRef.Enabled = True
            pPostCode.Enabled = False
            pCity.Enabled = False
            txtWayCode.Text = ""
            txtWayCity.Text = ""
        End If
    End Sub

    Private Sub rbCity_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCity.CheckedChanged
        If rbCity.Checked Then
            pCity.Enabled = True
            pPostCode.Enabled = False
            pGridRef.Enabled = False
            txtWayCode.Text = ""
            txtWayRef.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reloads the route list. Delete is disabled because no route is selected after the reload.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call PopRoutesLIST()
        btnDelRoute.Enabled = False
    End Sub

    ''' <summary>
    ''' The only path that enables Update Route. It runs after SelectedIndexChanged has disabled the
    ''' button, so Update is available only for a route whose details were just loaded.
    ''' </summary>
    Private Sub lviewRoutes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewRoutes.DoubleClick
        If lviewRoutes.SelectedItems.Count > 0 Then
            Call GetRouteInfo()
            btnUpdateRoute.Enabled = True
        Else
            btnUpdateRoute.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A single click allows Delete but not Update, because the route's details are not yet loaded
    ''' into the editor.
    ''' </summary>
    Private Sub lviewRoutes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewRoutes.SelectedIndexChanged
        If lviewRoutes.SelectedItems.Count > 0 Then
            btnDelRoute.Enabled = True
            btnUpdateRoute.Enabled = False
        Else
            btnDelRoute.Enabled = False
            btnUpdateRoute.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A route with any row in s3DISPROUTESCHEDID whose sSCHEDID equals its SYSID is refused.
    ''' Otherwise, after confirmation, the way points are deleted first and then the route row.
    ''' </summary>
    Private Sub btnDelRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelRoute.Click
        If lviewRoutes.SelectedItems.Count > 0 Then
            Dim myQueryS As String = ""
            Dim myRS As New ADODB.Recordset
            Dim myRouteScheduled As Boolean = False
            myQueryS = "SELECT * FROM s3DISPROUTESCHEDID WHERE sSCHEDID=" & lviewRoutes.SelectedItems(0).SubItems(0).Text

            myRS.Open(myQueryS, myDad.myConnection, _
            ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If myRS.RecordCount > 0 Then
                myRouteScheduled = True
            Else
                myRouteScheduled = False
            End If
            myRS.Close()

            If Not myRouteScheduled Then
                If cMsgBox("Yes", "No", "Are you sure you want to Delete this Route and it's Way Points?", "Confirm Delete", False, False) = 1 Then
                    Dim myUpdateSQL As String = ""
                    Dim myUpdateCmd As New System.Data.OleDb.OleDbCommand
                    With myDad
                        myUpdateSQL = "DELETE FROM s3DISPROUTESWAYPOINTS WHERE rROUTEID=" & lviewRoutes.SelectedItems(0).SubItems(0).Text
                        myUpdateCmd.CommandText = myUpdateSQL
                        myUpdateCmd.Connection = .myOleConnection
                        myUpdateCmd.ExecuteScalar()
                        myUpdateSQL = "DELETE FROM s3DISPROUTES WHERE SYSID=" & lviewRoutes.SelectedItems(0).SubItems(0).Text
                        myUpdateCmd.CommandText = myUpdateSQL
                        myUpdateCmd.Connection = .myOleConnection
                        myUpdateCmd.ExecuteScalar()
                        ResetRoute()
                        PopRoutesLIST()
                        cMsgBoxOK("Ok", "The Route has been Deleted.", "Delete Complete", False, False)
                    End With
                End If
            Else
                cMsgBoxOK("Ok", "The Route cannot be Deleted as it has been Scheduled.", "Delete Aborted", False, False)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Loads the selected route with one query. The route is left-joined to the staff names of its
    ''' creator and last modifier and to its way points, sorted by WAYORDER. Each result row is one
    ''' way point, and the route fields, repeated on every row, are read from the first. A route
    ''' with no way points still returns one row from the outer join, and that row is loaded as a
    ''' list item too.
    ''' </summary>
    Private Sub GetRouteInfo()
        Try
            Dim I As Short
            Dim myQueryS As String = ""
            Dim myRS As New ADODB.Recordset
            myQueryS = "SELECT s3DISPROUTES.SYSID,s3DISPROUTES.rHIDE, s3DISPROUTES.rROUTENAME as RNAME, s3DISPROUTES.rROUTEDESC as RDESC, "
            myQueryS = myQueryS & "s3DISPROUTES.rROUTECAPACITY as RCAPACITY,s3DISPROUTES.rCOLOR as RCOLOR ,s3DISPROUTES.rADDBY, s3DISPROUTES.rADATETIME as ADATETIME, s3DISPROUTES.rMODBY, "
            myQueryS = myQueryS & "s3DISPROUTES.rFORCE, s3DISPROUTES.rMDATETIME as MDATETIME, s3DISPROUTESWAYPOINTS.rROUTEID, s3DISPROUTESWAYPOINTS.rORDER as WAYORDER, "
            myQueryS = myQueryS & "s3DISPROUTESWAYPOINTS.rWAYCODE as WAYCODE,s3DISPROUTESWAYPOINTS.rWAYREF as WAYREF, s3DISPROUTESWAYPOINTS.rWAYCITY as WAYCITY, s3DISPROUTESWAYPOINTS.rWAYREFE as WAYREFE, "
            myQueryS = myQueryS & "s3DISPROUTESWAYPOINTS.rWAYREFN as WAYREFN, s3DISPROUTESWAYPOINTS.rWAYDIST as WAYDIST, s3DISPROUTESWAYPOINTS.rWAYDESC as WAYDESC, "
            myQueryS = myQueryS & "s3STAFF.FORENAME AS ADDFORENAME, s3STAFF.SURNAME AS ADDSURNAME, s3STAFF1.FORENAME AS MODFORENAME, "
            myQueryS = myQueryS & "s3STAFF1.SURNAME AS MODSURNAME, s3DISPROUTES.rKIT, s3DISPROUTES.rBED, s3DISPROUTES.rBATH, s3DISPROUTES.rENABLED "
            myQueryS = myQueryS & "FROM s3DISPROUTES LEFT OUTER JOIN "
            myQueryS = myQueryS & "s3STAFF AS s3STAFF1 ON s3DISPROUTES.rMODBY = s3STAFF1.USERid LEFT OUTER JOIN "
            myQueryS = myQueryS & "s3STAFF ON s3DISPROUTES.rADDBY = s3STAFF.USERid LEFT OUTER JOIN "
            myQueryS = myQueryS & "s3DISPROUTESWAYPOINTS ON s3DISPROUTES.SYSID = s3DISPROUTESWAYPOINTS.rROUTEID "
            myQueryS = myQueryS & "WHERE s3DISPROUTES.SYSID =" & lviewRoutes.SelectedItems(0).SubItems(0).Text
            myQueryS = myQueryS & " ORDER BY WAYORDER"

            myRS.Open(myQueryS, myDad.myConnection, _
            ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If myRS.RecordCount > 0 Then
                ' Captured before the name is written to the box, so SaveRoute can tell whether an
                ' update kept the same name.
                myOriginalRouteName = myRS.Fields("RNAME").Value
                txtRouteName.Text = myRS.Fields("RNAME").Value
                ' The flags are stored as "True" or "False" text and converted to Boolean on
                ' assignment. A failure in any of these ends in the catch message below.
                cbHide.Checked = myRS.Fields("rHIDE").Value
                cbForce.Checked = myRS.Fields("rFORCE").Value
                cbEnabled.Checked = myRS.Fields("rENABLED").Value

                txtRouteDesc.Text = FixNull(myRS.Fields("RDESC").Value)
                chkKit.Checked = myRS.Fields("rKIT").Value
                chkBed.Checked = myRS.Fields("rBED").Value
                chkBath.Checked = myRS.Fields("rBATH").Value

                ' now show the ordtype for that route.
                Call GetRouteOrdTypes(myRS.Fields("SYSID").Value.ToString)

                Dim myStatus As Color
                ' rCOLOR holds the ToArgb integer written by SaveRoute, so FromArgb gives back the
                ' same colour.
                myStatus = Color.FromArgb(myRS.Fields("RCOLOR").Value)
                txtColor.BackColor = myStatus
                txtAddedBy.Text = myRS.Fields("ADDFORENAME").Value + " " + myRS.Fields("ADDSURNAME").Value
                txtAddDate.Text = Format(myRS.Fields("ADATETIME").Value, "dd/MM/yyyy HH:mm")
                txtLastModBy.Text = myRS.Fields("MODFORENAME").Value + " " + myRS.Fields("MODSURNAME").Value
                txtLastModDate.Text = Format(myRS.Fields("MDATETIME").Value, "dd/MM/yyyy HH:mm")

                lviewWayPoints.Items.Clear()
                ' One list row per result row. myOrder takes each row's WAYORDER, so after the
                ' loop it holds the last one, and the increment below makes it the next free
                ' number. For example, orders 1, 2, 3 leave myOrder at 4.
                For I = 1 To myRS.RecordCount
                    myOrder = FixNullInt(myRS.Fields("WAYORDER").Value)
                    Dim lvwItem As New ListViewItem(CStr(myOrder))
                    lvwItem.SubItems.Add(FixNull(myRS.Fields("WAYCODE").Value))
                    lvwItem.SubItems.Add(FixNull(myRS.Fields("WAYREF").Value))
                    lvwItem.SubItems.Add(FixNull(myRS.Fields("WAYCITY").Value))
                    lvwItem.SubItems.Add(FixNull(myRS.Fields("WAYDESC").Value))
                    lvwItem.SubItems.Add(FixNullInt(myRS.Fields("WAYDIST").Value))
                    lvwItem.SubItems.Add(FixNullInt(myRS.Fields("WAYREFE").Value))
                    lvwItem.SubItems.Add(FixNullInt(myRS.Fields("WAYREFN").Value))

                    lviewWayPoints.Items.AddRange(New ListViewItem() {lvwItem})

                    myRS.MoveNext()
                Next

                myOrder += 1
            Else
                cMsgBoxOK("Ok", "There was no information found for this Route.", "Error", False, False)
            End If
            myRS.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Getting the Route Information.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Only resets the editor. Nothing is deleted from the database.
    ''' </summary>
    Private Sub btnNewRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewRoute.Click
        If cMsgBox("Yes", "No", "This will clear all Existing information. Continue?", "Confirm New Route", False, False) = 1 Then
            ResetRoute()
        End If
    End Sub

    ''' <summary>
    ''' Also fires on assignments from code, which is why SaveRoute compares against
    ''' myOriginalRouteName.
    ''' </summary>
    Private Sub txtRouteName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRouteName.TextChanged
        bRouteNameChanged = True
    End Sub

    ''' <summary>
    ''' The dialog opens on the current colour. The chosen colour is saved as its ARGB value in
    ''' rCOLOR.
    ''' </summary>
    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        ColorDialog1.Color = txtColor.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            txtColor.BackColor = ColorDialog1.Color
        End If
    End Sub

#Region "help"

    ''' <summary>
    ''' Shows help for the control under the mouse, keyed by form name and control name. The title
    ''' is the control's Text, or "Help" when reading it fails or it is empty. sender is late-bound,
    ''' so any control type works.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myTitle As String
        Try
            myTitle = sender.text
        Catch ex As Exception
            myTitle = "Help"
        End Try
        If myTitle = "" Then myTitle = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myTitle, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth-first and attaches DoHelp to MouseHover on every control,
    ''' containers included. Only controls that exist when this runs are hooked, so the CheckEdits
    ''' PopOrdTypes creates get the handler only if they exist by then.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim sCont As System.Windows.Forms.Control
        For Each sCont In ParentCont.Controls
            If sCont.Controls.Count > 0 Then
                ItterateControls(sCont)
            End If
            Try
                AddHandler sCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

#End Region
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub
    ''' <summary>
    ''' Fills xscTypes with one ticked CheckEdit per s3ORDERTYPELEVEL1 row. Each box's Tag holds
    ''' that row's SYSID, which SaveNewRouteTypes stores and GetRouteOrdTypes matches against.
    ''' </summary>
    Private Sub PopOrdTypes()
        Dim myOrdType As DevExpress.XtraEditors.CheckEdit
        Dim myQueryS As String = ""
        Dim myRS As New ADODB.Recordset

        Try
            myQueryS = "SELECT * FROM s3ORDERTYPELEVEL1 ORDER BY lDESC DESC"

            myRS.Open(myQueryS, myDad.myConnection, _
            ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' populate the original order types list
            xscTypes.Controls.Clear()
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                While Not myRS.EOF
                    myOrdType = New DevExpress.XtraEditors.CheckEdit
                    myOrdType.Text = myRS.Fields("lDESC").Value
                    myOrdType.Tag = myRS.Fields("SYSID").Value
                    myOrdType.Dock = System.Windows.Forms.DockStyle.Top
                    ' New boxes start ticked, the same as the default ResetRoute sets through
                    ' ClearOrdTypeTicks(True).
                    myOrdType.Checked = True
                    myOrdType.BringToFront()

                    xscTypes.Controls.Add(myOrdType)
                    myRS.MoveNext()
                End While
            End If
            myRS.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the route order type list.", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Shows a route's order types: it unticks every box, then ticks each box whose Tag equals an
    ''' iORDLVL1ID in the route's agDISPROUTETYPES rows. Boxes with no matching row stay unticked. A
    ''' route with no rows shows all unticked.
    ''' </summary>
    Private Sub GetRouteOrdTypes(ByVal myRouteID As String)
        Dim myQS As String = ""
        Dim myRS As New ADODB.Recordset
        Dim myOrd2Type As DevExpress.XtraEditors.CheckEdit
        myOrd2Type = Nothing
        Try
            myQS = "SELECT * FROM agDISPROUTETYPES WHERE iROUTEID=" & myRouteID

            myRS.Open(myQS, myDad.myConnection, _
            ADODB.CursorTypeEnum.adOpenDynamic, _
            ADODB.LockTypeEnum.adLockOptimistic)

            Call ClearOrdTypeTicks(False)

            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()


                While Not myRS.EOF
                    For Each myOrd2Type In xscTypes.Controls
                        If myOrd2Type.Tag = myRS.Fields("iORDLVL1ID").Value Then
                            myOrd2Type.Checked = True
                        End If
                    Next
                    myRS.MoveNext()
                End While
            End If
            myRS.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error getting the route types for the route.", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Sets every order-type box in xscTypes to bVal.
    ''' </summary>
    Private Sub ClearOrdTypeTicks(ByVal bVal As Boolean)
        Dim myOrdType As DevExpress.XtraEditors.CheckEdit = Nothing
        For Each myOrdType In xscTypes.Controls
            myOrdType.Checked = bVal
        Next
    End Sub

    ''' <summary>
    ''' Requeries with the new filter only after FormStart has run.
    ''' </summary>
    Private Sub cbShowEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowEnabled.CheckedChanged
        If Not bLoad Then
            Call PopRoutesLIST()
        End If
    End Sub
End Class
