''' <summary>
''' Maintains staff records: lists every s3STAFF row, loads the selected one into editing controls,
''' and writes new or changed records back together with the person's sales-outlet rows and photo.
''' The host sets myDad and calls FormStart, which fills the staff list and the division, department
''' and outlet combos. Selecting a staff row runs GetUserDetails, which chains to
''' GetUserSalesOutlets and GetItemImage. Outlet edits stay in lviewOutlets until Save or Update
''' writes s3STAFF and UpdateOutlets rewrites s3STAFFOUTLETS for the group id kept in RETAILOUTLET.
''' lblSYSID, lblSTAFFOUTLETID ("0" meaning no outlet group) and myUserImage carry state between
''' these handlers, and arrRETAILOUTLET stays index-aligned with cboxOutlet.
''' </summary>
Public Class frmStaffNew
    Inherits Form
    ''' <summary>
    ''' Parallel to cboxOutlet.Items: element i holds the SYSID and name of combo entry i, so
    ''' btnAddOutlet can turn cboxOutlet.SelectedIndex into an outlet SYSID. PopRetailOutlets
    ''' rebuilds both together.
    ''' </summary>
    Private arrRETAILOUTLET() As RETAILOUTLET
    Private Structure RETAILOUTLET
        Friend SYSID As Long
        Friend NAME As String
    End Structure
    ''' <summary>
    ''' Only used on disposal, where its bStaff flag is cleared.
    ''' </summary>
    Public mymum As mySysMenu
    Public MainForm As Form

    ''' <summary>
    ''' Lets the base class paint first, then fills the client area with a diagonal gradient from
    ''' white to the stdCRed/stdCGreen/stdCBlue colour, except when bRemote is True. On Error Resume
    ''' Next makes any drawing failure skip silently rather than break painting. The brush is
    ''' disposed on every pass because a new one is built for each paint.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        On Error Resume Next
        Dim lgBrush As New Drawing2D.LinearGradientBrush(ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then e.Graphics.FillRectangle(lgBrush, ClientRectangle)
        lgBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Supplies both connections used here: myConnection for the ADODB recordsets and
    ''' myOleConnection for the OleDb commands. It must be set before FormStart or any handler runs
    ''' a query.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Does nothing; the work done at load time is in frmGen_Load, which also handles Me.Load.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub
    ''' <summary>
    ''' True only after GetItemImage has shown a non-null stored image; btRemoveImage_Click does
    ''' nothing while it is False.
    ''' </summary>
    Private myUserImage As Boolean = False
    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure in the first (for example, mymum not set)
    ''' still lets DelUserScreen run. CLng(Me.Tag) throws when Tag is not numeric, and that error is
    ''' swallowed too.
    ''' </summary>
    Private Sub frmStaffNew_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bStaff = False
        Catch ex As System.Exception

        End Try
        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As System.Exception

        End Try
    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Controls Code Start"
#Region " Sub Forms Actions + Show/Hide Etc "
#Region " Adding Controls to the Screen - START & ITTERATE CONTROLS "

#Region " Start Up "
#Region " Form Start Up "
    ''' <summary>
    ''' Entry point the host calls after setting myDad. The customer-service checkbox and the
    ''' can-sell label and combo are hidden for the help-desk or CRM builds. The list headings must
    ''' be created before PopUsersLIST adds rows, because each row fills four columns.
    ''' </summary>
    Public Sub FormStart()
        If cnstbHelpDeskVer Or cnstbCRMVer Then
            chkCustServ.Visible = False
            Label8.Visible = False
            cboxCanSell.Visible = False
        End If
        UserListHeadings()
        PopUsersLIST()
        PopDivisions()
        PopDepts()
        PopRetailOutlets()

    End Sub

#End Region
#Region " User List Headings "
    ''' <summary>
    ''' Column 0 has width 0, so the SYSID is hidden. It is still the item text that GetUserDetails,
    ''' the image handlers and FindName-driven reselection read back through SubItems(0).
    ''' </summary>
    Private Sub UserListHeadings()
        lviewUsers.Columns.Clear()
        lviewUsers.Columns.Add("SYSID", 0, HorizontalAlignment.Left)
        lviewUsers.Columns.Add("Name", 120, HorizontalAlignment.Left)
        lviewUsers.Columns.Add("Division", 120, HorizontalAlignment.Left)
        lviewUsers.Columns.Add("Department", 120, HorizontalAlignment.Left)
    End Sub
#End Region
#Region " Populate Users List "
    ''' <summary>
    ''' Rows are appended and not cleared here, so callers that reload (btnRefresh) clear lviewUsers
    ''' first. The keyset cursor gives a usable RecordCount, and the loop runs exactly that many
    ''' times, moving forward each pass. Enabled staff show in green and disabled or null-ENABLED
    ''' staff in red. Any error aborts the fill with a message box, leaving whatever rows were
    ''' already added.
    ''' </summary>
    Private Sub PopUsersLIST()
        Try
            Dim EachItem As Integer
            Dim mySQL As String
            Dim myADO As New ADODB.Recordset
            Dim myText As String = ""
            Dim myDivision As String = ""
            Dim myDepartment As String = ""
            Dim myColor As New Color
            Dim myCount As Long
            Dim myUserID As Long
            mySQL = "SELECT s3STAFF.SYSID,FORENAME,SURNAME,ISNULL(DIVISION,'') AS DIVISION,s3STAFFDEPARTMENTS.DEPARTMENT,ENABLED FROM s3STAFF LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID ORDER BY FORENAME,SURNAME"
            myADO.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            myCount = myADO.RecordCount
            lblUsers.Text = "There are " & myCount.ToString & " Existing Staff Members"
            If myCount > 0 Then
                myADO.MoveFirst()
                Dim myitem As ListViewItem
                For EachItem = 0 To myCount - 1
                    myText = myADO.Fields("FORENAME").Value + " " + myADO.Fields("SURNAME").Value
                    ' DIVISION already comes through ISNULL in the query, but DEPARTMENT comes
                    ' from the outer join and is null for staff without a matching department row,
                    ' hence FixNull.
                    myDivision = myADO.Fields("DIVISION").Value
                    myDepartment = FixNull(myADO.Fields("DEPARTMENT").Value)
                    myUserID = myADO.Fields("SYSID").Value
                    ' The item text is the SYSID, which becomes the hidden first column.
                    myitem = New ListViewItem(myUserID.ToString, 0)
                    If FixNullBool(myADO.Fields("ENABLED").Value) = True Then
                        myColor = Color.Green
                    Else
                        myColor = Color.Red
                    End If
                    myitem.SubItems.Add(myText)
                    myitem.SubItems.Add(myDivision)
                    myitem.SubItems.Add(myDepartment)
                    myitem.ForeColor = myColor
                    lviewUsers.Items.AddRange(New ListViewItem() {myitem})
                    myADO.MoveNext()
                Next
            End If
            myADO.Close()
        Catch ex As System.Exception
            cMsgBoxOK("Ok", "Error Populating Users List.", "Error", False, False)
        End Try
    End Sub
