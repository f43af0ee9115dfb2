' Adds hover help and small UI reactions to the stock value form. On load, a recursive walk
' attaches a mouse-hover help handler to each nested control, and that handler passes the
' control's text as the help title. Other handlers colour grid cells, redraw the chart when the
' chart type changes, and turn Enter in the search box into a refresh.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors.Controls
Partial Public Class frmStockVals
    Inherits DevExpress.XtraEditors.XtraForm
    '********************************************************************************
    '*                  Audit Module
    '*      CAUTION!!! Use of this computer system implies agreement with site PC/Network Security Policy!!
    '*                   Form Name = frmStockVals
    '*
    '*Enterprise Value Summary Report
    '*
    '********************************************************************************

    Private Sub grdViewLoc_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs)
        e.Appearance.BackColor = Color.Coral
        e.Appearance.ForeColor = Color.Black
    End Sub
    Private Sub grdViewProd_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs)
        e.Appearance.BackColor = Color.LightGreen
        e.Appearance.ForeColor = Color.Black
        If checkSelected(Me.clbcTypes) <> "Ignore" Then Exit Sub


    End Sub
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sHelp As String

        Try
            ' The late-bound Text read works only because Option Strict is off; a sender without a
            ' Text member throws, and the title falls back to "Help".
            sHelp = CStr(sender.text)
        Catch ex As Exception
            sHelp = "Help"
        End Try
        If sHelp = "" Then
            sHelp = "Help"
        End If

        ' The form name and the hovered control's name are passed to ShowHelp.
        Call ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myobject As Control
        For Each myobject In ParentCont.Controls
            ' Children are visited before their parent's handler is added, so controls inside tabs
            ' and panels get help too.
            If myobject.Controls.Count > 0 Then ItterateControls(myobject) 'added to itterate down to all controls on tabs etc...

            Try
                ' Each call adds another handler, so walking the same controls twice would run
                ' DoHelp twice per hover.
                AddHandler myobject.MouseHover, AddressOf DoHelp
            Catch myerror As Exception
            End Try

        Next myobject
    End Sub

    Private Sub frmMachineManagement_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Only controls under the form get the handler, not the form itself.
        ItterateControls(Me)
    End Sub
    Private Sub lbCharType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbCharType.SelectedIndexChanged
        ' With no rows in the temporary table, the chart keeps its current drawing.
        If Me.dtTempTable.Rows.Count > 0 Then
            drawChart(Me.dtTempTable, Me.chartTit)
        End If
    End Sub
    Private Sub txtStockSearch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtStockSearch.KeyDown
        If eventArgs.KeyCode = Keys.Enter Then
            ' Enter runs the refresh button's own click logic, so searching behaves the same as
            ' clicking the button.
            btnRefreshView.PerformClick()
        End If
    End Sub
End Class
