' Paints a diagonal gradient from white to the s3GBCode colour behind the form unless bRemote is
' set, gives the order fields their starting values (zero totals, default VAT, amendable, "N"
' auth, "NEW" mode) before building the controls, and frees the component container when disposed.
Partial Public Class frmPONew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)

        MyBase.OnPaintBackground(e)
        ' Any error while building or filling the brush is skipped silently, leaving the
        ' background already painted by the base call.
        On Error Resume Next
        Dim grBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)

        ' When bRemote is true only the base background shows.
        If Not bRemote Then e.Graphics.FillRectangle(grBrush, Me.ClientRectangle)
        grBrush.Dispose()

    End Sub

    Public Sub New()
        MyBase.New()

        myValidSuppName = False
        myValidCustName = False
        myListViewPos = 0
        myVAT = cnstVATVALUE
        myItemEXVAT = 0
        myItemVAT = 0
        myItemTotal = 0
        myPOExVATTotal = 0
        myPOVATTotal = 0
        myPOTotal = 0
        myCanAmend = True
        myCurrentPeriod = 0
        myTempIndexCheck = True

        myCurrentPOAuth = "N"
        myPOOrdered = False

        myValidItemCode = False

        bOneCredAlert = False

        ' These fields are set before InitializeComponent, so they already hold their values while
        ' the controls are being created.
        myCurrentMode = "NEW"
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is true or false.
        MyBase.Dispose(disposing)
    End Sub

#End Region
End Class