#End Region
#Region " Populate Divisions "
    ''' <summary>
    ''' Clears and refills on every call, which is why the DropDown handler can call it to pick up
    ''' divisions added elsewhere. Only the names are kept, so a division is stored on s3STAFF as
    ''' text, passed as the DIVISION parameter.
    ''' </summary>
    Private Sub PopDivisions()
        Dim EachItem As Integer
        Try
            Dim myADO As New ADODB.Recordset
            Dim myCount As Long
            Dim mySQL As String
            mySQL = "SELECT SYSID,DIVISION FROM s3STAFFDIVISIONS ORDER BY DIVISION"
            myADO.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            myCount = myADO.RecordCount
            cboxDivision.Items.Clear()
            If myCount > 0 Then
                myADO.MoveFirst()
                For EachItem = 0 To myCount - 1
                    cboxDivision.Items.Add(myADO.Fields("DIVISION").Value)
                    myADO.MoveNext()
                Next
            End If
            myADO.Close()
        Catch ex As System.Exception
            cMsgBoxOK("Ok", "Error Populating Divisions List.", "Error", False, False)
        End Try

    End Sub
#End Region
#Region " Populate Departments "

    ''' <summary>
    ''' Only names go into the combo; when saving, GetDepartmentID maps the chosen name back to its
    ''' SYSID, which is stored in s3STAFF.DEPARTMENT.
    ''' </summary>
    Private Sub PopDepts()
        Dim EachItem As Integer
        Try
            Dim myADO As New ADODB.Recordset
            Dim myCount As Long
            Dim mySQL As String
            mySQL = "SELECT SYSID,DEPARTMENT FROM s3STAFFDEPARTMENTS ORDER BY DEPARTMENT"
            myADO.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            myCount = myADO.RecordCount
            cboxDept.Items.Clear()
            If myCount > 0 Then
                myADO.MoveFirst()
                For EachItem = 0 To myCount - 1
                    cboxDept.Items.Add(myADO.Fields("DEPARTMENT").Value)
                    myADO.MoveNext()
                Next
            End If
            myADO.Close()
        Catch ex As System.Exception
            cMsgBoxOK("Ok", "Error Populating Departments List.", "Error", False, False)
        End Try

    End Sub
#End Region
#Region " Populate Retail Outlets "

    ''' <summary>
    ''' Fills arrRETAILOUTLET and cboxOutlet from the same row, in the same order, so combo index i
    ''' matches array element i.
    ''' </summary>
    Private Sub PopRetailOutlets()
        Dim EachItem As Integer
        Try
            Dim myADO As New ADODB.Recordset
            Dim myCount As Long
            Dim mySQL As String
            mySQL = "SELECT SYSID,NAME FROM s3SALESOUTLETS ORDER BY NAME"
            myADO.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            myCount = myADO.RecordCount
            cboxOutlet.Items.Clear()
            If myCount > 0 Then
                myADO.MoveFirst()
                ' An upper bound of myCount gives myCount + 1 slots; the loop fills indexes 0 to
                ' myCount - 1.
                ReDim arrRETAILOUTLET(myCount)
                For EachItem = 0 To myCount - 1
                    arrRETAILOUTLET(EachItem).SYSID = myADO.Fields("SYSID").Value
                    arrRETAILOUTLET(EachItem).NAME = myADO.Fields("NAME").Value
                    cboxOutlet.Items.Add(arrRETAILOUTLET(EachItem).NAME)
                    myADO.MoveNext()
                Next
            End If
            myADO.Close()
        Catch ex As System.Exception
            cMsgBoxOK("Ok", "Error Populating Retail Outlets List.", "Error", False, False)
        End Try

    End Sub
#End Region
#Region " Get User Details "
    ''' <summary>
    ''' Needs at least one selected item, which lviewUsers_SelectedIndexChanged checks before
    ''' calling. The department name is aliased as DEPT because s3STAFF.DEPARTMENT holds only the
    ''' department id. RETAILOUTLET is the group key shared by this person's s3STAFFOUTLETS rows; it
    ''' is copied to lblSTAFFOUTLETID so that btnUpdate reuses the same group and btnAddOutlet
    ''' stamps new rows with it.
    ''' </summary>
    Private Sub GetUserDetails()
        Dim mySQL As String
        Dim myADO As New ADODB.Recordset
        Dim myADO2 As New ADODB.Recordset
        Dim myCanSell As String
        mySQL = "SELECT *,s3STAFFDEPARTMENTS.DEPARTMENT AS DEPT FROM s3STAFF LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE s3STAFF.SYSID = " & lviewUsers.SelectedItems(0).SubItems(0).Text
        myADO.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        lblSYSID.Text = lviewUsers.SelectedItems(0).SubItems(0).Text
        lblSTAFFOUTLETID.Text = FixNullInt(myADO.Fields("RETAILOUTLET").Value.ToString)
        txtForename.Text = FixNull(myADO.Fields("FORENAME").Value.ToString)
        txtSurname.Text = FixNull(myADO.Fields("SURNAME").Value.ToString)
        txtRole.Text = FixNull(myADO.Fields("ROLE").Value.ToString)
        cboxDivision.Text = FixNull(myADO.Fields("DIVISION").Value.ToString)
        cboxDept.Text = FixNull(myADO.Fields("DEPT").Value.ToString)
        txtEmail.Text = FixNull(myADO.Fields("EMAIL").Value.ToString)
        ' CANSELL of 0 maps to "NO"; any other value maps to "YES" and shows the outlets panel.
        ' For example, a stored 1 gives "YES".
        If myADO.Fields("CANSELL").Value = 0 Then
            myCanSell = "NO"
        Else
            myCanSell = "YES"
            pOutlets.Visible = True
        End If
        If FixNullBool(myADO.Fields("ENABLED").Value) = True Then
            chkEnabled.Checked = True
        Else
            chkEnabled.Checked = False
        End If

        chkCustServ.Checked = FixNullBool(myADO.Fields("CUSTSERV").Value)
        chkboxSalesManager.Checked = FixNullBool(myADO.Fields("SALESMANAGER").Value)

        cboxCanSell.Text = myCanSell

        ' Loads the outlet rows that share this person's group id into lviewOutlets.
        GetUserSalesOutlets(FixNullInt(myADO.Fields("RETAILOUTLET").Value.ToString))

        btnUpdate.Enabled = True

        ' The photo is loaded last, once the text fields and outlet rows are in place.
        GetItemImage(lviewUsers.SelectedItems(0).SubItems(0).Text)

        myADO.Close()
    End Sub
