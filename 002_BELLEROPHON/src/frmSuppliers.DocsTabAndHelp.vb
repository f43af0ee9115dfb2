' Shows this supplier's documents inside TabPage2 and attaches mouse-hover help to the form's
' controls. popDocsTab sets up frmDoc with the current supplier code before adding it to the tab.
' Loading the form walks the control tree, hooking DoHelp to each control so that it can pass the
' hovered control's text and name to s3GBCode.ShowHelp.
Imports ADODB
Partial Public Class frmSuppliers
    Inherits System.Windows.Forms.Form
    Public Sub popDocsTab()
        frmDoc.myDad = myDad
        frmDoc.docCategory = "Suppliers"
        frmDoc.linkID = txtSuppCode.Text
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection.
        frmDoc.TopLevel = False
        frmDoc.Visible = True
        frmDoc.Dock = DockStyle.Fill
        frmDoc.BringToFront()
        ' The grid is filled before the caption below reads its RowCount.
        frmDoc.popDocGrid("")
        TabPage2.Controls.Add(frmDoc)
        TabPage2.Text = "Supplier Documents(" & frmDoc.grdDocsView.RowCount & ")"
    End Sub
#Region " Help Routines "
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelpText As String
        Try
            ' The sender is late-bound, so a sender without a text property falls back to "Help".
            sHelpText = sender.text
        Catch ex As Exception
            sHelpText = "Help"
        End Try
        If sHelpText = "" Then sHelpText = "Help"
        Call s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sHelpText, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim navTemp As Control
        For Each navTemp In ParentCont.Controls
            ' Recursion reaches controls nested in containers, and each container also gets its
            ' own handler.
            If navTemp.Controls.Count > 0 Then Call Me.ItterateControls(navTemp)
            Try
                AddHandler navTemp.MouseHover, AddressOf DoHelp
            Catch
            End Try
        Next

    End Sub
#End Region
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
    Private Sub chkBellToBell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBellToBell.CheckedChanged

    End Sub
    Private Sub txtPostCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPostCode.TextChanged

    End Sub
    Private Sub txtSuppCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSuppCode.TextChanged

    End Sub
    Private Sub txtAccNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccNo.TextChanged

    End Sub
    Private Sub txtFaxno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFaxno.TextChanged

    End Sub

End Class
