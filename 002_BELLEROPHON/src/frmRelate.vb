''' <summary>
''' Shows the staff divisions in a grid, using a query over the OLE DB connection of the form held
''' in myDad, on a skinned window with a gradient background. The caller must set myDad before
''' calling frmStart, because the query uses its connection. On load, every control, nested ones
''' included, gets a mouse-hover handler that opens help for that control. When the form is
''' disposed, it clears myMum's bAnaRel flag and removes its screen entry, ignoring any error.
''' </summary>
Public Class frmRelate

    Public myDad As frmBellerophon
    Public myMum As frmBellerophon

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        ' Blends white into the stdCRed/stdCGreen/stdCBlue colour diagonally. If the brush cannot
        ' be made, On Error Resume Next leaves only the base background.
        Dim lgBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(lgBrush, Me.ClientRectangle)
        lgBrush.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub frmRelate_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bAnaRel = False
        Catch ex As Exception
        End Try

        Try
            ' Me.Tag identifies this screen's entry.
            DelUserScreen(Me.Tag, myDad, 0)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Skin(Me)
    End Sub

    Private Sub GetDIvisions()
        Dim sSQL$ = ""
        Dim sWhere$ = ""

        sSQL$ = "SELECT * from s3STAFFDIVISIONS"
        ' Fill opens the connection itself if it is closed.
        Dim myAdapter As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        Dim myTable As New DataTable("Divisions")

        Try
            myAdapter.Fill(myTable)
            dgvDiv.DataSource = myTable
            ' The first column is hidden; any fill or column error is shown to the user.
            dgvDiv.Columns(0).Visible = False
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Retrieving the Divisions.", "Error", False, False)
        End Try

    End Sub
    Public Sub frmStart()
        GetDIvisions()
    End Sub

    Private Sub SplitContainer1_Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel2.Paint

    End Sub

    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sName$
        Try
            ' The late-bound Text lookup fails for senders without that property, and then the
            ' title falls back to "Help".
            sName$ = sender.text
        Catch ex As Exception
            sName$ = "Help"

        End Try
        If sName$ = "" Then sName$ = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sName$, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        ' Depth-first, so children get their handler before their parent.
        For Each C As Control In ParentCont.Controls
            If C.Controls.Count > 0 Then
                ItterateControls(C)
            End If
            Try
                AddHandler C.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
   
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub
End Class
