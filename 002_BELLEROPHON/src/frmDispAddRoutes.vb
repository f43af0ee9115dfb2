Public Class frmDispAddRoutes

    '############################
    ' Veriables
    '############################
    Public myDad As frmBellerophon
    Public mymum As frmDispManageRoutes

    '####################################################################
    '#  Generic Funtions Used by all forms
    '####################################################################

#Region "Point and Click Help"
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        'their must be text in the Text property for this to do anything
        'think most Controls have a text property

        Dim txt As String
        Try
            ' sender is late-bound, so a control with no Text property throws here and falls back
            ' to "Help".
            txt = sender.text
        Catch ex As Exception
            txt = "Help"
        End Try

        If txt = "" Then txt = "Help"

        ' Send Screen Name Control Name
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, txt, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim cont As Control
        ' Recurses into children first, so controls nested in panels and the split container get
        ' the hover handler too. Only controls present at Load are covered.
        For Each cont In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                'give each control this code for the mouse hover event
                'this will be the main help system
                'point and click help
                AddHandler cont.MouseHover, AddressOf Me.DoHelp
            Catch ex As Exception
            End Try

        Next cont

    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' habdle Point and click help

        ItterateControls(Me)

    End Sub

#End Region

    ''' <summary>
    ''' Called by the opener; it must set myDad first, because PopRoutes reads its connection.
    ''' </summary>
    Public Sub FormStart()
        PopRoutes()
    End Sub


    Private Sub frmDispAddRoutes_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            ' Each step has its own Try so that a failure here, such as mymum not set, still lets
            ' the screen leave the Open Screen Log.
            mymum.bAddRoute = False
        Catch ex As Exception

        End Try

        Try
            ' remove user from Open Screen Log
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        PopRoutes()
    End Sub

    Private Sub PopRoutes()
        '============================================================
        ' Populate the Routes list.
        '============================================================
        Try
            Dim daRoutes As OleDb.OleDbDataAdapter
            Dim dtRoutes As DataTable
            Dim sSQL As String

            Dim sEnabled As String = ""


            ' The box starts checked, so the first load shows only enabled routes.
            If chkShowEnabled.Checked = True Then
                sEnabled = "WHERE rENABLED='True'"
            End If

            sSQL = "SELECT SYSID AS ID, rROUTENAME AS Route, rROUTEDESC AS [Route Desc] FROM s3DISPROUTES " & sEnabled
            daRoutes = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            dtRoutes = New DataTable("Routes")

            daRoutes.Fill(dtRoutes)
            ' Columns are built on binding, so "ID" (the SYSID alias) can only be hidden after
            ' this.
            gcRoutes.DataSource = dtRoutes

            ' dont show ID field.
            gvRoutes.Columns.Item("ID").Visible = False
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Populating the Routes List.", "Error", False, False)
        End Try
    End Sub

    Private Sub gvRoutes_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvRoutes.FocusedRowChanged


    End Sub

    Private Sub chkShowEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowEnabled.CheckedChanged
        PopRoutes()
    End Sub

End Class
