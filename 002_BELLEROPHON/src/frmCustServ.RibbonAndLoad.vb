' Gates a help-desk form on whether the current department is enabled, then fills and wires the
' ribbon and tab pages around that decision. Load reads s3STAFFDEPARTMENTS.DeptEnabled for the
' department from GetDeptID. When that flag is true, it sets tab captions, loads the department
' lists, filters and summary, then starts the hosted jobs control. Otherwise it hides every tab
' and the ribbon. Queries go either through the shared myExec command on myDad.myOleConnection or
' through an ADODB recordset on myDad.myConnection, so each query sets CommandText and Connection
' before it runs.
Partial Public Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents ArcScaleComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private WithEvents ArcScaleEffectLayerComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent
    Private WithEvents ArcScaleNeedleComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    Private WithEvents ArcScaleSpindleCapComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent
    Private WithEvents DigitalBackgroundLayerComponent6 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Private WithEvents DigitalBackgroundLayerComponent8 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent
    Private WithEvents DigitalBackgroundLayerComponent7 As DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent

    ''' <summary>
    ''' While the hosted jobs form has blnNew or blnUpdate set, only the items named barbttnNew and
    ''' barbttnUpdate stay enabled, which forces the user to finish that edit first. In every other
    ''' state each ribbon item is re-enabled.
    ''' </summary>
    Private Sub RibbonControl_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles RibbonControl.ItemClick

        If tbMain.SelectedTabPage.Name = "tpJobs" Then
            ' Assumes the jobs control is the first control on the selected tab page; if it is
            ' another type, CType throws.
            Dim jobsForm As frmCustServJobs = CType(tbMain.SelectedTabPage.Controls.Item(0), frmCustServJobs)
            If e.Item.Name <> "barbttnNew" Or e.Item.Name <> "BarbttnUpdate" Then
                For iAloop = 0 To RibbonControl.Items.Count - 1
                    If jobsForm.blnNew = True Or jobsForm.blnUpdate = True Then
                        If RibbonControl.Items(iAloop).Name = "barbttnNew" Or RibbonControl.Items(iAloop).Name = "barbttnUpdate" Then
                            RibbonControl.Items(iAloop).Enabled = True
                        Else
                            RibbonControl.Items(iAloop).Enabled = False
                        End If
                    Else
                        RibbonControl.Items(iAloop).Enabled = True
                    End If
                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Makes each registered view read-only and stops filtering, sorting and grouping while
    ''' allowing multi-row selection. It then installs the view as the sending grid's main view and
    ''' subscribes gridviewDataSourceChanged to it.
    ''' </summary>
    Private Sub GridViewRegistered(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.ViewOperationEventArgs)
        Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = CType(e.View, DevExpress.XtraGrid.Views.Grid.GridView)
        With gv
            .OptionsBehavior.Editable = False
            .OptionsCustomization.AllowFilter = False
            .OptionsCustomization.AllowSort = False
            .OptionsView.ShowGroupPanel = False
            .OptionsCustomization.AllowGroup = False
            .OptionsView.ShowIndicator = False
            .OptionsSelection.MultiSelect = True
            .OptionsSelection.EnableAppearanceFocusedCell = False
            If .Columns.Count > 0 Then
                .Columns("SYSHELPDESKSUB").Visible = False
            End If
        End With
        CType(sender, DevExpress.XtraGrid.GridControl).MainView = gv
        AddHandler gv.DataSourceChanged, AddressOf gridviewDataSourceChanged
    End Sub

    Private Sub RibbonPageChanged(sender As Object, e As System.EventArgs) Handles RibbonControl.SelectedPageChanged

    End Sub
    ''' <summary>
    ''' Compares page captions, not names. With duplicate captions the last match ends up selected,
    ''' and no match leaves the selection unchanged. Exceptions are ignored.
    ''' </summary>
    Public Sub SelectTabPage(ByVal myTabControl As DevExpress.XtraTab.XtraTabControl, ByVal myTabText As String)
        Try
            For Each tp As DevExpress.XtraTab.XtraTabPage In myTabControl.TabPages
                If tp.Text = myTabText Then
                    myTabControl.SelectedTabPage = tp
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure clearing bHelpDeskMain still lets
    ''' DelUserScreen run. Me.Tag must convert with CLng, or that step is silently skipped.
    ''' </summary>
    Private Sub frmCustServ_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bHelpDeskMain = False
        Catch myError As Exception
        End Try
        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch myError As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns False when the query fails, when no row matches (CBool of Nothing), or when bENABLED
    ''' is NULL, which ISNULL maps to 'False'. For example, dept 3 and user 12 query WHERE iDEPTID=3
    ''' AND iUSERID=12.
    ''' </summary>
    Private Function IsUserEnabled(ByVal iUserID As Int64, ByVal iDeptID As Int64) As Boolean

        Dim myEnabled As Boolean = False
        Try
            Dim strSQL As String = "SELECT ISNULL(bENABLED,'False') AS Enabled FROM agHELPDESKUSERS WHERE iDEPTID=" & iDeptID.ToString & " AND iUSERID=" & iUserID.ToString
            myExec.CommandText = strSQL
            myExec.Connection = myDad.myOleConnection
            myEnabled = CBool(myExec.ExecuteScalar)
        Catch ex As Exception

        End Try
        Return myEnabled
    End Function
    Private Sub frmCustServ_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        myDeptID = GetDeptID()
        Dim strsql As String = "SELECT DeptEnabled FROM s3STAFFDEPARTMENTS WHERE SYSID=" & myDeptID.ToString
        myExec.CommandText = strsql
        myExec.Connection = myDad.myOleConnection
        myExec.ExecuteNonQuery()
        ' Nothing here means no department row exists, which takes the locked-out branch at the
        ' bottom.
        Dim myOBJ As Object = myExec.ExecuteScalar
        If Not myOBJ Is Nothing Then
            If CBool(FixNull(myOBJ)) = True Then
                bUserEnabled = True
                SetDepartment()
                GetUserDeptList()
                GetDepartmentList()
                RibbonControl.Visible = True
                ' The priority association setting is read per department from
                ' agHELPDESKMAINTENANCE.
                myType = CLng(GetDataDouble("agHELPDESKMAINTENANCE", "iPRIORITYASSOCIATE", "iDEPTID = " & myDeptID.ToString))

                PopulateFilters()
                RibbonControl.SelectedPage = RibbonControl.Pages(0)
                ' blnLoaded is set before the status combo is assigned and the summary loads, so
                ' handlers reacting to those changes see a loaded form.
                blnLoaded = True
                blnbttnStatus.Caption = "Status is not"
                Me.comboBoxRibbonStatus.EditValue = "COMPLETED"
                LoadSummary()
                ' Relies on the second tab page hosting the jobs control as its first child.
                ' sFilterString is computed before that control's load method is called.
                Dim ctl As frmCustServJobs = CType(tbMain.TabPages(1).Controls(0), frmCustServJobs)
                sFilterString = GetFilterString()
                ctl.frmCustServJobs_Load()

                ShowHideRibbonButtons("tpSummary")
            Else
                ' A disabled department hides the tab control, every tab page and the ribbon,
                ' leaving the form empty.
                bUserEnabled = False
                tbMain.Visible = False
                tpJobs.PageVisible = False
                tpMaint.PageVisible = False
                tpManage.PageVisible = False
                tpSched.PageVisible = False
                tpSummary.PageVisible = False
                RibbonControl.Visible = False
            End If
        Else
            bUserEnabled = False
            tbMain.Visible = False
            tpJobs.PageVisible = False
            tpMaint.PageVisible = False
            tpManage.PageVisible = False
            tpSched.PageVisible = False
            tpSummary.PageVisible = False
            RibbonControl.Visible = False
        End If

    End Sub
    Private Sub SetDepartment()
        ' Each known tab gets the department name as a prefix; for example, "IT" yields "IT Jobs"
        ' and "IT Scheduler". Tabs with other names keep their text.
        myDeptText = GetDataField("s3STAFFDEPARTMENTS", "DEPARTMENT", "SYSID=" & myDeptID.ToString)
        Dim t As Integer = 0
        Dim myTabPage As DevExpress.XtraTab.XtraTabPage
        For t = 0 To tbMain.TabPages.Count - 1
            myTabPage = tbMain.TabPages(t)
            Select Case myTabPage.Name
                Case "tpJobs"
                    myTabPage.Text = myDeptText & " Jobs"
                Case "tpSched"
                    myTabPage.Text = myDeptText & " Scheduler"
                Case "tpMaint"
                    myTabPage.Text = myDeptText & " Maintenance"
                Case "tpManage"
                    myTabPage.Text = myDeptText & " Management"
                Case "tpSummary"
                    myTabPage.Text = myDeptText & " Summary"
            End Select
        Next

    End Sub
    ''' <summary>
    ''' Joins the three fragments unchanged into SELECT field FROM table WHERE clause. It returns
    ''' the field from the current row as text, or "" when there are no rows.
    ''' </summary>
    Public Function GetDataField(ByVal myTable As String, _
    ByVal myField As String, _
    ByVal myWhere As String) As String
        Dim myReturn As String
        Dim chkRS As New ADODB.Recordset
        myReturn = ""
        mySQLString = "SELECT " & myField & _
        " FROM " & myTable & _
        " WHERE " & myWhere

        ' A keyset cursor is used because ADO reports RecordCount as -1 for forward-only cursors,
        ' which would make the row check fail.
        chkRS.Open(mySQLString, myDad.myConnection, _
        ADODB.CursorTypeEnum.adOpenKeyset, _
        ADODB.LockTypeEnum.adLockUnspecified)
        If chkRS.RecordCount > 0 Then
            myReturn = chkRS.Fields(myField).Value.ToString
        End If
        chkRS.Close()
        Return myReturn
    End Function
End Class
