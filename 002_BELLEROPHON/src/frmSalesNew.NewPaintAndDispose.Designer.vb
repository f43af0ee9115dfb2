Partial Class frmSalesNew
    Inherits System.Windows.Forms.Form

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents lblNewOrderHeading As System.Windows.Forms.Label
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnLUPaymentMethod As System.Windows.Forms.Button
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents btnChangeHandles As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader67 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader68 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnLUAliases As System.Windows.Forms.Button
    Friend WithEvents btnLUAliases1 As System.Windows.Forms.Button
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents btnPOSearch As System.Windows.Forms.Button
    Friend WithEvents cboxTextOpts As System.Windows.Forms.ComboBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents btnStartNew As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Paints the form background as a diagonal gradient, white at the upper right fading to the
    ''' house colour at the lower left.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The base paint runs first, so in a remote session, where the gradient fill is skipped,
        ' the plain BackColor still shows.
        MyBase.OnPaintBackground(e)
        ' Any error while drawing is skipped so that painting never raises. For example,
        ' Color.FromArgb throws if stdCRed, stdCGreen or stdCBlue is outside 0 to 255.
        On Error Resume Next
        Dim backBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' The gradient fill happens only when bRemote is False.
        If Not s3GBCode.bRemote Then
            e.Graphics.FillRectangle(backBrush, Me.ClientRectangle)
        End If
        ' The brush holds a GDI+ handle and is created on every paint, so it is released here on
        ' both the remote and local paths.
        backBrush.Dispose()
    End Sub

    ''' <summary>
    ''' All state fields are reset before InitializeComponent. Handlers wired through WithEvents can
    ''' fire while controls are being built, and they then see these defaults.
    ''' </summary>
    Public Sub New()
        CodeTextChanged = False
        myNewMode = False
        ' iOrdNo is given the string "0", not a number.
        iOrdNo = "0"
        sOldOutletName = ""
        bOrderLocked = False
        bWebOrder = False
        bCalcPrices = True
        bUseOutletDisc = False
        iOutletID = 0L
        bReturnsOrder = False
        bRecChanges = False
        sOrderWtop = ""
        sOrderDoorHandle = ""
        sOrderDrawerHandle = ""
        myOldDiscPrice = 0.0
        myOldItemType = ""
        myOldListPrice = 0.0
        myOldQty = 0
        myOldWtopLen = 0.0
        myOldWtopDepth = 0.0
        PlanitItemErrors = False
        chgSalesPerson = False
        chgContactPerson = False
        chgDefRange = False
        chgDefCarcass = False
        chgDefHandle = False
        chgSourceMaster = False
        chgSourceDetail = False
        chgCustAge = False
        chgOrdStatus = False
        chgOrdProgress = False
        chgLevel1 = False
        chgLevel2 = False
        chgLevel3 = False
        chgLevel4 = False
        chgLevel5 = False
        chgLevel6 = False
        chgLevel7 = False
        chgFOC1 = False
        chgFOC2 = False
        iSalesPersonID = 0L
        iContactPersonID = 0L
        iDefRangeID = 0L
        iDefCarcassID = 0L
        iDefWorktopID = 0L
        iDefHandleID = 0L
        iDefDrawerHandleID = 0L
        iSourceMasterID = 0L
        iSourceDetailID = 0L
        iPaymentMethodID = 0L
        iCustAgeID = 0L
        iOrderStatusID = 0L
        iOrderProgressID = 0L
        iLevel1ID = 0L
        iLevel2ID = 0L
        iLevel3ID = 0L
        iLevel4ID = 0L
        iLevel5ID = 0L
        iLevel6ID = 0L
        iLevel7ID = 0L
        iFOC1ID = 0L
        iFOC2ID = 0L
        iItemRangeID = 0L
        iItemCarcassID = 0L
        iItemHandleID = 0L
        iItemDrawerHandleID = 0L
        bItemsAmended = False
        bLIVEFOC1 = False
        bLIVEFOC2 = False
        sOrdTown = ""
        ' myDefForm and myCollForm start as empty forms. The flags on the next lines start at
        ' False.
        myDefForm = New Form()
        myCollForm = New Form()
        bDefAdded = False
        bCollAdded = False
        sSalesCalcCusts = ""
        sSalesUseOutletDisc = ""
        myPhantomItemTypes = ""
        bCalcVAT = True
        iCustTypeID = 0L
        sIgnoreNOTREQCheck = ""
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call. From a finalizer it is False, and
        ' the managed components must not be touched then.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed last, after the components this class owns.
        MyBase.Dispose(disposing)
    End Sub
End Class
