' Context-menu handling and range grouping for the HR calendar grid, part of the frmHRCalendar
' form. Before the menu opens, its second item is enabled or disabled from the code in the focused
' cell and the matching filter checkbox. Adding an absence walks the selected cells in order,
' groups consecutive days into ranges and calls ShowAbsenceDialog once per range with "Add". The
' class also defines a small name/value pair for filter choices.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Data
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting


Partial Public Class frmHRCalendar
    Inherits DevExpress.XtraEditors.XtraForm


    Public myStaffTable As New DataTable("Staff")


    Private myWhere As String = ""
    Private myPrevMonth As String = ""

    ''' <summary>
    ''' Holds the calendar rows; the add-absence handler uses a grid row handle directly as an index
    ''' into these rows to read the "Date" column.
    ''' </summary>
    Private tableCalendar As New DataTable("Calendar")
    Private tableBackup As New DataTable
    Private myCmd As New OleDb.OleDbCommand

    Public Sub New()
        InitializeComponent()
    End Sub


    Private Sub contextMenuCalendar_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles contextMenuCalendar.Opening

        ' An empty focused cell always disables menu item 1; otherwise the cell's code decides.
        If gridviewCalendar.GetDataRow(gridviewCalendar.FocusedRowHandle).Item(gridviewCalendar.FocusedColumn.AbsoluteIndex) IsNot DBNull.Value Then
            Dim myStrType As String = gridviewCalendar.GetDataRow(gridviewCalendar.FocusedRowHandle).Item(gridviewCalendar.FocusedColumn.AbsoluteIndex).ToString
            Dim myBln As Boolean = True
            ' Each known code follows its filter checkbox, so the item is enabled only while that
            ' code is shown. Codes not listed here leave the item enabled.
            Select Case myStrType
                Case "UN"
                    myBln = chkUnauth.Checked
                Case "IL"
                    myBln = chkIll.Checked
                Case "TR"
                    myBln = chkTrain.Checked
                Case "HL"
                    myBln = chkHol.Checked
                Case "MP"
                    myBln = chkMatPat.Checked
                Case "IN"
                    myBln = chkIn.Checked
                Case "WS"
                    myBln = chkWorkSched.Checked
                Case Else

            End Select

            contextMenuCalendar.Items(1).Enabled = myBln
        Else
            contextMenuCalendar.Items(1).Enabled = False
        End If

    End Sub

    Private Sub AddAbscenceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddAbscenceToolStripMenuItem.Click
        'get all cells selected
        Dim selectedCells As DevExpress.XtraGrid.Views.Base.GridCell() = gridviewCalendar.GetSelectedCells()

        'create date variables
        Dim newAbsenceFromDate As New DateTime
        Dim newAbsenceToDate As New DateTime
        Dim newAbsenceCurrentDate As New DateTime
        Dim newAbsenceOldDate As New DateTime
        Dim newAbsenceSplit As Boolean = False

        Dim newAbsenceListOfDates As New ArrayList

        'loop indexes

        For iAloop = 0 To selectedCells.Length - 1
            Dim selectedCell As DevExpress.XtraGrid.Views.Base.GridCell = selectedCells(iAloop)

            ' The column caption holds the day and the row's "Date" gives month and year: Mid from
            ' position 3 for 8 characters of "dd/MM/yyyy" is "/MM/yyyy", so caption "15" yields
            ' "15/MM/yyyy". The resulting string is then converted implicitly to a DateTime.
            newAbsenceCurrentDate = (selectedCell.Column.Caption + Mid(Format(tableCalendar.Rows(selectedCell.RowHandle).Item("Date"), "dd/MM/yyyy"), 3, 8))

            ' Closes the open range on the previous cell when this cell is not exactly one day
            ' after it; this cell then opens the next range.
            If newAbsenceFromDate <> Nothing AndAlso newAbsenceOldDate.AddDays(1) <> newAbsenceCurrentDate Then
                newAbsenceToDate = newAbsenceOldDate

                'time to show the absence DialogBox
                ShowAbsenceDialog(newAbsenceFromDate, newAbsenceToDate, newAbsenceSplit, newAbsenceListOfDates, "Add")

                'reset variables
                newAbsenceFromDate = Nothing
                newAbsenceSplit = False
                newAbsenceListOfDates.Clear()
            End If

            ' The cell is added to the list of the range it belongs to.
            newAbsenceListOfDates.Add(selectedCell)

            ' The split flag is set when any cell in the current range already holds a code other
            ' than "IN" or "WS". An empty cell never sets it.
            If gridviewCalendar.GetDataRow(selectedCell.RowHandle).Item(selectedCell.Column.AbsoluteIndex) Is DBNull.Value = False Then
                If gridviewCalendar.GetDataRow(selectedCell.RowHandle).Item(selectedCell.Column.AbsoluteIndex) <> "IN" And gridviewCalendar.GetDataRow(selectedCell.RowHandle).Item(selectedCell.Column.AbsoluteIndex) <> "WS" Then
                    newAbsenceSplit = True
                End If
            End If

            ' A DateTime compared with Nothing tests against its default value, which means no
            ' range is open, so this cell starts a new one. For example, selected days 3, 4 and 6
            ' give one dialog for 3 to 4 and another for 6 to 6.
            If newAbsenceFromDate = Nothing Then
                newAbsenceFromDate = newAbsenceCurrentDate
                newAbsenceOldDate = newAbsenceFromDate.AddDays(-1) 'set a yesterday date
            End If

            ' Closes the range when this is the last selected cell.
            If iAloop = selectedCells.Length - 1 Then
                newAbsenceToDate = newAbsenceCurrentDate

                'time to show the absence DialogBox
                ShowAbsenceDialog(newAbsenceFromDate, newAbsenceToDate, newAbsenceSplit, newAbsenceListOfDates, "Add")


                'reset variables
                newAbsenceFromDate = Nothing
                newAbsenceSplit = False
                newAbsenceListOfDates.Clear()
            End If

            'backups old incase needed
            newAbsenceOldDate = newAbsenceCurrentDate

        Next


    End Sub

    ''' <summary>
    ''' Pairs a display name with a value string, both settable after construction.
    ''' </summary>
    Private Class FilterValue
        Private _Name As String
        Private _Value As String
        Public Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property
        Public Property Value() As String
            Get
                Return _Value
            End Get
            Set(ByVal value As String)
                _Value = value
            End Set
        End Property

        Public Sub New(ByVal FiltName As String, ByVal FiltVal As String)
            Me._Name = FiltName
            Me._Value = FiltVal
        End Sub

        ''' <summary>
        ''' Returning only the name means a list or string conversion shows Name, not Value.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Me._Name
        End Function
    End Class


End Class
