Partial Class frmInvoices
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "
    Friend WithEvents chkboxShowOther As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UnSetAsInvoicedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pOrds As System.Windows.Forms.Panel
    Friend WithEvents btnCloseOrds As System.Windows.Forms.Button
    Friend WithEvents dgOrds As System.Windows.Forms.DataGridView
    Friend WithEvents btnCsale As System.Windows.Forms.Button
    Friend WithEvents lblOrdCount As System.Windows.Forms.Label
    Friend WithEvents cmsCopy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyListInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotInvoicedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private components As System.ComponentModel.IContainer
#End Region
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label

    '--------------------------------------------------------------
    ' Cambiar el color del background
    '--------------------------------------------------------------
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        On Error Resume Next

        Dim gbMain As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not s3GBCode.bRemote Then
            e.Graphics.FillRectangle(gbMain, Me.ClientRectangle)
        End If
        gbMain.Dispose()

    End Sub

    Private myInvColor As Color
    Private myNotInvColor As Color

#Region "Events"
    Public Sub New()
        MyBase.New()

        myInvColor = Color.Green
        myNotInvColor = Color.Red

        InitializeComponent()

    End Sub

    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel


    'Descarte del Form
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