#End Region
#Region " Get Staff Sales Outlets "
    ''' <summary>
    ''' Builds six-column rows in lviewOutlets: outlet name, code required ("YES"/"NO"), default
    ''' ("X" or blank), group id, outlet SYSID and the s3STAFFOUTLETS row SYSID. btnAddOutlet,
    ''' btnRemoveOutlet, btnSetDefault and UpdateOutlets all rely on these positions, especially
    ''' columns 1, 2, 4 and 5. The loop runs until EOF instead of counting records.
    ''' </summary>
    Private Sub GetUserSalesOutlets(ByVal myID As String)
        Dim mySQL As String = ""

        Dim myADO3 As New ADODB.Recordset
        mySQL = "SELECT s3STAFFOUTLETS.SYSID, s3STAFFOUTLETS.sSTAFFOUTLETID, "
        mySQL &= "s3STAFFOUTLETS.sOUTLETID, s3STAFFOUTLETS.sCODEREQ, "
        mySQL &= "s3STAFFOUTLETS.sDEFAULT, s3SALESOUTLETS.NAME "
        mySQL &= "FROM s3STAFFOUTLETS LEFT OUTER JOIN "
        mySQL &= "s3SALESOUTLETS ON s3STAFFOUTLETS.sOUTLETID = s3SALESOUTLETS.SYSID "
        mySQL &= "WHERE s3STAFFOUTLETS.sSTAFFOUTLETID =" & myID
        myADO3.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        lviewOutlets.Items.Clear()
        If myADO3.RecordCount > 0 Then
            myADO3.MoveFirst()
            Dim myListItem As ListViewItem
            Dim myOutlet As String
            Dim myCodeReq As String
            Dim myDefault As String
            Do While myADO3.EOF = False
                myOutlet = myADO3.Fields("NAME").Value
                myCodeReq = ""
                myDefault = ""
                If myADO3.Fields("sCODEREQ").Value = True Then
                    myCodeReq = "YES"
                Else
                    myCodeReq = "NO"
                End If
                If myADO3.Fields("sDEFAULT").Value = True Then
                    myDefault = "X"
                Else
                    myDefault = ""
                End If
                myListItem = New ListViewItem(myOutlet)
                myListItem.SubItems.Add(myCodeReq)
                myListItem.SubItems.Add(myDefault)
                myListItem.SubItems.Add(myADO3.Fields("sSTAFFOUTLETID").Value)
                myListItem.SubItems.Add(myADO3.Fields("sOUTLETID").Value)
                myListItem.SubItems.Add(myADO3.Fields("SYSID").Value)
                lviewOutlets.Items.AddRange(New ListViewItem() {myListItem})
                myADO3.MoveNext()
            Loop
        End If
        myADO3.Close()
    End Sub
