' Code-behind for the stock ranges form: it fills in blank supplier cost fields from the database,
' saves the edited supplier info, wires mouse-hover help onto every control, and drives label
' printing from the ranges grid. Each database routine works on whichever rows are focused in
' grdViewRanges, grdViewSuppliers and grdViewSuppInfo, so those grids must have a focused row
' before these methods are called. Saving writes the text boxes back, then reloads the supplier
' info grid.
Imports System.Data.OleDb

Partial Public Class frmStockRanges
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    Sub checkBoxes()

        Dim row As DataRow
        row = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)

        'Return none existing costs info for current stock

        Dim id, SRangeID As Integer
        Dim myCmd As OleDbCommand

        ' The focused range row's SYSID is the key that every lookup below matches against
        ' SRANGECOSTID.
        SRangeID = row.Item("SYSID")
        SRangeID = row.Item("SYSID")

        id = s3GBCode.GetID("SYSID", "S3STOCKRANGECOSTING", "SSTOCKID = " & frmStock.recordID & " AND SRANGEID = " & SRangeID, myDad)
        Dim SQL As String = ""
        myCmd = New OleDbCommand
        ' One command object is reused for every field below; only its CommandText changes between
        ' queries.
        myCmd.Connection = myDad.myOleConnection

        'Retail cost
        If s3GBCode.IsNumber(txtRetCurrCost.Text) = False Or Val(txtRetCurrCost.Text) < 0 Then
            SQL = "SELECT SRETAILCOST FROM s3STOCKSUPPLIERS where SRANGECOSTID = " & SRangeID
            myCmd.CommandText = SQL
            txtRetCurrCost.Text = s3GBCode.FixNullInt(myCmd.ExecuteScalar)
        End If
        'Commition Cost
        If s3GBCode.IsNumber(txtCommCurrCost.Text) = False Or Val(txtCommCurrCost.Text) < 0 Then
            SQL = "SELECT SCOMMCOST FROM s3STOCKSUPPLIERS where SRANGECOSTID = " & SRangeID
            myCmd.CommandText = SQL
            txtCommCurrCost.Text = s3GBCode.FixNullInt(myCmd.ExecuteScalar)
        End If
        'Lead time 
        If s3GBCode.IsNumber(txtLTime.Text) = False Or Val(txtLTime.Text) < 0 Then
            SQL = "SELECT SLEADTIME FROM s3STOCKSUPPLIERS where SRANGECOSTID = " & SRangeID
            myCmd.CommandText = SQL
            txtLTime.Text = s3GBCode.FixNullInt(myCmd.ExecuteScalar)
        End If
        'Minimum Order
        If s3GBCode.IsNumber(txtMinOrdQty.Text) = False Or Val(txtMinOrdQty.Text) < 0 Then
            SQL = "SELECT SMINORDQTY FROM s3STOCKSUPPLIERS where SRANGECOSTID = " & SRangeID
            myCmd.CommandText = SQL
            txtMinOrdQty.Text = s3GBCode.FixNullInt(myCmd.ExecuteScalar)
        End If
        'Pack Size
        If s3GBCode.IsNumber(txtSize.Text) = False Or Val(txtSize.Text) < 0 Then
            SQL = "SELECT SPACKSIZE FROM s3STOCKSUPPLIERS where SRANGECOSTID = " & SRangeID
            myCmd.CommandText = SQL
            txtSize.Text = s3GBCode.FixNullInt(myCmd.ExecuteScalar)
        End If

        'Required Quantity
        If s3GBCode.IsNumber(txtReqQty.Text) = False Or Val(txtReqQty.Text) < 0 Then
            SQL = "SELECT SREQQTY FROM s3STOCKSUPPLIERS where SRANGECOSTID = " & SRangeID
            myCmd.CommandText = SQL
            txtReqQty.Text = s3GBCode.FixNullInt(myCmd.ExecuteScalar)
        End If

    End Sub
    Sub updateSuppInfo()

        Dim myROW As DataRow
        myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)


        Dim id As Integer = myROW.Item("RangeID")
        Dim stockID As Integer = s3GBCode.FixNullInt(myROW.Item("SysID"))
        Dim suppID As Integer

        Dim SQL As String
        Dim myCmd As OleDbCommand
        ' The same variable is reused to read the focused row of three grids in turn: ranges for
        ' the stock id, suppliers for the supplier id, then supplier info for the record to
        ' update.
        myROW = grdViewSuppliers.GetDataRow(grdViewSuppliers.FocusedRowHandle)
        suppID = myROW.Item("sSUPPID")
        myROW = grdViewSuppInfo.GetDataRow(grdViewSuppInfo.FocusedRowHandle)
        Dim intitialFocussedRowID As Integer = myROW.Item("SYSID")

        SQL = ""
        myCmd = New OleDbCommand
        myCmd.Connection = myDad.myOleConnection

        'Updating existing records
        SQL = "UPDATE s3STOCKSUPPLIERS SET SSUPPCODE = ?, SSUPPDESC = ?, "
        SQL = SQL & "SRETAILCOST = ?, SCOMMCOST = ?, SLEADTIME = ?, sPACKSIZE = ?,sREQQTY=?, SMINORDQTY = ?"
        ' Only the record id is concatenated into the SQL; the edited values are passed as
        ' parameters.
        SQL = SQL & " WHERE SYSID = " & intitialFocussedRowID
        Try
            myCmd.CommandText = SQL
            ' OleDb binds "?" placeholders by position, not by name, so these AddWithValue calls
            ' must stay in the same order as the columns in the SQL text. All values are passed as
            ' raw text-box strings.
            myCmd.Parameters.AddWithValue("@SSUPPCODE", txtSuppInfoCode.Text)
            myCmd.Parameters.AddWithValue("@SSUPPDESC", txtSuppInfoDesc.Text)
            myCmd.Parameters.AddWithValue("@SRETAILCOST", txtRetCurrCost.Text)
            myCmd.Parameters.AddWithValue("@SCOMMCOST", txtCommCurrCost.Text)
            myCmd.Parameters.AddWithValue("@SLEADTIME", txtLTime.Text)
            myCmd.Parameters.AddWithValue("@SPACKSIZE", txtSize.Text)
            myCmd.Parameters.AddWithValue("@SREQQTY", txtReqQty.Text)
            myCmd.Parameters.AddWithValue("@SMINORDQTY", txtMinOrdQty.Text)
            myCmd.ExecuteScalar()
            ' Reloads the supplier info grid after the write, passing the handle that was focused
            ' before the save.
            GetStockSuppliersInfo(stockID, suppID, False, "", grdViewSuppInfo.FocusedRowHandle)
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error updating supplier info.", "Error", True, True)
        End Try


    End Sub

