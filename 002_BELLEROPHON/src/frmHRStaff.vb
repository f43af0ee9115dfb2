''' <summary>
''' Embeds a calendar form in the select staff tab when the form loads. Any other tab can be closed
''' by double-clicking it, and SelectTabPage focuses a tab by its caption. Both Load handlers run on
''' MyBase.Load, and one of them walks every nested control to attach a hover handler that passes
''' the control's name and text to the shared help routine.
''' </summary>
Public Class frmHRStaff
    Dim mySQLString As String
    Public myDad As frmBellerophon
    Private iAloop As Integer
    Private myWhere As String = ""
    Private myPrevMonth As String = ""
    Private sExec As String
    Private myCmd As New OleDb.OleDbCommand
    Private myStart As Object
    Private WeeksInIt As Object

    Private Sub frmHRStaff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' add the select staff tab
        Dim Cal As New frmHRCalendar
        Cal.myMum = Me
        Cal.myDad = myDad
        Cal.Dock = DockStyle.Fill
        Cal.Visible = True
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection, or WinForms throws.
        Cal.TopLevel = False
        tabpageSelectStaff.Controls.Add(Cal)
    End Sub

    Private Sub SelectTabPage(ByVal myTabControl As DevExpress.XtraTab.XtraTabControl, ByVal myTabText As String)
        Try
            Dim myTabPage As DevExpress.XtraTab.XtraTabPage

            For Each myTabPage In myTabControl.TabPages
                ' Captions are compared exactly. If several tabs share the text, the last match
                ' stays selected, and if none match the selection is left unchanged.
                If myTabPage.Text = myTabText Then
                    myTabControl.SelectedTabPage = myTabPage
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Public Sub tabpage_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabStaff.DoubleClick
        ' close the selected tab unless it is the select staff tab
        If tabStaff.SelectedTabPage IsNot tabpageSelectStaff Then
            tabStaff.TabPages.Remove(tabStaff.SelectedTabPage)
        End If
    End Sub

    ' Procedure used to provide help for this screen
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim stext As String
        Try
            ' The Text property is read late-bound, so a sender without it falls back to "Help",
            ' as empty text does.
            stext = sender.text
        Catch
            stext = "Help"
        End Try
        If stext = "" Then stext = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, stext, Nothing)
    End Sub

    ' Procedure used to provide help for this screen
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each cont As Control In ParentCont.Controls
            ' Recursion reaches controls at any depth, so each nested control gets its own hover
            ' help.
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'loop through all the controls on the form and hook up the help handler
        ItterateControls(Me)
    End Sub

    Public Structure HRAppoint
        Friend Cells As System.Collections.ArrayList
        Friend Appoint As DevExpress.XtraScheduler.Appointment
    End Structure
End Class
