' Steps through the rows of the job list view, accepts only digit keys in the time-spent box,
' attaches hover help to every control, and sorts list view columns. Next and Previous move the
' selection in lviewData by one row, reload the job details through GetJobInfo and refresh the "n
' of m" label. Both read SelectedItems(0), so a row must already be selected before either is
' clicked. On load the form walks its whole control tree and hooks DoHelp to each control's
' MouseHover event. DoHelp then passes that control's caption to s3GBCode.ShowHelp.
Option Strict Off
Option Explicit On 
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System
Imports System.Collections
Imports System.Drawing.Printing

Partial Public Class frmHelpdesk
    Inherits System.Windows.Forms.Form

    Private Sub btnNextJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextJob.Click
        ' With 5 rows and index 4 selected, the move is skipped and Next is disabled. Moving onto
        ' the last row leaves Next enabled until it is pressed once more.
        If lviewData.SelectedItems(0).Index < (lviewData.Items.Count - 1) Then
            lviewData.Items(lviewData.SelectedItems(0).Index + 1).Selected = True
            lviewData.Items(lviewData.SelectedItems(0).Index).Focused = True
            GetJobInfo()
            btnNextJob.Enabled = True
            btnPreviousJob.Enabled = True
            ' Str gives a leading space for positive numbers, so moving to the third of five rows
            ' shows " 3 of 5".
            lblScrollJobs.Text = Str(lviewData.SelectedItems(0).Index + 1) & " of " & lviewData.Items.Count.ToString
        Else
            btnNextJob.Enabled = False
        End If
    End Sub

    Private Sub btnPreviousJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviousJob.Click
        ' The lower bound mirrors Next: at index 0 the move is skipped and Previous is disabled.
        If lviewData.SelectedItems(0).Index > 0 Then
            lviewData.Items(lviewData.SelectedItems(0).Index - 1).Selected = True
            lviewData.Items(lviewData.SelectedItems(0).Index).Focused = True
            GetJobInfo()
            btnPreviousJob.Enabled = True
            btnNextJob.Enabled = True
            lblScrollJobs.Text = Str(lviewData.SelectedItems(0).Index + 1) & " of " & lviewData.Items.Count.ToString
        Else
            btnPreviousJob.Enabled = False
        End If
    End Sub

    Private Sub cboxDays_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDays.SelectedIndexChanged

    End Sub

    Private Sub cboxfGivenTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxfGivenTo.SelectedIndexChanged

    End Sub

    Private Sub lblScrollJobs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblScrollJobs.Click

    End Sub
    ''' <summary>
    ''' Each of these private structures pairs an Int64 SYSID with the text fields of one lookup
    ''' query row.
    ''' </summary>
    Private Structure AFFECTEDSYSTEM
#Region "Query Fields"
        Friend SYSID As Int64
        Friend hSYSTEM As String

#End Region
    End Structure

    Private Structure GIVENTO
#Region "Query Fields"
        Friend SYSID As Int64
        Friend FORENAME As String
        Friend SURNAME As String
#End Region
    End Structure
    Private Structure JOBTYPE
#Region "Query Fields"
        Friend SYSID As Int64
        Friend hJOBTYPE As String
        Friend hTYPE As Integer
#End Region
    End Structure
    Private Structure PRIORITY
#Region "Query Fields"
        Friend SYSID As Int64
        Friend hPRIORITY As String
        Friend hDAYS As Decimal
#End Region
    End Structure
    Private Structure REQUESTFROM
#Region "Query Fields"
        Friend SYSID As Int64
        Friend FORENAME As String
        Friend SURNAME As String
#End Region
    End Structure
    Private Structure STATUS
#Region "Query Fields"
        Friend SYSID As Int64
        Friend hSTATUS As String

#End Region
    End Structure

    Private Structure SYSTEMTYPE
#Region "Query Fields"
        Friend SYSID As Int64
        Friend hSYSTEMTYPE As String

#End Region
    End Structure

    Private Structure TASKS
#Region "Query Fields"
        Friend SYSID As Int64
        Friend hTASKS As String

#End Region
    End Structure

    Private Sub txtTimeSpent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeSpent.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            ' Backspace has character code 8. Under Option Strict Off the ToString result is
            ' converted for the numeric comparison, so backspace still edits. Letters, punctuation
            ' and the decimal point are swallowed.
            If Not Asc(e.KeyChar).ToString() = 8 Then
                ' Supress Non Integer Keyboard entry
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtTimeSpent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeSpent.TextChanged

    End Sub

    ''' <summary>
    ''' The sender is read late-bound, which relies on Option Strict Off.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ctrl As String
        Try
            ' A sender without a Text property throws here and falls back to "Help", as does a
            ' control whose Text is empty.
            ctrl = sender.text
        Catch ex As Exception
            ctrl = "Help"
        End Try
        If ctrl = "" Then ctrl = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, ctrl, Nothing)
    End Sub

    ''' <summary>
    ''' Depth-first recursion reaches nested containers, so a control's children get the handler
    ''' before the control itself.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctrl As Control
        For Each ctrl In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            ' Any failure to attach the handler is ignored, so one control cannot stop the walk.
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once per load; hover help does not work until this walk has finished.
        ItterateControls(Me)
    End Sub

    'Implements IComparer class for column sort
    Class ListViewItemComparer
        Implements System.Collections.IComparer


        ''' <summary>
        ''' Index into each item's SubItems; both items compared must have a sub-item at this index.
        ''' </summary>
        Private col As Integer
        Private order As System.Windows.Forms.SortOrder

        ''' <summary>
        ''' Defaults to the first column in ascending order.
        ''' </summary>
        Public Sub New()

            col = 0

            order = Windows.Forms.SortOrder.Ascending
        End Sub

        Public Sub New(ByVal column As Integer, ByVal order As System.Windows.Forms.SortOrder)
            col = column
            Me.order = order
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

            Dim result As Integer = -1

            ' String.Compare here is culture-aware and case-sensitive. For "Apple" against
            ' "Banana" it returns a negative number.
            result = String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)

            ' Descending order negates the result, so "Banana" then sorts before "Apple".
            If (order = System.Windows.Forms.SortOrder.Descending) Then
                result = result * -1

            End If

            Return result
        End Function
    End Class

End Class
