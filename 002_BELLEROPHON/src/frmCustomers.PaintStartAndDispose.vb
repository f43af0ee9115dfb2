' Paints the customer form's background as a diagonal gradient from white to a colour taken from
' s3GBCode, resets the form's record position and change flags before its controls are built, and
' disposes the designer component list when the form is disposed.
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' Any error while building the brush or filling is skipped, leaving the background the
        ' base call already drew.
        On Error Resume Next

        Dim myBrush As New Drawing2D.LinearGradientBrush( _
        Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), _
        Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is True the gradient fill is skipped.
        If s3GBCode.bRemote = False Then
            e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        End If
        myBrush.Dispose()

    End Sub

    Public Sub New()
        MyBase.New()

        ' Starts at record 1, outside new-record mode, with every change flag False.
        myCurrentRecNo = 1
        myNewMode = False
        myStatusUpdated = False
        myCustomerTypeUpdated = False
        myRetailOutletUpdated = False
        myCreditCodeUpdated = False
        myManagerCodeUpdated = False
        myCountryCodeUpdated = False
        mySourceMasterUpdated = False
        mySourceDetailUpdated = False

        myOldAccountNo = ""
        bOrdTypeChange = False
        bProdTypeChange = False
        bRangeTypeChange = False

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The component list is disposed only on an explicit dispose and only if it exists;
            ' the base class's Dispose is called in every case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