#Region "Help"
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)

        Dim k As String
        Try

            ' The sender is late-bound, so a control without a Text property throws here and falls
            ' back to "Help". An empty caption is also turned into "Help" just below.
            k = sender.text
        Catch

            k = "Help"

        End Try
        If k = "" Then k = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, k, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim k As Control
        ' Depth-first walk: children are handled before their parent gets its handler, and
        ' containers get a hover handler as well as leaf controls. Calling this again would attach
        ' a second handler to each control.
        For Each k In ParentCont.Controls
            If k.Controls.Count > 0 Then
                ItterateControls(k)
            End If
            Try
                AddHandler k.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmMachineManagement_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' ============================
        ' Adds help buttons/popup hints
        ItterateControls(Me)
        ' ============================

    End Sub

#End Region

    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ' Clears the placeholder prompt only if it is still showing, so a code the user typed is
        ' kept.
        If TextEdit1.Text = "Enter Stock Code" Then
            TextEdit1.Text = ""
        End If
    End Sub

    Private Sub chCheckAll_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles chCheckAll.CheckedChanged
        Dim sender1 As String


        sender1 = sender.name
        Dim a As Integer
        Dim row As DataRow
        ' Sets the Check column on every grid row to match the check-all state.
        For a = 0 To grdViewRanges.RowCount - 1
            row = grdViewRanges.GetDataRow(a)
            row.Item("Check") = chCheckAll.Checked
        Next
    End Sub

    Private Sub grdRanges_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdRanges.MouseClick
        ' The popup opens only on a right-click, and only when the grid has rows and a focused
        ' row. It is placed at the cursor's screen position.
        If grdViewRanges.RowCount > 0 And grdViewRanges.FocusedRowHandle > -1 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim p As New System.Drawing.Point(Windows.Forms.Cursor.Position.X, Windows.Forms.Cursor.Position.Y)
                PopupMenu3.ShowPopup(BarManager1, p)
            End If
        End If
    End Sub

    Private Sub btPopupPrintLabel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btPopupPrintLabel.ItemClick
        If grdViewRanges.RowCount > 0 And grdViewRanges.FocusedRowHandle > -1 Then
            Dim a As Integer
            Dim row As DataRow
            ' Every row is unchecked first, then only the focused row is checked, so the label
            ' print run triggered below covers just that one row. myROW here is the form-level
            ' field, not a local variable.
            For a = 0 To grdViewRanges.RowCount - 1
                row = grdViewRanges.GetDataRow(a)
                row.Item("Check") = False
            Next
            myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)
            myROW.Item("Check") = True
            btnPrintLabels.PerformClick()
        End If
    End Sub
End Class
