' Fills the stock-valuation form's pick lists from the database and binds a progress grid.
' FormStart loads locations, product types and valuation categories in that order, each through an
' ADODB recordset on myDad's connection, then hides rgProgSetup. Each checklist puts its control
' entries ahead of the data rows, with the "all" entry checked. PopOrdProgress instead fills a
' DataTable through an OLE DB adapter on myDad's OLE connection and binds it to the given grid. On
' disposal the form clears a flag on myMum and calls DelUserScreen with its Tag.
Imports ADODB
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmStockVals
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each step has its own Try, so a failure clearing the flag does not skip DelUserScreen; both
    ''' errors are swallowed.
    ''' </summary>
    Private Sub frmStockVals_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bmyorders = False
        Catch ex As Exception
        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub FormStart()
        PopLocations()
        popProdTypes()
        popStockValCategories()
        rgProgSetup.Visible = False
    End Sub

    Public Sub popStockValCategories()
        Dim RecSet As Recordset
        Dim strSQL As String

        Try
            strSQL = "SELECT sTITLE FROM agSTOCKVALCAT ORDER BY sTITLE"

            RecSet = New Recordset
            ' A keyset cursor lets RecordCount give a real count, whereas an ADO forward-only
            ' cursor reports -1 and would fail the check below.
            RecSet.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            lbValCat.Items.Clear()
            clbcTypes.Items.Clear()

            ' Header entries are added only when rows exist, so an empty table leaves both lists
            ' empty. With rows, clbcTypes has "Ignore Status" at index 0 and the checked "* (All
            ' Types)" at 1, with categories from 2, while lbValCat holds categories alone.
            If RecSet.RecordCount > 0 Then
                RecSet.MoveFirst()
                clbcTypes.Items.Add("Ignore Status", CheckState.Unchecked)
                clbcTypes.Items.Add("* (All Types)", CheckState.Checked)
                While Not RecSet.EOF
                    lbValCat.Items.Add(RecSet.Fields("sTITLE").Value)
                    clbcTypes.Items.Add(RecSet.Fields("sTITLE").Value, CheckState.Unchecked)
                    RecSet.MoveNext()
                End While
            End If
            RecSet.Close()
        Catch ex As Exception
            ' After a failure Close is not reached, and the message box is the only signal.
            cMsgBoxOK("Ok", "Error Populating the Stock Valuations Categories List.", "Error", False, False)
        End Try
    End Sub

    Private Sub PopLocations()
        Dim RecSet As Recordset
        Dim strSQL As String
        Try

            strSQL = "SELECT DISTINCT BASE AS Location FROM s3STOCKLOCATIONS ORDER BY BASE"

            RecSet = New Recordset
            RecSet.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            clbcLocations.Items.Clear()

            ' Same layout: "Ignore Locations" at index 0, checked "* (All Locations)" at 1, then
            ' distinct BASE values.
            If RecSet.RecordCount > 0 Then
                RecSet.MoveFirst()
                clbcLocations.Items.Add("Ignore Locations", CheckState.Unchecked)
                clbcLocations.Items.Add("* (All Locations)", CheckState.Checked)
                While Not RecSet.EOF
                    clbcLocations.Items.Add(RecSet.Fields("Location").Value, CheckState.Unchecked)
                    RecSet.MoveNext()
                End While
            End If
            RecSet.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating the Locations List.", "Error", False, False)
        End Try
    End Sub

    Public Sub popProdTypes()
        Dim tmp As Recordset
        clbProdTypes.Items.Clear()
        tmp = New Recordset
        tmp.ActiveConnection = myDad.myConnection
        ' Unlike the other loaders there is no Try here, so a query error propagates to FormStart.
        ' The default cursor is why EOF, not RecordCount, decides whether "All Types" is added at
        ' index 0.
        tmp.Open("SELECT STYPEDESC FROM S3STOCKTYPES ORDER BY STYPEDESC")
        If Not tmp.EOF Then
            clbProdTypes.Items.Add("All Types", CheckState.Checked)
            tmp.MoveFirst()
            Do Until tmp.EOF
                clbProdTypes.Items.Add(tmp.Fields("STYPEDESC").Value, CheckState.Unchecked)
                tmp.MoveNext()
            Loop
        End If
        tmp.Close()
    End Sub


    Private Sub PopOrdProgress(ByVal myGrid As GridControl, ByVal myGridView As GridView, ByVal myDataTableName As String, ByVal mySQL As String)
        Try
            Dim myOleAdapter As OleDbDataAdapter = New OleDbDataAdapter(mySQL, myDad.myOleConnection)
            Dim myDataTable As DataTable = New DataTable(myDataTableName)

            myOleAdapter.Fill(myDataTable)

            myGrid.DataSource = myDataTable
            ' This hides the first selected column, so the query must return at least one column,
            ' or the error lands in the catch.
            myGridView.Columns(0).Visible = False
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating the Progress List.", "Error", False, False)
        End Try
    End Sub

End Class
