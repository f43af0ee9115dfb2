' Supplies the customer form's database helpers, its discount-exclusion and caption handlers, and
' the buttons that open the task, role, task-assignment and alert screens as tabs. The tab buttons
' share one pattern. OpenCustomerSysID finds the s3Customer sysID for the number in lblCUSTNO, and
' 0 is used when none matches. A child form then gets myDad, that ID and a view or type string,
' and is docked inside a new page of tcCustomers. UpdateData, DelData and GetData build their
' statements by joining strings, while exclusion removal and the customer lookup pass values as
' parameters. On load, every nested control gets a MouseHover handler that opens help keyed by the
' form and control names.
Option Strict Off
Option Explicit On
Imports BELLEROPHON
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraReports
Imports System.Data
Imports ADODB
Imports System.Drawing.Printing.PrinterSettings
Imports System.Drawing.Printing

Partial Public Class frmCRMCustomers
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each of these structures pairs a lookup row's SYSID with its code, name or description text,
    ''' and CUSTTYPE and CREDITCODE carry a second text field.
    ''' </summary>
    Private Structure PRODTYPES
        Friend SYSID As Long
        Friend DESC As String
    End Structure

    Private Structure COUNTRYCODE
        Friend SYSID As Long
        Friend CODE As String
    End Structure

    Private Structure OUTLET
        Friend SYSID As Long
        Friend NAME As String
    End Structure

    Private Structure CUSTTYPE
        Friend SYSID As Long
        Friend CODE As String
        Friend DESCRIPTION As String
    End Structure

    Private Structure CREDITCODE
        Friend SYSID As Long
        Friend CODE As String
        Friend TERMS As String
    End Structure

    Private Structure MANAGERCODE
        Friend SYSID As Long
        Friend CODE As String
    End Structure

    Private Structure SOURCEMASTER
        Friend SYSID As Long
        Friend SOURCENAME As String
    End Structure

    Private Structure SOURCEDETAIL
        Friend SYSID As Long
        Friend SOURCENAME As String
    End Structure

    Private Structure ORDTYPES
        Friend SYSID As Long
        Friend DESC As String
    End Structure

    Private Structure RANGES
        Friend SYSID As Long
        Friend RANGE As String
    End Structure

    Private Structure STATUS
        Friend SYSID As Long
        Friend DESC As String
    End Structure

    ''' <summary>
    ''' Runs UPDATE myTable SET mySetField=mySetVal WHERE myWhere over the OLE DB connection.
    ''' mySetVal is pasted in as written, so a text value must arrive already quoted: passing 'N'
    ''' with its quotes gives SET field='N'.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim myCommand As OleDb.OleDbCommand
        Dim mySQL As String

        mySQL = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        myCommand = New OleDb.OleDbCommand
        With myCommand
            .CommandText = mySQL
            .Connection = myDad.myOleConnection
            ' ExecuteScalar still executes the UPDATE and its return value is discarded, and the
            ' OLE DB connection must already be open.
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Deletes every row of myTable that matches myWhere, and an empty myWhere leaves a bare WHERE
    ''' that the database rejects.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim myCommand As OleDb.OleDbCommand
        Dim mySQL As String

        mySQL = "DELETE FROM " & myTable & " WHERE " & myWhere
        myCommand = New OleDb.OleDbCommand
        With myCommand
            .CommandText = mySQL
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Opens a keyset recordset on the ADODB connection rather than the OLE DB one used by
    ''' UpdateData and DelData, and the caller receives it open and must close it.
    ''' </summary>
    Private Function GetData(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Recordset
        Dim myCommand As New OleDb.OleDbCommand
        Dim mySQL As String
        Dim myRs As New Recordset

        mySQL = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        Return (myRs)
    End Function

    ''' <summary>
    ''' Looks up the sysID for the customer number shown in lblCUSTNO, passing the number as a
    ''' parameter, and the callers below check EOF and then close the returned recordset.
    ''' </summary>
    Private Function OpenCustomerSysID() As Recordset
        Dim cmd As New ADODB.Command
        Dim custNo As String = lblCUSTNO.Text

        cmd.ActiveConnection = myDad.myConnection
        cmd.CommandText = "Select sysID from s3Customer where customerno = ?"
        ' Variable-length ADO parameters need a size above zero, so the size is at least 1: an
        ' empty label gives size 1, "C1001" gives 5.
        cmd.Parameters.Append(cmd.CreateParameter("customerno", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(custNo)), custNo))
        Return cmd.Execute()
    End Function

    Private Sub btnRemoveExclusions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveExclusions.Click

        Dim Item1 As ListViewItem

        ' Nothing happens unless at least one row is ticked and cMsgBox returns 1 for the
        ' confirmation.
        If lviewExclusions.CheckedItems.Count > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Remove the ticked Excluded Product Types from the Discount?", "Please Confirm", False, False) = 1 Then

                For Each Item1 In lviewExclusions.Items
                    If Item1.Checked Then

                        'Remove from Database s3CustomerDiscountExclusions
                        Dim delCommand As New OleDb.OleDbCommand("DELETE FROM s3CUSTOMERDISCOUNTSEXCLUSIONS WHERE SYSID=?", myDad.myOleConnection)
                        ' Sub-item 2 of each row holds the SYSID of its
                        ' s3CUSTOMERDISCOUNTSEXCLUSIONS record, so each statement deletes that one
                        ' database row before the item leaves the list.
                        delCommand.Parameters.AddWithValue("?", Item1.SubItems(2).Text)
                        delCommand.ExecuteNonQuery()

                        Item1.Remove()
                    End If
                Next 'Item

                ' The completion message is shown after the loop whatever row counts the deletes
                ' returned.
                s3GBCode.cMsgBoxOK("Ok", "The ticked Excluded Product Types were Removed.", "Complete", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Relabels both copy buttons to match the checkbox, using Replace wording when it is ticked
    ''' and Add wording when it is clear.
    ''' </summary>
    Private Sub chkboxReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxReplace.Click
        If chkboxReplace.Checked Then
            btnCopyDiscToCust.Text = "Replace Discount Structure for Customer"
            btnCopyDiscToAll.Text = "Replace Discount Structure for Customer Type"
        Else
            btnCopyDiscToCust.Text = "Add Discount Structure to Customer"
            btnCopyDiscToAll.Text = "Add Discount Structure to Customer Type"
        End If
    End Sub

    Private Sub cboxCustTypeDisc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCustTypeDisc.SelectedIndexChanged

    End Sub

    Private Sub cboxOrdType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxOrdType.SelectedIndexChanged
        ' Raises the flag on every selection change, including changes made by code while the list
        ' is filled, and nothing here clears it.
        bOrdTypeChange = True
    End Sub

    Private Sub cboxRange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxRange.SelectedIndexChanged
        ' Works like the order type flag, for the range list.
        bRangeTypeChange = True
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged

    End Sub

    Private Sub lblSYSID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSYSID.Click

    End Sub

    Private Sub btnCustTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustTasks.Click
        Dim rst As New Recordset


        Dim myForm As frmViewTasks
        Dim myTab As TabPage
        Dim userID As Integer

        rst = OpenCustomerSysID()


        ' When no customer matches, ID 0 is still passed on to the tasks form.
        If Not rst.EOF Then
            rst.MoveFirst()
            userID = rst.Fields("sysID").Value
        Else
            userID = 0
        End If

        ' The recordset is closed before the child form is built, so only the integer ID outlives
        ' the lookup.
        rst.Close()

        myForm = New frmViewTasks
        myTab = New TabPage
        With myForm
            .myDad = myDad
            .myCustScreen = Me
            .view = "cust"
            .userID = userID
            ' TopLevel must be False before the form goes into a TabPage's Controls, because
            ' WinForms will not parent a top-level control.
            .TopLevel = False
            .Visible = True
            .Dock = DockStyle.Fill
            .BringToFront()
            ' Opens the embedded form on its first tab page.
            .XtraTabControl1.SelectedTabPageIndex = 0
        End With

        myTab.Controls.Clear()
        myTab.Controls.Add(myForm)
        myTab.Text = "Tasks"
        ' Each click adds another Tasks tab, and existing ones are neither reused nor removed
        ' here.
        tcCustomers.TabPages.Add(myTab)
        tcCustomers.SelectedTab = myTab

    End Sub

    ''' <summary>
    ''' Uses the same customer lookup as the tasks button, and the role form receives this form as
    ''' myMum along with the customer ID.
    ''' </summary>
    Private Sub btnReassignRole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReassignRole.Click
        Dim rst As New Recordset
        Dim myForm As frmCustRole
        Dim myTab As TabPage
        Dim custID As Integer

        rst = OpenCustomerSysID()


        If Not rst.EOF Then
            rst.MoveFirst()
            custID = rst.Fields("sysID").Value
        Else
            custID = 0
        End If

        rst.Close()

        myForm = New frmCustRole
        myTab = New TabPage
        With myForm
            .myDad = myDad
            .myMum = Me
            .custID = custID
            .TopLevel = False
            .Visible = True
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

        myTab.Controls.Clear()
        myTab.Controls.Add(myForm)
        myTab.Text = "Roles"
        tcCustomers.TabPages.Add(myTab)
        tcCustomers.SelectedTab = myTab
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssTasks.Click
        ' Column 0 of the focused role is passed as roleID and column 1 as roleName. A customer
        ' with no role gets the message of the other Assign Task button (frmTaskAssign).
        Dim row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        If row Is Nothing Then s3GBCode.cMsgBoxOK("OK", "You need to add some roles first.", "Error", True, True) : Exit Sub
        ' Both cells are converted implicitly under Option Strict Off, so column 0 must hold a
        ' whole number.
        Dim sysID As Integer = row(0)
        Dim role As String = CStr(row(1))
        Dim myForm As New frmAssignTasks
        Dim myTab As New TabPage
        Dim rst As New Recordset
        Dim custID As Integer

        rst = OpenCustomerSysID()


        If Not rst.EOF Then
            rst.MoveFirst()
            custID = rst.Fields("sysID").Value
        Else
            custID = 0
        End If

        rst.Close()
        With myForm
            .myDad = myDad
            .myCustFrm = Me
            .assignType = "customer"
            ' The assignment form gets the customer ID from the lookup, and the role ID and name
            ' from the focused grid row.
            .custID = custID
            .roleID = sysID
            .roleName = role
            .TopLevel = False
            .Visible = True
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
        myTab.Controls.Clear()
        myTab.Controls.Add(myForm)
        myTab.Text = "Assign Task"
        ' the page that frmAssignTasks' Cancel looks for
        myTab.Name = "AssignTask"
        tcCustomers.TabPages.Add(myTab)
        tcCustomers.SelectedTab = myTab
    End Sub

    ''' <summary>
    ''' Opens the customer's alerts in a new tab, using the same ID lookup and the same 0 when the
    ''' number is not found.
    ''' </summary>
    Private Sub btnCalender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalender.Click
        Dim myForm As New frmViewAlerts
        Dim myTab As New TabPage
        Dim rst As New Recordset
        Dim custID As Integer

        rst = OpenCustomerSysID()


        If Not rst.EOF Then
            rst.MoveFirst()
            custID = rst.Fields("sysID").Value
        Else
            custID = 0
        End If

        rst.Close()
        With myForm
            .myDad = myDad
            .custID = custID
            .view = "cust"
            .TopLevel = False
            .Visible = True
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
        myTab.Controls.Clear()
        myTab.Controls.Add(myForm)
        myTab.Text = "View Customer Alerts"
        tcCustomers.TabPages.Add(myTab)
        tcCustomers.SelectedTab = myTab
    End Sub

    ''' <summary>
    ''' Shows help for whichever control raised MouseHover, keyed by this form's Name and the
    ''' control's Name, with the control's text as the title.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ex As Exception
        Dim ctrlName As String
        Dim strText As String

        Try
            ' This is late binding under Option Strict Off: a sender with no text member throws
            ' here, and the title falls back to "Help".
            strText = sender.text
        Catch ex
            strText = "Help"
        End Try

        ' An empty caption also becomes "Help".
        If strText = "" Then strText = "Help"
        ' Name is read late-bound, and every sender wired by ItterateControls is a Control, which
        ' has a Name.
        ctrlName = sender.Name
        s3GBCode.ShowHelp(Me.Name, ctrlName, myDad, strText, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, descending into a control's children before wiring the
    ''' control itself, so containers and leaves all get DoHelp while ParentCont itself does not.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim tempControl As Control

        For Each tempControl In ParentCont.Controls
            If tempControl.Controls.Count > 0 Then
                ItterateControls(tempControl)
            End If
            Try
                ' Each call adds another handler, so running the walk twice would make DoHelp run
                ' twice per hover.
                AddHandler tempControl.MouseHover, New EventHandler(AddressOf DoHelp)
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once when the form loads, so only controls present at that moment get hover help,
        ' and forms later added to tabs by the buttons above do not.
        ItterateControls(Me)
    End Sub
End Class
