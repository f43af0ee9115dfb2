Partial Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents cboxSearchType As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelLvlLoc As System.Windows.Forms.Button
    Friend WithEvents btnReadOnlyAccess As System.Windows.Forms.Button
    Friend WithEvents pDetailsHide As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents lCommCost1 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents lRetCost1 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents lType As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents cbRE As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BtnUp As System.Windows.Forms.Button
    Friend WithEvents BtnDown As System.Windows.Forms.Button
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents btnMoveBomDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveBomUp As System.Windows.Forms.Button
    Friend WithEvents pCollSetFreq As System.Windows.Forms.Panel
    Friend WithEvents lCollSetFreq As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents btnLUCollSetFreq As System.Windows.Forms.Button
    Friend WithEvents lWeight As System.Windows.Forms.Label
    Friend WithEvents chkboxPostalItem As System.Windows.Forms.CheckBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents chkUnpublish As System.Windows.Forms.CheckBox
    Friend WithEvents ExpiryDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents explbl As System.Windows.Forms.Label
    Friend WithEvents expclear As System.Windows.Forms.Button
    Friend WithEvents expChkBox As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_EDGE_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_EDGE_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_EDGE_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_EDGE_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_GROOVE_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_GROOVE_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_GROOVE_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_GROOVE_3 As System.Windows.Forms.Label
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' call the base class's method first
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim r1 As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then
            e.Graphics.FillRectangle(r1, Me.ClientRectangle())
        End If
        r1.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        myPage = New DevExpress.XtraTab.XtraTabPage()
        SaveChanges = False
        myHighLightColor = Color.Yellow
        myImgList = New System.Windows.Forms.ImageList()
        globEdit = False
        bSwitchBack = True
        iTimeOutInterval = 300

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lZDim As System.Windows.Forms.Label
    Friend WithEvents lYDim As System.Windows.Forms.Label
    Friend WithEvents lXdim As System.Windows.Forms.Label
    Friend WithEvents xl14 As System.Windows.Forms.Label
    Friend WithEvents xl13 As System.Windows.Forms.Label
    Friend WithEvents xl12 As System.Windows.Forms.Label

#End Region

End Class
