''' <summary>
''' Scores a job's importance and urgency from five combo box ratings and shows each rating, two
''' subtotals, a percentage, three track bars and a text band. Any selection change in the five
''' boxes reruns UpdateResult. On load the form is skinned and every nested control gets a
''' MouseHover handler that calls ShowHelp with the form name, the control name and its text.
''' </summary>
Public Class frmUrgent

    Inherits System.Windows.Forms.Form
    Public MainForm As System.Windows.Forms.Form
    Public myDad As frmBellerophon

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        ' Gradient runs from white to the stdCRed/stdCGreen/stdCBlue colour, and it is painted
        ' only when bRemote is false.
        Dim oBrushW As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then
            e.Graphics.FillRectangle(oBrushW, Me.ClientRectangle)
        End If
        oBrushW.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub UpdateResult()

        'Calculate job importance to company

        Dim nRL As Double
        Dim nPE As Double
        Dim nCI As Double
        Dim nKOE As Double
        Dim nU As Double
        Dim cJI As Double
        Dim cJU As Double

        ' Each rating is the selected index plus one, turned into a string and then converted to
        ' Double; with no selection, index -1 gives 0.
        nRL = "" + (ComboBox1.SelectedIndex + 1).ToString
        nPE = "" + (ComboBox2.SelectedIndex + 1).ToString
        nCI = "" + (ComboBox3.SelectedIndex + 1).ToString
        nKOE = "" + (ComboBox4.SelectedIndex + 1).ToString
        nU = "" + (ComboBox5.SelectedIndex + 1).ToString

        lRL.Text = "" + (ComboBox1.SelectedIndex + 1).ToString
        lPE.Text = "" + (ComboBox2.SelectedIndex + 1).ToString
        lCI.Text = "" + (ComboBox3.SelectedIndex + 1).ToString
        lKOE.Text = "" + (ComboBox4.SelectedIndex + 1).ToString
        lU.Text = "" + (ComboBox5.SelectedIndex + 1).ToString

        ' Importance adds ratings 1, 3 and 4 and urgency adds 2 and 5. For example, ratings
        ' 3,2,4,5,1 give importance 12 and urgency 3.
        cJI = nRL + nKOE + nCI
        cJU = nPE + nU

        lJI.Text = cJI.ToString + "/15"
        lJU.Text = cJU.ToString + "/10"

        ' The percentage is four times the total, so 12 + 3 gives 60%.
        lJR.Text = (4 * (cJI + cJU)).ToString + "%"

        ' A value outside a track bar's range throws, and the empty Catch then leaves that bar and
        ' any later bars unchanged.
        Try
            TrackBar1.Value = CInt(cJI)
            TrackBar2.Value = CInt(cJU)
            TrackBar3.Value = CInt(4 * (cJI + cJU))
        Catch
        End Try

        ' Later tests overwrite earlier ones, so the highest threshold passed wins: 60 gives
        ' "Urgent", and 0 leaves the label unchanged.
        If TrackBar3.Value > 0 Then Label16.Text = "Very Low"
        If TrackBar3.Value > 19 Then Label16.Text = "Low"
        If TrackBar3.Value > 29 Then Label16.Text = "Medium"
        If TrackBar3.Value > 39 Then Label16.Text = "High"
        If TrackBar3.Value > 49 Then Label16.Text = "Very High"
        If TrackBar3.Value > 59 Then Label16.Text = "Urgent"

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged
        UpdateResult()
    End Sub

    Private Sub frmUrgent_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub


    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sTxt As String
        Try
            ' Late-bound Text; a failure or an empty text falls back to "Help".
            sTxt = sender.text
        Catch ex As Exception
            sTxt = "Help"
        End Try
        If sTxt = "" Then
            sTxt = "Help"
        End If

        ShowHelp(Me.Name, sender.Name, Me.myDad, sTxt, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)
        Dim MyCtrol As Windows.Forms.Control

        ' Recurses into children first, so controls inside containers also get the hover handler.
        For Each MyCtrol In ParentCont.Controls
            If MyCtrol.Controls.Count > 0 Then
                ItterateControls(MyCtrol)
            End If
            Try
                AddHandler MyCtrol.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
