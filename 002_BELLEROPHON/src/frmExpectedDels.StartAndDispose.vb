Partial Public Class frmExpectedDels
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Private myForm As New Form 'Form to be used during the GRN process.
    Private myDateForm As New Form 'Form to be used during the Date process.
    Private myTempDateForm As New Form 'Form to be used during the Date process.
    Private myMissForm As New Form 'Form to be used during the Miss process.
    Private myPOForm As New Form 'Form to be used during the PONO process.
    Private bControlAdded As Boolean = False 'Flag to indicate that a control is added
    Private bDateControlAdded As Boolean = False 'Flag to indicate that a date control is added
    Private bMissControlAdded As Boolean = False 'Flag to indicate if the miss control is added
    Private bPONOControlAdded As Boolean = False 'Flag to indicate if the PONO control is added
    Private bCreateGRN As Boolean = False 'Flag to indicate if completing a GRN is required.
    Private bSavedGRNs As Boolean = False 'Flag to indicate if there are any saved GRNs.
    Private myTopPanelHeight As Integer = 0 'The height of the Toppanel
    Private bRefresh As Boolean = False 'To refresh the screen or not.

    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The base background is painted first, so the gradient below covers it.
        MyBase.OnPaintBackground(e)
        ' Any error from here on is skipped, so painting never throws. A minimised window has an
        ' empty client rectangle, which the gradient brush refuses.
        On Error Resume Next
        Dim oBrush As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is set, only the plain background from the base call shows.
        If Not bRemote Then
            e.Graphics.FillRectangle(oBrush, Me.ClientRectangle)
        End If
        ' The brush is built even when it is not drawn, so it is always released here.
        oBrush.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, never from the finaliser.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region

End Class