#End Region
#Region " Get Item Image "
    ''' <summary>
    ''' Has three outcomes. With no s3STAFFIMAGES row or a null IMAGE, the picture is cleared, the
    ''' no-image label shows and myUserImage is False. Otherwise the blob is written to the temp
    ''' file cnstFILEPATH &amp; "s3TmpImg.tmp" through an ADODB.Stream, overwriting any earlier
    ''' file, and then read back into the picture box. Errors while handling the blob show a message
    ''' box and leave the previous picture state.
    ''' </summary>
    Private Sub GetItemImage(ByVal myID As String)
        Dim mySQL As String = ""
        Dim myADO As New ADODB.Recordset
        Dim myImage As Image
        Dim myFile As System.IO.FileStream
        Dim myStream As New ADODB.Stream
        mySQL = "SELECT * FROM s3STAFFIMAGES WHERE STAFFID=" & myID
        myADO.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myADO.RecordCount > 0 Then
            Try
                If myADO.Fields("IMAGE").Value Is System.DBNull.Value Then
                    pbStaffImage.Image = Nothing
                    lNoImage.Visible = True
                    myUserImage = False
                Else
                    With myStream
                        .Type = ADODB.StreamTypeEnum.adTypeBinary
                        .Open()
                        .Write(myADO.Fields("IMAGE"))
                        .SaveToFile(cnstFILEPATH & "s3TmpImg.tmp", ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                        .Close()
                    End With
                    myStream = Nothing
                    myFile = New System.IO.FileStream(cnstFILEPATH & "s3TmpImg.tmp", IO.FileMode.Open, IO.FileAccess.Read)
                    Try
                        ' Image.FromStream needs its stream to stay open for the life of the
                        ' image, so the loaded image is copied into a new Bitmap. The file can
                        ' then be closed in the Finally, and the temp file is not left locked for
                        ' the next call.
                        Using myTmpImage As Image = System.Drawing.Image.FromStream(myFile)
                            myImage = New Bitmap(myTmpImage)
                        End Using
                    Finally
                        myFile.Close()
                    End Try
                    pbStaffImage.Image = myImage
                    lNoImage.Visible = False
                    myUserImage = True
                End If

            Catch ex As System.Exception
                cMsgBoxOK("Ok", "There was an Error Retrieving the Image.", "Error", False, False)
            End Try
        Else
            pbStaffImage.Image = Nothing
            lNoImage.Visible = True
            myUserImage = False
        End If
        myADO.Close()
    End Sub
#End Region
#Region " Check String "
    ''' <summary>
    ''' Doubles each single quote by walking the string one character at a time (Mid$ is 1-based).
    ''' For example, O'Neil becomes O''Neil, and an empty string returns an empty string.
    ''' </summary>
    Private Function CheckString(ByVal myString As String) As String
        Dim x As Integer
        Dim myRet As String = ""
        For x = 1 To Len(myString)
            If Mid$(myString, x, 1) = "'" Then
                myRet = myRet & "'"
            End If
            myRet = myRet & Mid$(myString, x, 1)
        Next
        Return myRet
    End Function
#End Region
#End Region

#End Region
#Region " Panel Attributes "

#Region " Save New Details Button Click "
    ''' <summary>
    ''' Requires forename, surname, division and department, then asks for confirmation, going ahead
    ''' only when cMsgBox returns 1. A person who can sell must have at least one outlet row. In
    ''' that case a new group id from GetNewSeed is allocated for the outlet rows; otherwise
    ''' RETAILOUTLET is stored as 0.
    ''' </summary>
    Private Sub btnSaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click
        If txtForename.Text = "" Or txtSurname.Text = "" Or cboxDivision.Text = "" Or cboxDept.Text = "" Then
            cMsgBoxOK("Ok", "You must fill in all the details before you can Save.", "Detail Error", False, False)
        Else
            If cMsgBox("Yes", "No", "Are you sure you want to Save New Details for Staff Member " & txtForename.Text & " " & txtSurname.Text & "?", "Confirm Save", False, False) = 1 Then
                Dim myOutlet As Long
                ' Starts as False and is set True only when the person can sell but the outlet
                ' list is empty.
                Dim clearSO As Boolean

                If cboxCanSell.Text = "YES" Then
                    If lviewOutlets.Items.Count = 0 Then
                        clearSO = True
                        myOutlet = 0
                    Else
                        clearSO = False
                        myOutlet = GetNewSeed(myDad)
                    End If
                Else
                    myOutlet = 0
                    ' Not selling means no outlet rows: the new record owns no group, so nothing
                    ' is deleted and RETAILOUTLET is stored as 0.
                End If
                If clearSO = True Then
                    cMsgBoxOK("Ok", "You must choose a Sales Outlet if the person Can Sell.", "Detail Error", False, False)
                    Exit Sub
                End If
                Dim myOutletID As String
                Dim myName As String
                Dim mySurname As String
                Dim myRole As String
                Dim myEmail As String
                Dim myDivision As Long
                Dim mySYSID As Long
                Dim myStaffID As Long
                Dim myID As Long
                Dim mySQL As String
                myName = Trim(txtForename.Text)
                mySurname = Trim(txtSurname.Text)
                myRole = txtRole.Text
                myEmail = txtEmail.Text
                Dim myCMD As New OleDb.OleDbCommand
                Dim myConn As frmBellerophon = myDad
                If cboxCanSell.Text = "YES" Then
                    ' myOutletID is a String, so it becomes "1" or "0" and is written into the
                    ' CANSELL column.
                    myOutletID = 1
                Else
                    myOutletID = 0
                End If
                ' Two more seeds are drawn, one for SYSID and one for STAFFID, so a new record
                ' with outlets uses three GetNewSeed values in all.
                myID = GetNewSeed(myDad)
                mySYSID = myID.ToString
                myID = GetNewSeed(myDad)
                myStaffID = myID.ToString
                ' Despite its name, myDivision holds the department id looked up from the
                ' department name, and it goes into the DEPARTMENT column. An unknown name gives
                ' 0.
                myDivision = GetDepartmentID(cboxDept.Text)
                Try
                    ' OleDb binds ? markers by position, not by name. The five AddWithValue calls
                    ' must therefore stay in the order FORENAME, SURNAME, ROLE, DIVISION, EMAIL,
                    ' matching the four ? after STAFFID and the one after USERID's literal 0. The
                    ' checkbox values go in as the strings 'True' or 'False' from
                    ' Boolean.ToString.
                    mySQL = "INSERT INTO s3STAFF "
                    mySQL = mySQL & "(SYSID,STAFFID,FORENAME,SURNAME,ROLE,DIVISION,DEPARTMENT,USERID,"
                    mySQL = mySQL & "EMAIL,CANSELL,RETAILOUTLET,ENABLED,CUSTSERV,SALESMANAGER) VALUES "
                    mySQL = mySQL & "(" & mySYSID.ToString & ","
                    mySQL = mySQL & myStaffID.ToString & ","
                    mySQL = mySQL & "?,?,?,?,"
                    mySQL = mySQL & myDivision.ToString & ","
                    mySQL = mySQL & "0,?,"
                    mySQL = mySQL & myOutletID & ","
                    mySQL = mySQL & myOutlet.ToString & ",'"
                    mySQL = mySQL & chkEnabled.Checked.ToString & "','"
                    mySQL = mySQL & chkCustServ.Checked.ToString & "','"
                    mySQL = mySQL & chkboxSalesManager.Checked.ToString & "')"
                    myCMD.CommandText = mySQL
                    myCMD.Connection = myConn.myOleConnection
                    myCMD.Parameters.AddWithValue("@FORENAME", myName)
                    myCMD.Parameters.AddWithValue("@SURNAME", mySurname)
                    myCMD.Parameters.AddWithValue("@ROLE", myRole)
                    myCMD.Parameters.AddWithValue("@DIVISION", cboxDivision.Text)
                    myCMD.Parameters.AddWithValue("@EMAIL", myEmail)
                    myCMD.ExecuteScalar()
                    ' Outlet rows are written only after the s3STAFF insert has succeeded.
                    ' bSaveNew True gives every listed row a fresh SYSID under the new group.
                    If myOutlet <> 0 Then
                        UpdateOutlets(myOutlet.ToString, True)
                    End If
                    cMsgBoxOK("Ok", "New Staff Member " & txtForename.Text & " " & txtSurname.Text & " Saved.", "Save Complete", False, False)
                    ' Clear runs before Refresh, and Refresh clears the editor again after
                    ' reloading the list.
                    btnClear.PerformClick()
                    btnRefresh.PerformClick()
                Catch ex As System.Exception
                    cMsgBoxOK("Ok", "Error Saving Staff Member Details.", "Error", False, False)
                End Try
            End If
        End If
    End Sub
#End Region
#Region " Update Details Button Click "
    ''' <summary>
    ''' Follows the same validation and confirmation as Save. An existing group id in
    ''' lblSTAFFOUTLETID is reused; "0" means none yet, so a new seed is drawn. If the person can no
    ''' longer sell, the group's outlet rows are deleted and RETAILOUTLET is set to 0.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If txtForename.Text = "" Or txtSurname.Text = "" Or cboxDivision.Text = "" Or cboxDept.Text = "" Then
            cMsgBoxOK("Ok", "You must fill in all the details before you can Update.", "Detail Error", False, False)
        Else
            If cMsgBox("Yes", "No", "Are you sure you want to Update the Staff Member details?", "Confirm Update", False, False) = 1 Then
                Dim myOutlet As Long
                Dim clearSO As Boolean

                If cboxCanSell.Text = "YES" Then
                    If lviewOutlets.Items.Count = 0 Then
                        clearSO = True
                        myOutlet = 0
                    Else
                        clearSO = False
                        If lblSTAFFOUTLETID.Text = "0" Then
                            myOutlet = GetNewSeed(myDad)
                        Else
                            myOutlet = CLng(lblSTAFFOUTLETID.Text)
                        End If
                    End If
                Else
                    myOutlet = 0
                    DelData("s3STAFFOUTLETS", "sSTAFFOUTLETID=" & lblSTAFFOUTLETID.Text)
                End If
                If clearSO = True Then
                    cMsgBoxOK("Ok", "You must add at least one Sales Outlet if the person Can Sell.", "Outlet Error", False, False)
                    Exit Sub
                End If
                Dim mySQL As String
                Dim myCMD As New OleDb.OleDbCommand
                Dim myConn As frmBellerophon = myDad
                Dim myOutletID As String
                If cboxCanSell.Text = "YES" Then
                    myOutletID = 1
                Else
                    myOutletID = 0
                End If
                Dim myName As String
                Dim mySurname As String
                Dim myRole As String
                Dim myEmail As String
                Dim myDivision As Long

                myName = Trim(txtForename.Text)
                mySurname = Trim(txtSurname.Text)
                myRole = txtRole.Text
                myEmail = txtEmail.Text
                myDivision = GetDepartmentID(cboxDept.Text)
                Try
                    ' The six ? markers are positional: FORENAME, SURNAME, ROLE, DIVISION and
                    ' EMAIL in the SET list, then SYSID in the WHERE clause. The parameters are
                    ' added in exactly that order below. CANSELL is written as the quoted '1' or
                    ' '0'.
                    mySQL = "UPDATE s3STAFF SET FORENAME = ?,"
                    mySQL = mySQL & "SURNAME =?,"
                    mySQL = mySQL & "ROLE =?,"
                    mySQL = mySQL & "DIVISION =?,"
                    mySQL = mySQL & "DEPARTMENT =" & myDivision.ToString & ","
                    mySQL = mySQL & "EMAIL =?,"
                    mySQL = mySQL & "CANSELL ='" & myOutletID & "',"
                    mySQL = mySQL & "RETAILOUTLET=" & myOutlet.ToString & ","
                    mySQL = mySQL & "ENABLED='" & chkEnabled.Checked.ToString & "',"
                    mySQL = mySQL & "CUSTSERV='" & chkCustServ.Checked.ToString & "',"
                    mySQL = mySQL & "SALESMANAGER='" & chkboxSalesManager.Checked.ToString & "'"
                    mySQL = mySQL & " WHERE SYSID=?"
                    myCMD.CommandText = mySQL
                    myCMD.Connection = myConn.myOleConnection
                    myCMD.Parameters.AddWithValue("@FORENAME", myName)
                    myCMD.Parameters.AddWithValue("@SURNAME", mySurname)
                    myCMD.Parameters.AddWithValue("@ROLE", myRole)
                    myCMD.Parameters.AddWithValue("@DIVISION", cboxDivision.Text)
                    myCMD.Parameters.AddWithValue("@EMAIL", myEmail)
                    myCMD.Parameters.AddWithValue("@SYSID", lblSYSID.Text)
                    myCMD.ExecuteScalar()
                    ' Rewrites the outlet rows for the group, keeping the SYSIDs of rows that were
                    ' already stored.
                    If myOutlet <> 0 Then
                        UpdateOutlets(myOutlet.ToString, False)
                    End If
                    cMsgBoxOK("Ok", "Staff Member Updated.", "Update Complete", False, False)
                    ' The refresh clears the editor, and FindName then reselects the first staff
                    ' member matching the search box, which reloads that person's details.
                    btnRefresh.PerformClick()
                    FindName()
                Catch ex As System.Exception
                    cMsgBoxOK("Ok", "Error Updating Staff Member Details. All " & "Details may not have been Updated.", "Error", False, False)
                End Try
            End If
        End If
    End Sub
#End Region
#Region " Update Outlets Sub "
    ''' <summary>
    ''' Replaces the whole outlet group: every row with this group id is deleted first, and then
    ''' each row in lviewOutlets is inserted again. A row with SYSID "0" was added through
    ''' btnAddOutlet and always gets a new SYSID. A loaded row keeps its SYSID on update, but gets a
    ''' new one when saving a new person, since its old SYSID still belongs to a row of the record
    ''' it was loaded from. Code-required and default flags are written as the quoted 'True' or
    ''' 'False' that SaveData expects. Column 4 supplies the outlet SYSID.
    ''' </summary>
    Private Sub UpdateOutlets(ByVal myStaffOutletId As String, ByVal bSaveNew As Boolean)
        Dim mySYSID As String = ""
        Dim myCODEREQ As String = ""
        Dim myDEFAULT As String = ""
        Dim myListItem As ListViewItem
        DelData("s3STAFFOUTLETS", "sSTAFFOUTLETID=" & myStaffOutletId)
        For Each myListItem In lviewOutlets.Items

            ' The Text-to-0 comparison relies on implicit string-to-number conversion; the "0"
            ' comes from btnAddOutlet.
            If myListItem.SubItems(5).Text = 0 Then 'EACH RECORD NOT SENT TO DB IS GIVEN A TEMP ID FOR EATING PURPOSES
                mySYSID = GetNewSeed(myDad).ToString
                If myListItem.SubItems(1).Text = "YES" Then
                    myCODEREQ = "'True'"
                Else
                    myCODEREQ = "'False'"
                End If
                If myListItem.SubItems(2).Text = "X" Then
                    myDEFAULT = "'True'"
                Else
                    myDEFAULT = "'False'"
                End If
                SaveData("s3STAFFOUTLETS", "SYSID,sSTAFFOUTLETID,sOUTLETID,sCODEREQ,sDEFAULT", mySYSID & "," & myStaffOutletId & "," & myListItem.SubItems(4).Text & "," & myCODEREQ.ToString & "," & myDEFAULT.ToString)
            Else
                If bSaveNew = True Then
                    mySYSID = GetNewSeed(myDad).ToString
                Else
                    mySYSID = myListItem.SubItems(5).Text
                End If
                If myListItem.SubItems(1).Text = "YES" Then
                    myCODEREQ = "'True'"
                Else
                    myCODEREQ = "'False'"
                End If
                If myListItem.SubItems(2).Text = "X" Then
                    myDEFAULT = "'True'"
                Else
                    myDEFAULT = "'False'"
                End If
                SaveData("s3STAFFOUTLETS", "SYSID,sSTAFFOUTLETID,sOUTLETID,sCODEREQ,sDEFAULT", mySYSID & "," & myStaffOutletId & "," & myListItem.SubItems(4).Text & "," & myCODEREQ.ToString & "," & myDEFAULT.ToString)
            End If
        Next
    End Sub
#End Region
#Region " Refresh Button Click "
    ''' <summary>
    ''' Clears the items and rebuilds the headings before reloading, because PopUsersLIST only
    ''' appends. It then resets the editor through btnClear.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        lviewUsers.Items.Clear()
        UserListHeadings()
        PopUsersLIST()
        btnClear.PerformClick()
    End Sub
