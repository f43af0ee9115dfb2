''' <summary>
''' Hosts one saw queue per machine as tabs. FormStart sets the parent's bmysawqueue flag, then
''' loadSawLists reads agMACHINES by name and embeds a new frmSawQueue form in a tab for each row.
''' Disposing the form clears that flag again, and on load every control gets a hover handler that
''' opens help. mymum and myDad must both be set before FormStart, since it uses mymum and the
''' loader uses myDad's connections.
''' </summary>
Public Class frmManuSawQueue
    Public mymum As frmBellerophon
    Public MainForm As System.Windows.Forms.Form
    Public myDad As frmBellerophon

  Private myMonth As Int16 = 0
  Private MyDate As Date
  Dim loadin As Boolean = False
  ''' <summary>
  ''' Fills the client area with a diagonal gradient from white to the shared standard colour,
  ''' skipped when s3GBCode.bRemote is set; On Error Resume Next lets painting continue if a step
  ''' fails.
  ''' </summary>
  Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
    MyBase.OnPaintBackground(e)

    On Error Resume Next
    'Create the gradient brush
    Dim brush As System.Drawing.Drawing2D.LinearGradientBrush = New _
        System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, _
            Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)

    'Draw the gradient on the form surface
    If Not s3GBCode.bRemote Then
      e.Graphics.FillRectangle(brush, Me.ClientRectangle)
    End If
    brush.Dispose()
  End Sub

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()


  End Sub

  ''' <summary>
  ''' The Try absorbs the error raised when mymum was never assigned.
  ''' </summary>
  Private Sub frmDispSched_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
    Try
      mymum.bmysawqueue = False
    Catch ex As Exception

    End Try

  End Sub

  Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    s3GBCode.Skin(Me)

  End Sub
  Public Sub FormStart()
    mymum.bmysawqueue = True
    loadSawLists()
  End Sub
  Public Sub loadSawLists()

    Dim oda As OleDb.OleDbDataAdapter
    Dim strSql As String = ""
    Dim rsTemp = New ADODB.Recordset
    Dim machinesTable As DataTable
    strSql = "SELECT sSYSMACHINES, sMNAME " & _
                  "FROM agMACHINES " & _
                   "ORDER BY sMNAME asc"

    Try
    rsTemp.Open(strSql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

    oda = New OleDb.OleDbDataAdapter(strSql, myDad.myOleConnection)
    machinesTable = New DataTable("saw lists")
    oda.Fill(machinesTable)
    If rsTemp.RecordCount > 0 Then
      rsTemp.MoveFirst()
      Do While Not rsTemp.EOF()
        Dim A As New TabPage
        Dim CLType As String
        Dim CtrlObject As Object
        Dim sTypeName As String
        Dim objType As Object
        CLType = "frmSawQueue"
        CtrlObject = CType(New Object(), Object)

        ' The child form is created by reflection from the product name plus frmSawQueue; GetType
        ' ignores case and throws if the type is absent, and the Finally below still runs.
        sTypeName = System.Windows.Forms.Application.ProductName + "." + CLType
        objType = Type.GetType(sTypeName, True, True)
        CtrlObject = CType(Activator.CreateInstance(objType), Form)

        ' Members are set late-bound through Object; TopLevel False lets the form sit inside the
        ' tab page, and Saw receives the machine key.
        CtrlObject.TopLevel = False
        CtrlObject.Dock = DockStyle.Fill
        CtrlObject.Visible = True
        CtrlObject.myDad = Me.myDad
        CtrlObject.Saw = rsTemp.Fields("sSYSMACHINES").Value.ToString
        A.Controls.Add(CtrlObject)
        A.ToolTipText = "Double click to close"
        A.Text = rsTemp.Fields("sMNAME").Value.ToString
        CtrlObject.FormStart()
        tcSAWS.TabPages.Add(A)

        rsTemp.MoveNext()
      Loop
    End If
    Finally
      ' State 1 is adStateOpen, so a failure before or during Open does not raise a second error
      ' here.
      If rsTemp.State = 1 Then rsTemp.Close()
    End Try
  End Sub


  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub
  Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
    Dim sHelp As String
    Try

      sHelp = CStr(sender.text)
    Catch ex As Exception
      sHelp = "Help"
    End Try
    ' A sender whose text cannot be read, or is empty, gets the title Help.
    If sHelp = "" Then sHelp = "Help"
    Call s3GBCode.ShowHelp(Me.Name, CStr(sender.Name), myDad, sHelp, Nothing)

  End Sub
  ''' <summary>
  ''' Recurses depth-first so nested controls, not just direct children, get DoHelp on MouseHover.
  ''' </summary>
  Private Sub ItterateControls(ByVal ParentCont As Control)

    For Each ctl As Control In ParentCont.Controls
      If ctl.Controls.Count > 0 Then
        Call ItterateControls(ctl)
      End If
      Try
        AddHandler ctl.MouseHover, AddressOf DoHelp
      Catch ex As Exception
      End Try
    Next

  End Sub
  Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Call ItterateControls(Me)
  End Sub

End Class
