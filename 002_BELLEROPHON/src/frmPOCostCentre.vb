' Maintains cost centres and account codes, and which purchasing staff may assign against each of
' them. FormStart fills the staff, cost-centre and account-code lists. Selecting a staff row loads
' that user's linked codes. Ticking codes and pressing an assign or remove button adds or deletes
' rows in the link tables. Every read goes through ADO recordsets on myDad.myConnection and every
' write through OleDb commands on myDad.myOleConnection, so myDad must be set before any list is
' loaded. The handlers rely on fixed column positions: in each code list, column 2 holds a SYSID,
' and in the staff list, column 4 holds the user id used as cUSERID.
Imports System.Drawing.Drawing2D
Imports ADODB
Public Class frmPOCostCentre
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Parent purchasing form; its bPOCostCentre flag is cleared when this form is disposed.
    ''' </summary>
    Public mymum As frmPurchasing                           'Mum Form
    Public MainForm As Form                                 ' Control
    Public MainForm1 As Form
    ''' <summary>
    ''' Supplies both database connections and is passed on to GetNewSeed and ShowHelp, so it must
    ''' be assigned before FormStart or any button runs.
    ''' </summary>
    Public myDad As frmBellerophon                              'Ultimate Dad
    ''' <summary>
    ''' Records the list view last right-clicked, so the Tick All and UnTick All menu items know
    ''' which list to act on; it stays Nothing until the first right-click on one of the four code
    ''' lists.
    ''' </summary>
    Dim myFocusedControl As Control

    ''' <summary>
    ''' Paints a diagonal gradient from white to the shared standard colour over the client area,
    ''' but only when s3GBCode.bRemote is False; otherwise the base background painting is left as
    ''' is.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' Any error in building or drawing the brush is skipped, so painting never raises, even if
        ' the colour values are outside 0-255.
        On Error Resume Next

        Dim formGraphics As Graphics = e.Graphics

        Dim myBrush As LinearGradientBrush

        myBrush = New LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), LinearGradientMode.BackwardDiagonal)


        If s3GBCode.bRemote = False Then
            formGraphics.FillRectangle(myBrush, Me.ClientRectangle)
        End If

        ' The brush holds a GDI+ resource and is released on every paint, whether or not the fill
        ' ran.
        myBrush.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Despite its name this runs on Load, not Activated, and applies Skin to the form once.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Clears the parent's flag when this form goes away; the Try absorbs the exception if mymum
    ''' was never set or can no longer be reached.
    ''' </summary>
    Private Sub frmPOManagement_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            mymum.bPOCostCentre = False
        Catch ex As Exception
            ' Parent already closed
        End Try
    End Sub

    ''' <summary>
    ''' Entry point the caller uses after setting myDad; it loads the three top-level lists. The
    ''' per-user lists stay empty until a staff row is selected.
    ''' </summary>
    Public Sub FormStart()

        GetStaffPurchasingDetails(lviewStaffList)
        GetCostCentres(lvCostCentres)
        GetAccCodes(lvAccCodes)

    End Sub
    ''' <summary>
    ''' Fills myLView with the cost centres linked to one user, as Code, Description and the SYSID
    ''' of the s3COSTCENTREUSERS link row. That link SYSID is what btnDelUserCostCodes deletes by,
    ''' so column 2 here must not be swapped for the cost centre's own SYSID.
    ''' </summary>
    Private Sub GetUserCostCodes(ByVal myLView As ListView, ByVal myID As String)
        Dim myData As New Recordset
        Dim mySQL As String = ""

        mySQL = "SELECT s3COSTCENTRES.CODE, s3COSTCENTRES.DESCRIPTION, s3COSTCENTREUSERS.SYSID "
        mySQL += "FROM s3COSTCENTREUSERS LEFT OUTER JOIN "
        mySQL += "s3COSTCENTRES ON s3COSTCENTREUSERS.cCOSTCENTREID = s3COSTCENTRES.SYSID "
        ' myID is appended without quotes, so it must be numeric text; it comes from column 4 of
        ' the staff list.
        mySQL += "WHERE s3COSTCENTREUSERS.cUSERID=" & myID
        mySQL += " ORDER BY s3COSTCENTRES.CODE ASC"

        ' A keyset cursor is used so RecordCount returns the real row count, which the check below
        ' relies on.
        myData.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        myLView.Items.Clear()
        ' MoveFirst is only called when rows exist, because moving on an empty recordset raises an
        ' error.
        If myData.RecordCount > 0 Then
            myData.MoveFirst()
            Do While Not myData.EOF
                ' With the LEFT OUTER JOIN, a link row whose cost centre no longer exists gives a
                ' null CODE; ToString on the null value gives an empty first column, yet the row
                ' can still be removed by its link SYSID.
                Dim myListItem As New ListViewItem(myData.Fields("CODE").Value.ToString)
                myListItem.SubItems.Add(myData.Fields("DESCRIPTION").Value)
                myListItem.SubItems.Add(myData.Fields("SYSID").Value)
                myLView.Items.AddRange(New ListViewItem() {myListItem})
                myData.MoveNext()
            Loop

        End If
        myData.Close()

    End Sub
    ''' <summary>
    ''' Account-code twin of GetUserCostCodes: it lists s3COSTCENTRECODES rows linked to the user
    ''' through s3COSTCENTRECODEUSERS. Column 2 again holds the link row's SYSID, used by
    ''' btnDelUserAccCodes.
    ''' </summary>
    Private Sub GetUserAccCodes(ByVal myLView As ListView, ByVal myID As String)
        Dim myData As New Recordset
        Dim mySQL As String = ""

        mySQL = "SELECT s3COSTCENTRECODES.sACCNO, s3COSTCENTRECODES.sACCDESC, s3COSTCENTRECODEUSERS.SYSID "
        mySQL += "FROM s3COSTCENTRECODEUSERS LEFT OUTER JOIN "
        mySQL += "s3COSTCENTRECODES ON s3COSTCENTRECODEUSERS.cACCID = s3COSTCENTRECODES.SYSID "
        mySQL += "WHERE s3COSTCENTRECODEUSERS.cUSERID=" & myID
        mySQL += " ORDER BY s3COSTCENTRECODES.sACCNO ASC"

        myData.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        myLView.Items.Clear()
        If myData.RecordCount > 0 Then
            myData.MoveFirst()
            Do While Not myData.EOF
                Dim myListItem As New ListViewItem(myData.Fields("sACCNO").Value.ToString)
                myListItem.SubItems.Add(myData.Fields("sACCDESC").Value)
                myListItem.SubItems.Add(myData.Fields("SYSID").Value)
                myLView.Items.AddRange(New ListViewItem() {myListItem})
                myData.MoveNext()
            Loop

        End If
        myData.Close()

    End Sub
    ''' <summary>
    ''' Reloads the full cost-centre list ordered by CODE, with column 2 set to the cost centre's
    ''' SYSID. The update and assign handlers read that column as the key for s3COSTCENTRES.
    ''' </summary>
    Private Sub GetCostCentres(ByVal myLView As ListView)
        Dim myData As New Recordset
        Dim mySQL As String = ""

        mySQL = "SELECT * FROM s3COSTCENTRES ORDER BY CODE ASC"

        myData.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        myLView.Items.Clear()
        If myData.RecordCount > 0 Then
            myData.MoveFirst()
            Do While Not myData.EOF
                Dim myListItem As New ListViewItem(myData.Fields("CODE").Value.ToString)
                myListItem.SubItems.Add(myData.Fields("DESCRIPTION").Value)
                myListItem.SubItems.Add(myData.Fields("SYSID").Value)
                myLView.Items.AddRange(New ListViewItem() {myListItem})
                myData.MoveNext()
            Loop

        End If
        myData.Close()

    End Sub
    ''' <summary>
    ''' Reloads the full account-code list ordered by sACCNO, with column 2 set to the account
    ''' code's SYSID, which the update and assign handlers use as the key.
    ''' </summary>
    Private Sub GetAccCodes(ByVal myLView As ListView)
        Dim myData As New Recordset
        Dim mySQL As String = ""

        mySQL = "SELECT * FROM s3COSTCENTRECODES ORDER BY sACCNO ASC"

        myData.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        myLView.Items.Clear()
        If myData.RecordCount > 0 Then
            myData.MoveFirst()
            Do While Not myData.EOF
                Dim myListItem As New ListViewItem(myData.Fields("sACCNO").Value.ToString)
                myListItem.SubItems.Add(myData.Fields("sACCDESC").Value)
                myListItem.SubItems.Add(myData.Fields("SYSID").Value)
                myLView.Items.AddRange(New ListViewItem() {myListItem})
                myData.MoveNext()
            Loop

        End If
        myData.Close()

    End Sub
    ''' <summary>
    ''' Builds the staff list with one row per s3PURCHASINGPOWER record. Columns are: purchasing
    ''' SYSID, full name, credit limit, annual spend, user id, department and on-stop flag. Other
    ''' handlers read column 1 for the label and column 4 as the user id.
    ''' </summary>
    Private Sub GetStaffPurchasingDetails(ByVal myListView As ListView)

        Dim MyData As New Recordset
        Try
            'populate the staff list and department list

            Dim mySQL As String

            Dim Count As Integer
            Dim myRecCount As Long
            Dim mysysid As New Long
            Dim myText As String
            Dim myFColor As New Drawing.Color
            Dim myColor As New Drawing.Color

            '* 1 FIND STAFF ******************************************************

            mySQL = "SELECT PURCH.SYSID, PURCH.CREDITLIMIT, PURCH.ANNUALSPEND, PURCH.ONSTOP, "
            mySQL += "SF.FORENAME, SF.SURNAME, SF.USERID,  s3STAFFDEPARTMENTS.DEPARTMENT "
            mySQL += "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
            mySQL += "s3STAFF AS SF ON s3STAFFDEPARTMENTS.SYSID = SF.DEPARTMENT RIGHT OUTER JOIN "
            mySQL += "s3PURCHASINGPOWER AS PURCH ON SF.STAFFID = PURCH.STAFFID "
            mySQL += "ORDER BY FORENAME ASC,SURNAME ASC"

            MyData.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            myRecCount = MyData.RecordCount

            myListView.Items.Clear()

            If myRecCount > 0 Then
                MyData.MoveFirst()
                ' The loop runs by the count taken up front rather than testing EOF, moving
                ' exactly RecordCount times.
                For Count = 0 To myRecCount - 1
                    mysysid = MyData.Fields("SYSID").Value
                    myText = Convert.ToString(MyData.Fields("FORENAME").Value) + " " + Convert.ToString(MyData.Fields("SURNAME").Value)
                    Dim myListItem As New ListViewItem(mysysid)

                    ' Rows with ONSTOP equal to "Y" are drawn in red and all others in green; the
                    ' test is case-sensitive, so "y" shows green.
                    If MyData.Fields("ONSTOP").Value = "Y" Then
                        myColor = Drawing.Color.Red
                    Else
                        myColor = Drawing.Color.Green
                    End If
                    myListItem.ForeColor = myColor

                    myListItem.SubItems.Add(myText)
                    myListItem.SubItems.Add(MyData.Fields("CREDITLIMIT").Value)
                    myListItem.SubItems.Add(MyData.Fields("ANNUALSPEND").Value)
                    myListItem.SubItems.Add(Convert.ToString(MyData.Fields("USERID").Value))
                    myListItem.SubItems.Add(Convert.ToString(MyData.Fields("DEPARTMENT").Value))
                    myListItem.SubItems.Add(MyData.Fields("ONSTOP").Value)
                    myListView.Items.AddRange(New ListViewItem() {myListItem})

                    MyData.MoveNext()

                Next
            End If
            MyData.Close()

        Catch
            cMsgBoxOK("Ok", "Error Populating Staff List.", "Error", False, False)
        Finally
            ' Closes the recordset only if it is still open. The normal path has already closed
            ' it, and closing twice would raise an error.
            If MyData.State = ObjectStateEnum.adStateOpen Then MyData.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reloads only the staff list; the selection is lost, so SelectedIndexChanged clears or
    ''' reloads the user code lists.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetStaffPurchasingDetails(lviewStaffList)
    End Sub

    Private Sub lvCostCentres_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvCostCentres.MouseDoubleClick


    End Sub

    ''' <summary>
    ''' A right mouse press marks this list as the target of the tick-all context menu items.
    ''' </summary>
    Private Sub lvCostCentres_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvCostCentres.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            myFocusedControl = lvCostCentres
        End If

    End Sub

    ''' <summary>
    ''' Copies the selected cost centre into the edit boxes and enables Update only while a row is
    ''' selected. Deselecting empties the boxes and disables the button, which is what keeps
    ''' btnUpdateCost_Click from running with no selection.
    ''' </summary>
    Private Sub lvCostCentres_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvCostCentres.SelectedIndexChanged

        If lvCostCentres.SelectedItems.Count > 0 Then
            txtCostCode.Text = lvCostCentres.SelectedItems(0).SubItems(0).Text
            txtCostDesc.Text = lvCostCentres.SelectedItems(0).SubItems(1).Text
            btnUpdateCost.Enabled = True
        Else
            txtCostCode.Text = ""
            txtCostDesc.Text = ""
            btnUpdateCost.Enabled = False
        End If
    End Sub

    Private Sub btnAddNewCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewCost.Click

        AddNewCostCentre()

    End Sub

    ''' <summary>
    ''' Adds a cost centre in stages: non-blank check, duplicate-code check, confirmation, then
    ''' insert. Each stage runs only if bProblem is still False, so the first failure shows its
    ''' message and stops.
    ''' </summary>
    Private Sub AddNewCostCentre()
        Dim mySQL As String
        Dim cmd As System.Data.OleDb.OleDbCommand

        Dim bProblem As Boolean = False

        If bProblem = False Then
            ' Trim rejects input made only of spaces, e.g. a code of "   ".
            If Trim(txtCostCode.Text) = "" Or Trim(txtCostDesc.Text) = "" Then
                bProblem = True
                cMsgBoxOK("Ok", "The New Cost Centre must have a Code and Description.", "Error", False, False)
            End If
        End If

        If bProblem = False Then
            ' The duplicate check compares the untrimmed text exactly as it will be stored, so "
            ' A1" and "A1" count as different codes.
            If CheckExists("SELECT * FROM s3COSTCENTRES WHERE CODE='" & CheckString(txtCostCode.Text) & "'") Then
                bProblem = True
                cMsgBoxOK("Ok", "The New Cost Centre Code already Exists. Please enter another one.", "Error", False, False)
                txtCostCode.Focus()
                txtCostCode.SelectAll()
            End If
        End If

        If bProblem = False Then
            ' The insert only proceeds when cMsgBox returns 1.
            If cMsgBox("Yes", "No", "Add the New Cost Centre Code?", "Please Confirm", False, False) = 1 Then
                cmd = New System.Data.OleDb.OleDbCommand

                mySQL = "INSERT INTO s3COSTCENTRES "
                mySQL += "(SYSID,CODE,DESCRIPTION) VALUES ("
                ' The new row's SYSID comes from GetNewSeed rather than from the database.
                mySQL += GetNewSeed(myDad).ToString & ",'"
                mySQL += CheckString(txtCostCode.Text) & "','"
                mySQL += CheckString(txtCostDesc.Text) & "')"

                cmd.CommandText = mySQL
                cmd.Connection = myDad.myOleConnection
                cmd.ExecuteScalar()

                ' The list is reloaded so the new code appears in CODE order with its SYSID in
                ' column 2, ready to be assigned.
                GetCostCentres(lvCostCentres)
                txtCostCode.Text = ""
                txtCostDesc.Text = ""

                cMsgBoxOK("Ok", "The New Cost Centre Code was Added.", "Success", False, False)

            End If
        End If

    End Sub
    ''' <summary>
    ''' Same staged flow as AddNewCostCentre, for s3COSTCENTRECODES. After a successful insert the
    ''' account edit boxes keep their text, unlike the cost-centre path, which empties them.
    ''' </summary>
    Private Sub AddNewAccCode()
        Dim mySQL As String
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim bProblem As Boolean = False

        If bProblem = False Then
            If Trim(txtAccCode.Text) = "" Or Trim(txtAccDesc.Text) = "" Then
                bProblem = True
                cMsgBoxOK("Ok", "The New Account Code must have a Code and Description.", "Error", False, False)
            End If
        End If

        If bProblem = False Then
            If CheckExists("SELECT * FROM s3COSTCENTRECODES WHERE sACCNO='" & CheckString(txtAccCode.Text) & "'") Then
                bProblem = True
                cMsgBoxOK("Ok", "The New Account Code already Exists. Please enter another one.", "Error", False, False)
                txtAccCode.Focus()
                txtAccCode.SelectAll()
            End If
        End If

        If bProblem = False Then
            If cMsgBox("Yes", "No", "Add the New Account Code?", "Please Confirm", False, False) = 1 Then
                cmd = New System.Data.OleDb.OleDbCommand

                mySQL = "INSERT INTO s3COSTCENTRECODES "
                mySQL += "(SYSID,sACCNO,sACCDESC) VALUES ("
                mySQL += GetNewSeed(myDad).ToString & ",'"
                mySQL += CheckString(txtAccCode.Text) & "','"
                mySQL += CheckString(txtAccDesc.Text) & "')"

                cmd.CommandText = mySQL
                cmd.Connection = myDad.myOleConnection
                cmd.ExecuteScalar()

                GetAccCodes(lvAccCodes)
                cMsgBoxOK("Ok", "The New Account Code was Added.", "Success", False, False)

            End If
        End If

    End Sub


    ''' <summary>
    ''' Returns True when the query returns at least one row. Callers pass a full SELECT, so the
    ''' same check serves both duplicate codes and existing user links.
    ''' </summary>
    Private Function CheckExists(ByVal mySQL As String) As Boolean
        Dim MyData As New Recordset
        CheckExists = False

        MyData.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If MyData.RecordCount > 0 Then
            CheckExists = True
        End If
        MyData.Close()

    End Function

    Private Sub btnRefCostCentres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefCostCentres.Click
        GetCostCentres(lvCostCentres)
    End Sub

    ''' <summary>
    ''' Saves the edited code and description onto the selected cost centre. It reads
    ''' SelectedItems(0) directly, so it relies on the button being enabled only while a row is
    ''' selected.
    ''' </summary>
    Private Sub btnUpdateCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateCost.Click
        Dim bProblem As Boolean = False
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim mySQL As String
        ' The position is kept so the same list position can be reselected after the list is
        ' reloaded.
        Dim myItem As Integer = lvCostCentres.SelectedItems(0).Index

        If bProblem = False Then
            ' The duplicate check only runs when the code text differs from the selected row's
            ' code. Keeping the code and changing only the description always passes.
            If Not txtCostCode.Text = lvCostCentres.SelectedItems(0).SubItems(0).Text Then
                If CheckExists("SELECT * FROM s3COSTCENTRES WHERE CODE='" & CheckString(txtCostCode.Text) & "'") Then
                    bProblem = True
                    cMsgBoxOK("Ok", "The Cost Centre Code already Exists. Please enter another one.", "Error", False, False)

                    txtCostCode.Focus()
                    txtCostCode.SelectAll()
                End If
            End If
        End If

        If bProblem = False Then
            If cMsgBox("Yes", "No", "Update the Cost Centre Code?", "Please Confirm", False, False) = 1 Then

                cmd = New System.Data.OleDb.OleDbCommand

                mySQL = "UPDATE s3COSTCENTRES "
                mySQL += "SET CODE='" & CheckString(txtCostCode.Text) & "',"
                mySQL += "DESCRIPTION='" & CheckString(txtCostDesc.Text) & "' "
                ' The row is identified by the SYSID in column 2, read before GetCostCentres below
                ' rebuilds the list.
                mySQL += "WHERE SYSID=" & lvCostCentres.SelectedItems(0).SubItems(2).Text

                cmd.CommandText = mySQL
                cmd.Connection = myDad.myOleConnection
                cmd.ExecuteScalar()

                ' After the reload the edit boxes are emptied and Update is disabled until a row
                ' is selected again.
                GetCostCentres(lvCostCentres)

                txtCostCode.Text = ""
                txtCostDesc.Text = ""
                btnUpdateCost.Enabled = False

                ' The selected user's cost-code list is reloaded because it shows codes and
                ' descriptions joined from s3COSTCENTRES, which may have just changed.
                Try
                    If lviewStaffList.SelectedItems.Count > 0 Then
                        lblUserCodes.Text = lviewStaffList.SelectedItems(0).SubItems(1).Text & " can Assign against these Codes"
                        GetUserCostCodes(lvUserCostCodes, lviewStaffList.SelectedItems(0).SubItems(4).Text)
                    Else
                        lblUserCodes.Text = "No User Selected"
                        lvUserCostCodes.Items.Clear()
                        lvUserAccCodes.Items.Clear()
                    End If

                    ' Reselection is by position, so it picks the edited row only if its CODE
                    ' ordering is unchanged. For example, renaming the code at position 0 from
                    ' "A1" to "Z9" moves it to the end, and position 0 then holds another row.
                    ' Selecting fires SelectedIndexChanged, which refills the boxes and re-enables
                    ' Update.
                    lvCostCentres.EnsureVisible(myItem)
                    lvCostCentres.Items(myItem).Selected = True

                Catch ex As Exception
                    ' old one has been deleted
                    ' not a problem
                End Try

                cMsgBoxOK("Ok", "The Cost Centre Code was Updated.", "Success", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Links every ticked cost centre (checked, not selected) to the selected staff member's user
    ''' id.
    ''' </summary>
    Private Sub btnAssignCostCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignCostCode.Click
        Dim bProblem As Boolean = False
        Dim myCode As ListViewItem
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim mySQL As String

        If bProblem = False Then
            ' Validation order matters to the user: a missing tick is reported before a missing
            ' staff selection.
            If lvCostCentres.CheckedItems.Count < 1 Then
                bProblem = True
                cMsgBoxOK("Ok", "You must Tick at least one Code before you can Assign them to a User.", "Error", False, False)
            End If
        End If

        If bProblem = False Then
            If lviewStaffList.SelectedItems.Count < 1 Then
                bProblem = True
                cMsgBoxOK("Ok", "You must select a User to Assign the Codes to.", "Error", False, False)
            End If
        End If

        If bProblem = False Then
            If cMsgBox("Yes", "No", "Assign the Ticked Cost Centre Codes to the User?", "Please Confirm", False, False) = 1 Then

                For Each myCode In lvCostCentres.CheckedItems
                    ' Each code is checked against s3COSTCENTREUSERS first, so an existing link is
                    ' never inserted twice. Codes already linked are skipped and stay ticked.
                    If Not CheckExists("SELECT * FROM s3COSTCENTREUSERS WHERE cCOSTCENTREID=" & myCode.SubItems(2).Text & " AND cUSERID=" & lviewStaffList.SelectedItems(0).SubItems(4).Text) Then
                        cmd = New System.Data.OleDb.OleDbCommand

                        mySQL = "INSERT INTO s3COSTCENTREUSERS (SYSID,cCOSTCENTREID,cUSERID) VALUES ( "
                        mySQL += GetNewSeed(myDad).ToString & ","
                        mySQL += myCode.SubItems(2).Text & ","
                        mySQL += lviewStaffList.SelectedItems(0).SubItems(4).Text & ")"

                        cmd.CommandText = mySQL
                        cmd.Connection = myDad.myOleConnection
                        cmd.ExecuteScalar()

                        ' Only codes actually inserted are unticked, so anything still ticked
                        ' afterwards was already linked.
                        myCode.Checked = False

                    End If

                Next

                ' Reloads the user's cost codes so the new links appear with their link SYSIDs,
                ' which removal needs.
                GetUserCostCodes(lvUserCostCodes, lviewStaffList.SelectedItems(0).SubItems(4).Text)
                cMsgBoxOK("Ok", "The Cost Centre Codes were Added to the User.", "Success", False, False)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Selecting a staff row loads both of that user's code lists using column 4 as the user id.
    ''' Clearing the selection empties them and resets the label.
    ''' </summary>
    Private Sub lviewStaffList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewStaffList.SelectedIndexChanged

        If lviewStaffList.SelectedItems.Count > 0 Then
            lblUserCodes.Text = lviewStaffList.SelectedItems(0).SubItems(1).Text & " can Assign against these Codes"
            GetUserCostCodes(lvUserCostCodes, lviewStaffList.SelectedItems(0).SubItems(4).Text)
            GetUserAccCodes(lvUserAccCodes, lviewStaffList.SelectedItems(0).SubItems(4).Text)
        Else
            lblUserCodes.Text = "No User Selected"
            lvUserCostCodes.Items.Clear()
            lvUserAccCodes.Items.Clear()
        End If


    End Sub

    ''' <summary>
    ''' Deletes the link rows for each ticked entry in the user's cost-code list, by the link SYSID
    ''' in column 2. The cost centres themselves are untouched.
    ''' </summary>
    Private Sub btnDelUserCostCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelUserCostCodes.Click
        Dim bProblem As Boolean = False
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim mySQL As String
        Dim myCode As ListViewItem

        If bProblem = False Then
            If lvUserCostCodes.CheckedItems.Count < 1 Then
                bProblem = True
                cMsgBoxOK("Ok", "You must Tick at least one Code before you can Remove it.", "Error", False, False)
            End If
        End If
        If bProblem = False Then
            If cMsgBox("Yes", "No", "Remove the Ticked Codes from the User?", "Please Confirm", False, False) = 1 Then

                ' One command object is reused for every delete, with only its text changed per
                ' row.
                cmd = New System.Data.OleDb.OleDbCommand
                With myDad

                    For Each myCode In lvUserCostCodes.CheckedItems
                        mySQL = "DELETE FROM s3COSTCENTREUSERS WHERE SYSID=" & myCode.SubItems(2).Text
                        cmd.CommandText = mySQL
                        cmd.Connection = .myOleConnection
                        cmd.ExecuteScalar()
                        ' The item is removed from the view after its delete runs, so the list
                        ' matches the table without a reload.
                        myCode.Remove()
                    Next

                End With

                cMsgBoxOK("Ok", "The Ticked Codes were Removed.", "Success", False, False)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Reloads the full account-code list and drops the current selection.
    ''' </summary>
    Private Sub btnRefAccCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefAccCodes.Click
        GetAccCodes(lvAccCodes)
    End Sub

    ''' <summary>
    ''' A right mouse press marks the account-code list as the target of the tick-all menu.
    ''' </summary>
    Private Sub lvAccCodes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvAccCodes.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            myFocusedControl = lvAccCodes
        End If

    End Sub
    ''' <summary>
    ''' Mirrors lvCostCentres_SelectedIndexChanged for account codes, gating btnUpdateAcc on there
    ''' being a selection.
    ''' </summary>
    Private Sub lvAccCodes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvAccCodes.SelectedIndexChanged

        If lvAccCodes.SelectedItems.Count > 0 Then
            txtAccCode.Text = lvAccCodes.SelectedItems(0).SubItems(0).Text
            txtAccDesc.Text = lvAccCodes.SelectedItems(0).SubItems(1).Text
            btnUpdateAcc.Enabled = True
        Else
            txtAccCode.Text = ""
            txtAccDesc.Text = ""
            btnUpdateAcc.Enabled = False
        End If

    End Sub

    Private Sub btnAddNewAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewAcc.Click
        AddNewAccCode()
    End Sub

    ''' <summary>
    ''' Account-code counterpart of btnUpdateCost_Click. It checks for a duplicate only when sACCNO
    ''' changed, updates by the SYSID in column 2, reloads, then reselects by position.
    ''' </summary>
    Private Sub btnUpdateAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAcc.Click
        Dim bProblem As Boolean = False
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim mySQL As String
        Dim myItem As Integer = lvAccCodes.SelectedItems(0).Index

        If bProblem = False Then
            If Not txtAccCode.Text = lvAccCodes.SelectedItems(0).SubItems(0).Text Then
                If CheckExists("SELECT * FROM s3COSTCENTRECODES WHERE sACCNO='" & CheckString(txtAccCode.Text) & "'") Then
                    bProblem = True
                    cMsgBoxOK("Ok", "The Account Code already Exists. Please enter another one.", "Error", False, False)
                    txtAccCode.Focus()
                    txtAccCode.SelectAll()
                End If
            End If
        End If

        If bProblem = False Then
            If cMsgBox("Yes", "No", "Update the Account Code?", "Please Confirm", False, False) = 1 Then

                cmd = New System.Data.OleDb.OleDbCommand

                mySQL = "UPDATE s3COSTCENTRECODES "
                mySQL += "SET sACCNO='" & CheckString(txtAccCode.Text) & "',"
                mySQL += "sACCDESC='" & CheckString(txtAccDesc.Text) & "' "
                mySQL += "WHERE SYSID=" & lvAccCodes.SelectedItems(0).SubItems(2).Text

                cmd.CommandText = mySQL
                cmd.Connection = myDad.myOleConnection
                cmd.ExecuteScalar()

                GetAccCodes(lvAccCodes)

                txtAccCode.Text = ""
                txtAccDesc.Text = ""
                btnUpdateAcc.Enabled = False

                ' Only the user's account-code list is refreshed here, since only account codes
                ' changed. With no user selected, both user lists are cleared.
                Try
                    If lviewStaffList.SelectedItems.Count > 0 Then
                        lblUserCodes.Text = lviewStaffList.SelectedItems(0).SubItems(1).Text & " can Assign against these Codes"
                        GetUserAccCodes(lvUserAccCodes, lviewStaffList.SelectedItems(0).SubItems(4).Text)
                    Else
                        lblUserCodes.Text = "No User Selected"
                        lvUserCostCodes.Items.Clear()
                        lvUserAccCodes.Items.Clear()
                    End If

                    ' Reselects by position with the same limits as the cost-centre update; an
                    ' index past the end is absorbed by the Catch.
                    lvAccCodes.EnsureVisible(myItem)
                    lvAccCodes.Items(myItem).Selected = True

                Catch ex As Exception
                    ' old one has been deleted
                    ' not a problem
                End Try

                cMsgBoxOK("Ok", "The Account Code was Updated.", "Success", False, False)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Removes the selected user's ticked account-code links from s3COSTCENTRECODEUSERS by link
    ''' SYSID, and drops each one from the view after its delete.
    ''' </summary>
    Private Sub btnDelUserAccCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelUserAccCodes.Click
        Dim bProblem As Boolean = False
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim mySQL As String
        Dim myCode As ListViewItem

        If bProblem = False Then
            If lvUserAccCodes.CheckedItems.Count < 1 Then
                bProblem = True
                cMsgBoxOK("Ok", "You must Tick at least one Account Code before you can Remove it.", "Error", False, False)
            End If
        End If

        If bProblem = False Then
            If cMsgBox("Yes", "No", "Remove the Ticked Account Codes from the User?", "Please Confirm", False, False) = 1 Then

                cmd = New System.Data.OleDb.OleDbCommand
                With myDad

                    For Each myCode In lvUserAccCodes.CheckedItems
                        mySQL = "DELETE FROM s3COSTCENTRECODEUSERS WHERE SYSID=" & myCode.SubItems(2).Text
                        cmd.CommandText = mySQL
                        cmd.Connection = .myOleConnection
                        cmd.ExecuteScalar()
                        myCode.Remove()
                    Next

                End With

                cMsgBoxOK("Ok", "The Ticked Account Codes were Removed.", "Success", False, False)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Links every ticked account code to the selected staff member. Existing links are skipped and
    ''' left ticked, and the user's account-code list is reloaded at the end.
    ''' </summary>
    Private Sub btnAssignAccCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignAccCode.Click
        Dim bProblem As Boolean = False
        Dim myCode As ListViewItem
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim mySQL As String

        If bProblem = False Then
            If lvAccCodes.CheckedItems.Count < 1 Then
                bProblem = True
                cMsgBoxOK("Ok", "You must Tick at least one Account Code before you can Assign them to a User.", "Error", False, False)
            End If
        End If

        If bProblem = False Then
            If lviewStaffList.SelectedItems.Count < 1 Then
                bProblem = True
                cMsgBoxOK("Ok", "You must select a User to Assign the Account Codes to.", "Error", False, False)
            End If
        End If

        If bProblem = False Then
            If cMsgBox("Yes", "No", "Assign the Ticked Account Codes to the User?", "Please Confirm", False, False) = 1 Then

                For Each myCode In lvAccCodes.CheckedItems
                    ' The pair of cACCID and cUSERID is checked before inserting, so repeated
                    ' assigns of the same ticks add nothing new.
                    If Not CheckExists("SELECT * FROM s3COSTCENTRECODEUSERS WHERE cACCID=" & myCode.SubItems(2).Text & " AND cUSERID=" & lviewStaffList.SelectedItems(0).SubItems(4).Text) Then
                        cmd = New System.Data.OleDb.OleDbCommand

                        mySQL = "INSERT INTO s3COSTCENTRECODEUSERS (SYSID,cACCID,cUSERID) VALUES ( "
                        mySQL += GetNewSeed(myDad).ToString & ","
                        mySQL += myCode.SubItems(2).Text & ","
                        mySQL += lviewStaffList.SelectedItems(0).SubItems(4).Text & ")"

                        cmd.CommandText = mySQL
                        cmd.Connection = myDad.myOleConnection
                        cmd.ExecuteScalar()

                        myCode.Checked = False

                    End If

                Next

                GetUserAccCodes(lvUserAccCodes, lviewStaffList.SelectedItems(0).SubItems(4).Text)
                cMsgBoxOK("Ok", "The Account Codes were Added to the User.", "Success", False, False)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Ticks every item in whichever list was last right-clicked.
    ''' </summary>
    Private Sub TickAllItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickAllItemsToolStripMenuItem.Click
        TickAll(True, myFocusedControl)
    End Sub
    Private Sub UnTickAllItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnTickAllItemsToolStripMenuItem.Click
        TickAll(False, myFocusedControl)
    End Sub
    ''' <summary>
    ''' Sets the checked state of every item in myList. If no list has been right-clicked yet,
    ''' myList is Nothing, and the resulting exception is swallowed so the menu item does nothing.
    ''' </summary>
    Private Sub TickAll(ByVal myTickVal As Boolean, ByVal myList As ListView)
        Dim myItem As ListViewItem
        Try
            For Each myItem In myList.Items
                myItem.Checked = myTickVal
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' A right mouse press marks the user cost-code list as the target of the tick-all menu.
    ''' </summary>
    Private Sub lvUserCostCodes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvUserCostCodes.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            myFocusedControl = lvUserCostCodes
        End If
    End Sub

    ''' <summary>
    ''' A right mouse press marks the user account-code list as the target of the tick-all menu.
    ''' </summary>
    Private Sub lvUserAccCodes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvUserAccCodes.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            myFocusedControl = lvUserAccCodes
        End If
    End Sub

    Private Sub lvUserAccCodes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvUserAccCodes.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' MouseHover handler shared by every control. It passes the form name, the hovered control's
    ''' name and a caption to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim myString As String
        Try
            ' The caption is read late-bound; if the sender has no usable Text, the Catch falls
            ' back to "Help".
            myString = sender.text()
        Catch
            myString = "Help"
        End Try
        If myString = "" Then myString = "Help" ' if not help text defined as yet use Help as a generic
        ShowHelp(Me.Name, sender.Name, myDad, myString, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, recursing into any control with children, so nested
    ''' controls inside panels and group boxes also get the hover handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim cont As Control
        For Each cont In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                ' AddHandler adds a new handler each time it runs, so this walk must happen once
                ' per form; Load is its only caller.
                AddHandler cont.MouseHover, New System.EventHandler(AddressOf DoHelp)
            Catch ex As Exception

            End Try
        Next

    End Sub
    ''' <summary>
    ''' Second Load handler. It wires hover help across all controls once the designer has created
    ''' them.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)

    End Sub

End Class