#End Region
#Region " Clear Button Click "
    ''' <summary>
    ''' Resets the editor to a blank new-record state. lblSTAFFOUTLETID goes back to "0", so the
    ''' next save treats the form as having no outlet group, and Update stays disabled until another
    ''' staff row is selected.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtForename.Text = ""
        txtSurname.Text = ""
        txtRole.Text = ""
        cboxDivision.Text = ""
        cboxDept.Text = ""
        txtEmail.Text = ""
        cboxCanSell.Text = ""
        btnUpdate.Enabled = False
        txtForename.Focus()
        pOutlets.Visible = False
        btAddImage.Enabled = False
        btRemoveImage.Enabled = False
        pbStaffImage.Image = Nothing
        lNoImage.Visible = True
        lviewOutlets.Items.Clear()
        chkboxCodeReq.Checked = False
        lblSTAFFOUTLETID.Text = "0"
        chkCustServ.Checked = False
        chkboxSalesManager.Checked = False
    End Sub
#End Region
#Region " Division Combo Box Drop Down - Refresh List "
    ''' <summary>
    ''' Reloads on each drop-down so the list matches the current table.
    ''' </summary>
    Private Sub cboxDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxDivision.DropDown
        PopDivisions()
    End Sub
#End Region
#Region " Dept Combo Box Drop Down - Refresh List "
    Private Sub cboxDept_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxDept.DropDown
        PopDepts()
    End Sub
#End Region
#Region " Division Combo Box Key Press "
    ''' <summary>
    ''' Swallowing every key press means a value can only be picked from the list. This keeps the
    ''' text equal to a stored division name.
    ''' </summary>
    Private Sub cboxDivision_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxDivision.KeyPress
        e.Handled = True
    End Sub
#End Region
#Region " Dept Combo Box Key Press "
    ''' <summary>
    ''' Blocks typing so that the text always matches a stored department name, which
    ''' GetDepartmentID must find; any other name would be saved as department 0.
    ''' </summary>
    Private Sub cboxDept_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxDept.KeyPress
        e.Handled = True
    End Sub
#End Region
#Region " CanSell Combo Box Key Press "
    ''' <summary>
    ''' Blocks typing so the text can only be a listed value; Save and Update compare it with "YES".
    ''' </summary>
    Private Sub cboxCanSell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxCanSell.KeyPress
        e.Handled = True
    End Sub
