' Keeps the form's record-position and change-flag fields, paints a diagonal gradient background
' from white to the shared standard colour unless running remotely, and releases designer
' components on disposal.
Partial Public Class frmCRMCustomers
    Inherits System.Windows.Forms.Form

#Region "Variables"


    Dim myCurrentRecNo As Integer = 1
    Dim myNewMode As Boolean = False

    Dim myStatusUpdated As Boolean = False
    Dim myCustomerTypeUpdated As Boolean = False
    Dim myRetailOutletUpdated As Boolean = False
    Dim myCreditCodeUpdated As Boolean = False
    Dim myManagerCodeUpdated As Boolean = False
    Dim myCountryCodeUpdated As Boolean = False


    Dim mySourceMasterUpdated As Boolean = False
    Dim mySourceDetailUpdated As Boolean = False

    Dim myOldAccountNo As String = ""

    Dim bOrdTypeChange As Boolean = False
    Dim bProdTypeChange As Boolean = False
    Dim bRangeTypeChange As Boolean = False

#End Region

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)

        MyBase.OnPaintBackground(e)
        ' From here any error in building or using the brush is ignored and painting carries on,
        ' so a failure leaves only the base background.
        On Error Resume Next
        Dim grBrush As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
           Color.White, Drawing.Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), 45.0F)

        ' When bRemote is True the gradient fill is skipped.
        If s3GBCode.bRemote = False Then
            e.Graphics.FillRectangle(grBrush, Me.ClientRectangle)
        End If

        ' The brush is released on every paint, whether or not it was used.
        grBrush.Dispose()


    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' Components are released only on explicit disposal, not from the finalizer.
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
