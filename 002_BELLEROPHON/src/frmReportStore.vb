' Defines a report-store window whose shown part declares its controls, some of them DevExpress
' editors and tabs, builds them in the constructor and releases them on disposal. The controls are
' WithEvents fields, so handlers elsewhere in the class can bind to their events through Handles
' clauses. Background painting is overridden to lay a diagonal gradient over the whole client
' area, running from white to a colour built from the shared stdCRed, stdCGreen and stdCBlue
' values. The gradient is drawn only while bRemote is False; otherwise the form keeps the plain
' background painted by the base class.
Partial Public Class frmReportStore
    'this class manages basic viewing and manipulation of report folders and files
    Inherits System.Windows.Forms.Form

    Public mymum As mySysMenu
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents lblRepCount As System.Windows.Forms.Label
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents txtRepName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents cbSys As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents bttnHelpTransfer As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cboxCol As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblCOLID As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents lvProdConv As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEdgeConvert As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents benProgBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnIntakeAnal As DevExpress.XtraEditors.SimpleButton
    Public myDad As frmBellerophon

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, which is an explicit
        ' Dispose call rather than the finalizer.
        If disposing Then
            ' components stays Nothing when the form holds no designer components, so this check
            ' avoids a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so the form's own window resources are freed even when
        ' components is Nothing.
        MyBase.Dispose(disposing)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents lviewReports As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnImportNew As System.Windows.Forms.Button
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnImportUpdate As System.Windows.Forms.Button
    Friend WithEvents txtNewRepName As System.Windows.Forms.TextBox
    Friend WithEvents pMain As System.Windows.Forms.Panel

#End Region

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any paint error is skipped rather than raised. For example, a zero-width client area
        ' makes the brush constructor throw, and the remaining lines then run with b unset, with
        ' their own errors ignored too.
        On Error Resume Next

        ' With BackwardDiagonal the white end sits at the upper right and the colour end at the
        ' lower left. Each of the three colour values must lie between 0 and 255, or FromArgb
        ' throws and the error is skipped as above.
        Dim b As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then
            e.Graphics.FillRectangle(b, Me.ClientRectangle)
        End If
        ' The brush is created and disposed on every paint, whether or not it was used to fill.
        b.Dispose()


    End Sub
End Class