#End Region
#Region " Retail Outlet Combo Box Selected Value Changed - "
    Private Sub cboxOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxOutlet.SelectedIndexChanged
    End Sub
#End Region
#Region " Retail Outlet Combo Box Drop Down - Refresh List "
    ''' <summary>
    ''' Rebuilding here also rebuilds arrRETAILOUTLET, keeping its indexes aligned with the combo.
    ''' </summary>
    Private Sub cboxOutlet_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxOutlet.DropDown
        PopRetailOutlets()
    End Sub
#End Region
#Region " CanSell Combo Box Selected Value Changed - To View the Outlets "
    ''' <summary>
    ''' Shows the outlet panel only while the can-sell choice is "YES".
    ''' </summary>
    Private Sub cboxCanSell_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCanSell.SelectedIndexChanged
        If cboxCanSell.Text = "YES" Then
            pOutlets.Visible = True
        Else
            pOutlets.Visible = False
        End If
    End Sub
#End Region
#Region " Retail Outlet Combo Box Key Press "
    ''' <summary>
    ''' Blocks typing so that cboxOutlet.Text comes from a list selection, whose SelectedIndex
    ''' btnAddOutlet uses to index arrRETAILOUTLET.
    ''' </summary>
    Private Sub cboxOutlet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxOutlet.KeyPress
        e.Handled = True
    End Sub
