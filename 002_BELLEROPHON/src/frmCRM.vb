' A CRM screen that hosts other forms inside its second tab page and offers a customer search on
' the rest of the screen. Most bar buttons and the public entry points empty XtraTabPage2, build a
' customer, role, task-assign or task-view form, and embed it as a docked child control that fills
' the page. The caller must set myDad first, because every handler passes it on to the child forms
' and reads its OLE DB and ADODB connections. The search fills two list boxes whose items line up
' by index, one holding display text and one holding customer IDs; selecting an entry counts that
' customer's assigned tasks. On load, every control gets a hover handler that shows help.
Imports ADODB.Connection

Public Class frmCRM
    ''' <summary>
    ''' Passed to each embedded form and supplies both database connections, so it must be assigned
    ''' before any handler runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Read only when the form is disposed, to clear its bCRMTaskAdmin flag.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Customer handed to frmCusts by frmInit and custInfo; it stays 0 unless the caller sets it.
    ''' </summary>
    Public custID As Integer = 0
    Private Sub brCustDetails_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brCustDetails.ItemClick
        ' Disposing a hosted control also removes it from the collection, so the loop always takes
        ' index 0 and ends once the page is empty.
        Do While XtraTabPage2.Controls.Count > 0
            XtraTabPage2.Controls(0).Dispose()
        Loop
        XtraTabControl1.SelectedTabPage = XtraTabPage2

        Dim custForm As New frmCusts    ' Declare a new instance of a form.
        ' A Form must stop being top-level before it can be added to another control's Controls
        ' collection.
        custForm.TopLevel = False
        custForm.Visible = True
        custForm.Dock = DockStyle.Fill
        custForm.BringToFront()
        custForm.bCRMMod = True
        custForm.myDad = myDad
        XtraTabPage2.Controls.Add(custForm)

    End Sub
    ''' <summary>
    ''' Embeds frmCusts for custID and calls FormStart only after the form has been added to the
    ''' page.
    ''' </summary>
    Public Sub frmInit()
        XtraTabPage2.Controls.Clear()
        XtraTabControl1.SelectedTabPage = XtraTabPage2

        Dim custForm As New frmCusts    ' Declare a new instance of a form.
        custForm.TopLevel = False
        custForm.Visible = True
        custForm.Dock = DockStyle.Fill
        custForm.BringToFront()
        custForm.bCRMMod = True
        custForm.myDad = myDad
        custForm.iCustID = custID
        XtraTabPage2.Controls.Add(custForm)
        custForm.FormStart()
    End Sub
    ''' <summary>
    ''' Same embedding as frmInit, but it loads the customer through GetFirstRec instead of
    ''' FormStart.
    ''' </summary>
    Public Sub custInfo()
        XtraTabPage2.Controls.Clear()
        XtraTabControl1.SelectedTabPage = XtraTabPage2

        Dim custForm As New frmCusts    ' Declare a new instance of a form.
        custForm.TopLevel = False
        custForm.Visible = True
        custForm.Dock = DockStyle.Fill
        custForm.BringToFront()
        custForm.bCRMMod = True
        custForm.myDad = myDad
        custForm.iCustID = custID
        XtraTabPage2.Controls.Add(custForm)
        custForm.GetFirstRec()
    End Sub
    Private Sub frmCRM_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each cleanup step has its own Try, so if myMum is unset or the first step throws, the
        ' user screen is still deleted; all exceptions are swallowed.
        Try
            myMum.bCRMTaskAdmin = False
        Catch ex As Exception
        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Replaces the page content with a role form that opens on its first tab.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brAssignCustRole.ItemClick
        Dim xfCustRole As New frmCustRole
        xfCustRole.myDad = myDad
        XtraTabControl1.SelectedTabPage = XtraTabPage2
        xfCustRole.XtraTabControl1.SelectedTabPageIndex = 0
        xfCustRole.TopLevel = False
        xfCustRole.Visible = True
        xfCustRole.Dock = DockStyle.Fill
        xfCustRole.BringToFront()
        Do While XtraTabPage2.Controls.Count > 0
            XtraTabPage2.Controls(0).Dispose()
        Loop
        XtraTabPage2.Controls.Add(xfCustRole)
        XtraTabPage2.Text = "Assign Customer Role"
    End Sub

    ''' <summary>
    ''' Builds the same frmCustRole setup and page title as the assign-role button.
    ''' </summary>
    Private Sub brUnAssignCustRole_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brUnAssignCustRole.ItemClick
        XtraTabControl1.SelectedTabPage = XtraTabPage2
        Dim xfCustRole As New frmCustRole
        xfCustRole.myDad = myDad

        XtraTabControl1.SelectedTabPage = XtraTabPage2
        xfCustRole.XtraTabControl1.SelectedTabPageIndex = 0
        xfCustRole.TopLevel = False
        xfCustRole.Visible = True
        xfCustRole.Dock = DockStyle.Fill
        xfCustRole.BringToFront()
        Do While XtraTabPage2.Controls.Count > 0
            XtraTabPage2.Controls(0).Dispose()
        Loop
        XtraTabPage2.Controls.Add(xfCustRole)
        XtraTabPage2.Text = "Assign Customer Role"
    End Sub

    ''' <summary>
    ''' Only switches tabs; nothing is reloaded.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brViewCustTasks.ItemClick
        XtraTabControl1.SelectedTabPage = XtraTabPage1
    End Sub
    ''' <summary>
    ''' Builds a COUNT query by joining the strings, and leaves out WHERE when clause is empty. For
    ''' example, ("agtaskassign", "sysTaskAssign", "iCustID = 42") gives SELECT COUNT(sysTaskAssign)
    ''' as numFound FROM agtaskassign WHERE iCustID = 42.
    ''' </summary>
    Function numFound(ByVal tbl As String, ByVal field As String, ByVal clause As String) As Integer
        numFound = 0
        Dim ssql As String
        Dim iFound As Integer
        Dim myCmd = New OleDb.OleDbCommand
        If clause.Length = 0 Then
            ssql = "SELECT COUNT(" & field & ") as numFound FROM " & tbl
        Else
            ssql = "SELECT COUNT(" & field & ") as numFound FROM " & tbl & " WHERE " & clause
        End If
        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = ssql
        ' The scalar comes back as an Object and is converted implicitly to Integer.
        iFound = myCmd.ExecuteScalar()
        numFound = iFound
    End Function

    ''' <summary>
    ''' Click and SelectedIndexChanged run the same body, so the summary refreshes by mouse or
    ''' keyboard.
    ''' </summary>
    Private Sub lsbCustFound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsbCustFound.Click
        Dim sSql As String
        Dim sClaimNo As String = CStr(lsbCustFound.SelectedItem)
        Dim numTasks As Integer
        ' Keeps the ID list selected at the same index as the visible list, so SelectedItem there
        ' is this customer's sysid.
        lsbCustFoundID.SelectedIndex = lsbCustFound.SelectedIndex
        ' Skips the query when only the placeholder is shown or nothing is selected. Because this
        ' uses And rather than AndAlso, both sides are always evaluated.
        If lsbCustFound.SelectedItem <> "No matches found." And lsbCustFoundID.SelectedIndex <> -1 Then
            ' For ID 42 this counts rows in agtaskassign with iCustID = 42. The view button is
            ' shown only when that count is above 0.
            numTasks = numFound("agtaskassign", "sysTaskAssign", "iCustID = " & lsbCustFoundID.SelectedItem)
            sSql = "Customer " & lsbCustFound.SelectedItem & Environment.NewLine
            LabelControl27.Visible = True
            If numTasks > 0 Then
                LabelControl27.Text = sSql & numTasks & " tasks found."
                btnViewCustTasks.Visible = True
            Else
                LabelControl27.Text = sSql & "This customer has no tasks assigned to it."
                btnViewCustTasks.Visible = False
            End If

        End If
    End Sub

    Private Sub lsbCustFound_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsbCustFound.SelectedIndexChanged
        Dim sSql As String
        Dim sClaimNo As String = CStr(lsbCustFound.SelectedItem)
        Dim numTasks As Integer
        lsbCustFoundID.SelectedIndex = lsbCustFound.SelectedIndex
        If lsbCustFound.SelectedItem <> "No matches found." And lsbCustFoundID.SelectedIndex <> -1 Then
            numTasks = numFound("agtaskassign", "sysTaskAssign", "iCustID = " & lsbCustFoundID.SelectedItem)
            sSql = "Customer " & lsbCustFound.SelectedItem & Environment.NewLine
            LabelControl27.Visible = True
            If numTasks > 0 Then
                LabelControl27.Text = sSql & numTasks & " tasks found."
                btnViewCustTasks.Visible = True
            Else
                LabelControl27.Text = sSql & "This customer has no tasks assigned to it."
                btnViewCustTasks.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Embeds the task-assign form with its customer-role combo limited to the single choice "Yes".
    ''' </summary>
    Private Sub brUnAssignCustTask_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brUnAssignCustTask.ItemClick
        XtraTabControl1.SelectedTabPage = XtraTabPage2

        Dim frmTaskA As New frmTaskAssign
        frmTaskA.myDad = myDad
        XtraTabControl1.SelectedTabPage = XtraTabPage2
        frmTaskA.XtraTabControl1.SelectedTabPageIndex = 0
        frmTaskA.TopLevel = False
        frmTaskA.Visible = True
        frmTaskA.Dock = DockStyle.Fill
        frmTaskA.BringToFront()
        frmTaskA.cmbCustRole.Properties.Items.Clear()
        frmTaskA.cmbCustRole.Properties.Items.Add("Yes")
        frmTaskA.cmbCustRole.Text = "Yes"
        Do While XtraTabPage2.Controls.Count > 0
            XtraTabPage2.Controls(0).Dispose()
        Loop
        XtraTabPage2.Controls.Add(frmTaskA)
        XtraTabPage2.Text = "Assign Customer Task"
    End Sub

    ''' <summary>
    ''' Runs the same pattern twice: an OLE DB count first, then an ADODB query for the rows. The
    ''' count decides whether rows are read or the placeholder is shown.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim sSearch As String = txtCustTaskSearch.Text
        ' Wrapping the text in % gives a substring match; "smi" becomes "%smi%", sent as a
        ' parameter rather than spliced into the SQL.
        Dim sPattern As String = "%" & sSearch & "%"
        Dim countCmd As New OleDb.OleDbCommand
        countCmd.Connection = myDad.myOleConnection
        countCmd.CommandType = CommandType.Text
        countCmd.CommandText = "SELECT COUNT(Name) as numFound FROM s3Customer, s3CustomerAddresses WHERE Name Like ? AND Delivery = 'Y' and s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID"
        countCmd.Parameters.AddWithValue("@Name", sPattern)
        Dim iFound As Integer = CInt(countCmd.ExecuteScalar())
        lsbCustFound.Items.Clear()
        lsbCustFoundID.Items.Clear()
        lsbCustFound.Visible = True
        Dim rs As New ADODB.Recordset
        Dim sSql As String = "SELECT AccountNo, Name, s3CUSTOMER.SysID, Address1, Address2, Address3, PostCode FROM s3CUSTOMER "
        sSql = sSql & "INNER JOIN s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID"
        sSql = sSql & " Where Name Like ? AND Delivery = 'Y' Order by Name"
        Dim searchCmd As New ADODB.Command
        searchCmd.ActiveConnection = myDad.myConnection
        searchCmd.CommandText = sSql
        searchCmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        ' The parameter size comes from the pattern length, so the whole pattern is bound.
        searchCmd.Parameters.Append(searchCmd.CreateParameter("Name", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, sPattern.Length), sPattern))
        rs.Open(searchCmd)
        If iFound > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF
                ' Each row adds its text and its sysid in the same order, so index i in both lists
                ' refers to the same customer.
                lsbCustFound.Items.Add(rs.Fields("AccountNo").Value.ToString + " : " + rs.Fields("Name").Value.ToString + " - " + rs.Fields("Address1").Value.ToString + " " + rs.Fields("Address2").Value.ToString + " " + rs.Fields("Address3").Value.ToString + ", " + rs.Fields("PostCode").Value.ToString)
                lsbCustFoundID.Items.Add(rs.Fields("sysid").Value)
                rs.MoveNext()
            Loop
        Else
            lsbCustFound.Items.Add("No matches found.")
        End If
        rs.Close()
        ' Clears the selection and hides the view button, so tasks from an earlier selection can't
        ' be opened after a new search.
        lsbCustFound.SelectedIndex = -1
        btnViewCustTasks.Visible = False
    End Sub

    Private Sub btnViewCustTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewCustTasks.Click
        XtraTabControl1.SelectedTabPage = XtraTabPage2
        Do While XtraTabPage2.Controls.Count > 0
            XtraTabPage2.Controls(0).Dispose()
        Loop
        Dim tasksForm As New frmViewTasks    ' Declare a new instance of a form.
        tasksForm.myDad = myDad

        ' If the user's department appears anywhere in the CRMEXTTYPE constant, matched
        ' case-insensitively, the view uses "Next" mode. For example, "SALES,SUPPORT" with
        ' department "support" gives InStr > 0, so the type is "Next".
        Dim sExtCRMTypes As String = s3GBCode.GetText("sVAL", "s3ZCONST", "NAME='CRMEXTTYPE'", myDad)
        If InStr(sExtCRMTypes, myDad.UserDept, CompareMethod.Text) > 0 Then
            tasksForm.userType = "Next"
        Else
            tasksForm.userType = "Normal"
        End If

        tasksForm.view = "cust"
        ' The button is visible only after a selection that has tasks, so the ID list holds a
        ' selected sysid here.
        tasksForm.userID = CInt(lsbCustFoundID.SelectedItem)
        tasksForm.TopLevel = False
        tasksForm.Visible = True
        tasksForm.Dock = DockStyle.Fill
        tasksForm.BringToFront()
        ' nextCustomer runs before the form is added to the page, once view, userType and userID
        ' are set.
        tasksForm.nextCustomer()
        XtraTabPage2.Controls.Add(tasksForm)
    End Sub

    Private Sub XtraTabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XtraTabControl1.Click

    End Sub
#Region "Help Procedures"
    ''' <summary>
    ''' Both sender.text and sender.Name are late-bound. A control without Text, or with empty Text,
    ''' gets the header "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim sHeaderText As String
        Try
            sHeaderText = sender.text
        Catch
            sHeaderText = "Help"
        End Try
        If sHeaderText = "" Then sHeaderText = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sHeaderText, Nothing)
    End Sub
    ''' <summary>
    ''' Walks depth-first, hooking children before their parent. The form passed in is not hooked
    ''' itself, only the controls inside it.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myControl As Control
        Dim myEx As Exception

        For Each myControl In ParentCont.Controls
            If myControl.Controls.Count > 0 Then
                Call ItterateControls(myControl)
            End If
            Try
                AddHandler myControl.MouseHover, AddressOf Me.DoHelp
            Catch myEx
            End Try
        Next myControl
    End Sub
    ''' <summary>
    ''' Handlers are attached once at load, so forms embedded later in XtraTabPage2 are not covered
    ''' by this walk.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

#End Region

End Class