#End Region
#Region " User List Column Clicked "
    ''' <summary>
    ''' Sorts the staff list by the clicked column through SortListView.
    ''' </summary>
    Private Sub lviewUsers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewUsers.ColumnClick
        SortListView(lviewUsers, e.Column)
    End Sub
#End Region
#Region " User List SelectedINdexChanged "
    ''' <summary>
    ''' Loads details only when something is selected; the image buttons are enabled or disabled to
    ''' follow the selection.
    ''' </summary>
    Private Sub lviewUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewUsers.SelectedIndexChanged
        If lviewUsers.SelectedItems.Count > 0 Then
            GetUserDetails()
            btAddImage.Enabled = True
            btRemoveImage.Enabled = True
        Else
            btAddImage.Enabled = False
            btRemoveImage.Enabled = False
        End If

    End Sub
#End Region
#Region " Remove Image Button Click "
    ''' <summary>
    ''' Acts only when a stored image is showing. It deletes the person's s3STAFFIMAGES rows and
    ''' then reloads through GetItemImage, which finds no row and resets myUserImage to False.
    ''' </summary>
    Private Sub btRemoveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveImage.Click
        If myUserImage = True Then
            If cMsgBox("Yes", "No", "Are you sure you want to Remove the Image?", "Confirm Image Removal", False, False) = 1 Then
                Try
                    Dim myCMD As New OleDb.OleDbCommand
                    myCMD.CommandText = "DELETE FROM s3STAFFIMAGES WHERE STAFFID=" & lviewUsers.SelectedItems(0).SubItems(0).Text
                    myCMD.Connection = myDad.myOleConnection
                    myCMD.ExecuteScalar()
                    GetItemImage(lviewUsers.SelectedItems(0).SubItems(0).Text)
                    cMsgBoxOK("Ok", "The Image was Removed from the Staff Member.", "Image Removed", False, False)
                Catch ex As System.Exception
                    cMsgBoxOK("Ok", "There was an Error Removing the Image.", "Error", False, False)
                End Try
            End If
        End If
    End Sub
#End Region
#Region " Add/Change Image Button Click "
    ''' <summary>
    ''' Lets the user pick a picture file. If the person has no s3STAFFIMAGES row yet, one is
    ''' inserted with a new SYSID. The row is then reopened with an optimistic lock, so the file's
    ''' bytes can be assigned to IMAGE through a binary ADODB.Stream and saved with Update. Any
    ''' failure shows a message box.
    ''' </summary>
    Private Sub btAddImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddImage.Click
        Dim openFileDialog1 As New OpenFileDialog
        openFileDialog1.Filter = "Picture Files (*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif)|*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif"
        openFileDialog1.Title = "Select the Image to Add"
        openFileDialog1.InitialDirectory = "c:\"
        ' Call the ShowDialog method to show the dialog box.
        If openFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Or openFileDialog1.FileName <> "" Then
            If cMsgBox("Yes", "No", "Are you sure you want to Add the Image to the Staff Member?", "Confirm Adding Image", False, False) = 1 Then
                Try
                    Dim myCMD As New OleDb.OleDbCommand
                    Dim myConn As frmBellerophon = myDad
                    Dim mySQL As String = ""
                    Dim myADO2 As New ADODB.Recordset
                    Dim myID As Long
                    myID = GetNewSeed(myDad)
                    Dim mySYSID As Long
                    mySYSID = myID.ToString

                    mySQL = "SELECT * FROM s3STAFFIMAGES WHERE STAFFID=" & lviewUsers.SelectedItems(0).SubItems(0).Text
                    myADO2.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                    If myADO2.RecordCount < 1 Then
                        mySQL = "INSERT INTO s3STAFFIMAGES (SYSID,STAFFID) VALUES (" & mySYSID.ToString & "," & lviewUsers.SelectedItems(0).SubItems(0).Text & ")"
                        myCMD.CommandText = mySQL
                        myCMD.Connection = myConn.myOleConnection
                        myCMD.ExecuteScalar()
                    End If
                    myADO2.Close()
                    Dim myADO As New ADODB.Recordset
                    Dim myStream As New ADODB.Stream
                    mySQL = "SELECT * FROM s3STAFFIMAGES WHERE STAFFID=" & lviewUsers.SelectedItems(0).SubItems(0).Text
                    myADO.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

                    With myStream
                        .Type = ADODB.StreamTypeEnum.adTypeBinary
                        .Open()
                        .LoadFromFile(openFileDialog1.FileName)
                        myADO.Fields("IMAGE").Value = .Read
                        myADO.Update()
                    End With
                    myADO.Close()
                    myStream = Nothing
                    ' Reads the stored image back, so the picture box and myUserImage reflect what
                    ' is now in the database.
                    GetItemImage(lviewUsers.SelectedItems(0).SubItems(0).Text)
                    cMsgBoxOK("Ok", "The Image was Added to the Staff Member.", "Success", False, False)
                Catch ex As System.Exception
                    cMsgBoxOK("Ok", "There was an Error Adding the Image File.", "Error", False, False)
                End Try
            End If
        End If
    End Sub
#End Region
#End Region
#Region " Check SYSID "
    ''' <summary>
    ''' Returns the first value of myField from the rows matching myWhere, or 0 when no row matches.
    ''' The field, table and condition are inserted as raw SQL text.
    ''' </summary>
    Private Function GetID(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String) As Long
        GetID = 0
        Dim mySQL As String = ""
        Dim myADO As New ADODB.Recordset
        mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myADO.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myADO.RecordCount > 0 Then
            GetID = myADO.Fields(myField).Value
        End If
        myADO.Close()
    End Function
    ''' <summary>
    ''' Parameterised lookup of a department SYSID by name. It returns 0 when no department matches
    ''' or the SYSID is null; for example, an empty name gives 0.
    ''' </summary>
    Private Function GetDepartmentID(ByVal myDepartment As String) As Long
        Dim myCMD As New OleDb.OleDbCommand("SELECT TOP 1 SYSID FROM s3STAFFDEPARTMENTS WHERE DEPARTMENT=?", myDad.myOleConnection)
        myCMD.Parameters.AddWithValue("@DEPARTMENT", myDepartment)
        Dim myResult As Object = myCMD.ExecuteScalar()
        If myResult Is Nothing OrElse myResult Is System.DBNull.Value Then
            Return 0
        End If
        Return CLng(myResult)
    End Function
#End Region
#Region " Picture Box - Click + Double Click "
    Private Sub pbStaffImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbStaffImage.Click
    End Sub
    ''' <summary>
    ''' Opens the current photo maximised in an frmImageView, zoomed to fit, with the selected
    ''' person's name (column 1) as its title when a row is selected.
    ''' </summary>
    Private Sub pbStaffImage_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbStaffImage.DoubleClick
        If pbStaffImage.Image IsNot Nothing Then
            Dim myFullImage As New frmImageView
            If lviewUsers.SelectedItems.Count > 0 Then
                myFullImage.lTopBar.Text = lviewUsers.SelectedItems(0).SubItems(1).Text
            End If
            myFullImage.PictureBox2.Image = pbStaffImage.Image
            myFullImage.PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
            myFullImage.WindowState = FormWindowState.Maximized
            myFullImage.Show()
        End If
    End Sub
#End Region
#End Region
#Region " Add Outlet Button Click/Remove Outlet Button Click "

    ''' <summary>
    ''' The first outlet added to an empty list is marked "X" as the default. An outlet whose SYSID
    ''' (column 4) is already listed is refused. A new row takes its group id from lblSTAFFOUTLETID
    ''' and "0" as its row SYSID, which marks it as not yet stored for UpdateOutlets. The
    ''' code-required value comes from chkboxCodeReq.
    ''' </summary>
    Private Sub btnAddOutlet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOutlet.Click
        If cboxOutlet.Text <> "" Then
            Dim bAdd As Boolean = True
            Dim mySO As String = ""
            If lviewOutlets.Items.Count = 0 Then
                mySO = "X"
            Else
                mySO = ""
            End If

            Dim myListItems As ListViewItem
            For Each myListItems In lviewOutlets.Items
                If myListItems.SubItems(4).Text = arrRETAILOUTLET(cboxOutlet.SelectedIndex).SYSID.ToString Then
                    bAdd = False
                End If
            Next
            If bAdd = True Then
                Dim myOutlet As String = cboxOutlet.Text
                Dim myCodeReq As String = ""
                If chkboxCodeReq.Checked = True Then
                    myCodeReq = "YES"
                Else
                    myCodeReq = "NO"

                End If
                Dim myitem As New ListViewItem(myOutlet)
                myitem.SubItems.Add(myCodeReq)
                myitem.SubItems.Add(mySO)
                myitem.SubItems.Add(lblSTAFFOUTLETID.Text)
                myitem.SubItems.Add(arrRETAILOUTLET(cboxOutlet.SelectedIndex).SYSID.ToString)
                myitem.SubItems.Add("0")
                lviewOutlets.Items.AddRange(New ListViewItem() {myitem})
                ' Clears the combo text, so the same click cannot add the outlet again until a new
                ' choice is made.
                cboxOutlet.Text = ""
            Else
                cMsgBoxOK("Ok", "This Outlet already exists in the List and cannot be Added again.", "Error", False, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes every checked row. If a removed row was the default, the first remaining row becomes
    ''' the default, so a non-empty list keeps one "X".
    ''' </summary>
    Private Sub btnRemoveOutlet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveOutlet.Click
        Dim myListItem As ListViewItem
        Dim bOK As Boolean = False
        For Each myListItem In lviewOutlets.Items
            If myListItem.Checked = True Then
                If myListItem.SubItems(2).Text = "X" Then
                    myListItem.Remove()
                    bOK = True
                Else
                    myListItem.Remove()
                End If
            End If
        Next
        If bOK = True Then
            If lviewOutlets.Items.Count > 0 Then
                lviewOutlets.Items(0).SubItems(2).Text = "X"
            End If
        End If
    End Sub
#End Region
#Region " Find Name Tex Box Text Changed "
    Private Sub txtFindName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindName.KeyUp
        FindName()
    End Sub
    ''' <summary>
    ''' Selects the first staff row whose name starts with the search text, ignoring case; for
    ''' example, "jo" matches "John Smith". Only the first match is selected and scrolled into view.
    ''' The loop counter is Int16, and any exception is swallowed.
    ''' </summary>
    Private Sub FindName()
        'GET MATCHING CONTACT IF ANY AND SHOW
        Try
            If txtFindName.Text <> "" Then
                Dim myName As Int16 = 0
                For myName = 0 To lviewUsers.Items.Count - 1
                    If Microsoft.VisualBasic.Left(lviewUsers.Items(myName).SubItems(1).Text.ToUpper, Len(txtFindName.Text)) = txtFindName.Text.ToUpper Then
                        lviewUsers.Items(myName).Selected = True
                        lviewUsers.Items(myName).Focused = True
                        lviewUsers.Items(myName).EnsureVisible()
                        Exit For
                    End If
                Next
            End If
        Catch ex As System.Exception 'EG. LETTER W DOESNT HAVE ANY CONTACTS
        End Try
    End Sub
    Private Sub txtFindName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindName.TextChanged
    End Sub
#End Region
#Region " Save/Update/Delete Data "
    ''' <summary>
    ''' Deletes the rows matching myWhere, which is inserted as raw SQL text. ExecuteScalar simply
    ''' runs the statement here.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim mySQL As String = "DELETE FROM " & myTable & " WHERE " & myWhere
        Dim myCMD As New OleDb.OleDbCommand
        Dim myConn As frmBellerophon = myDad
        myCMD.CommandText = mySQL
        myCMD.Connection = myConn.myOleConnection
        myCMD.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' myValues is inserted as raw SQL text, so callers pass string values already quoted, as
    ''' UpdateOutlets does with 'True' and 'False'.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim mySQL As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim myCMD As New OleDb.OleDbCommand
        Dim myConn As frmBellerophon = myDad
        myCMD.CommandText = mySQL
        myCMD.Connection = myConn.myOleConnection
        myCMD.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Sets a single column; mySetVal must already be SQL-formatted, with quotes included for
    ''' strings.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim mySQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myCMD As New OleDb.OleDbCommand
        Dim myConn As frmBellerophon = myDad
        myCMD.CommandText = mySQL
        myCMD.Connection = myConn.myOleConnection
        myCMD.ExecuteScalar()
    End Sub
#End Region
    ''' <summary>
    ''' Marks the first selected outlet as the default and clears "X" from every other row, so at
    ''' most one row is the default afterwards.
    ''' </summary>
    Private Sub btnSetDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDefault.Click
        Dim myListItem As ListViewItem
        If lviewOutlets.SelectedItems.Count > 0 Then
            lviewOutlets.SelectedItems(0).SubItems(2).Text = "X"
            For Each myListItem In lviewOutlets.Items
                If myListItem.SubItems(2).Text = "X" Then
                    If myListItem.Index <> lviewOutlets.SelectedItems(0).Index Then
                        myListItem.SubItems(2).Text = ""
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the checkbox state to the code-required column of the first selected outlet. With
    ''' nothing selected, it only sets the value that btnAddOutlet will give the next outlet added.
    ''' </summary>
    Private Sub chkboxCodeReq_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxCodeReq.CheckedChanged
        If lviewOutlets.SelectedItems.Count > 0 Then
            Dim mySet As String = ""
            If chkboxCodeReq.Checked = True Then
                mySet = "YES"
            Else
                mySet = "NO"
            End If
            lviewOutlets.SelectedItems(0).SubItems(1).Text = mySet
        End If


    End Sub

    Private Sub cboxDivision_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDivision.SelectedIndexChanged

    End Sub

#Region " Do Help "
    ''' <summary>
    ''' Uses the hovered control's text as the help topic, falling back to "Help" when the text is
    ''' empty or cannot be read through the late-bound sender.text. It then passes the form name and
    ''' control name to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myHelp As String
        Try
            myHelp = sender.text
        Catch ex As System.Exception
            myHelp = "Help"
        End Try
        If myHelp = "" Then myHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myHelp, Nothing)
    End Sub
#End Region
#Region " Sub to Run Through All Controls on Form, Adding the Event for the Status Bar "
    ''' <summary>
    ''' Walks the control tree depth-first, handling each control's children before the control
    ''' itself. It attaches DoHelp to the MouseHover event of every control, containers included.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim c As Control
        For Each c In ParentCont.Controls
            If c.Controls.Count > 0 Then
                ItterateControls(c)
            End If
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As System.Exception

            End Try
        Next

    End Sub
#End Region
#Region " Form Loaded "
    ''' <summary>
    ''' Hooks the hover help once per load, after the designer has created all the controls.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)

    End Sub
#End Region

    Private Sub xtpCustRole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xtpCustRole.Click

    End Sub
#End Region
End Class
