''' <summary>
''' Lets a user generate a six-letter uppercase code, pick a sales-enabled staff member from s3STAFF
''' and store the pair as an unused row in s3SECCODES. Staff are read lazily on the first drop-down,
''' and the insert parses the staff ID back out of the chosen item's text. On load the form is
''' skinned and every control gets a hover handler that opens help. When pMain is disposed, the
''' owner's bSecCodes flag is cleared and DelUserScreen is called. myDad must be set before the list
''' opens or a code is saved, because its connections are used.
''' </summary>
Public Class frmSecCode

    ''' <summary>
    ''' Supplies the ADODB and OleDb connections and is passed to GetNewSeed, ShowHelp and
    ''' DelUserScreen.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only its bSecCodes flag is touched, and only when pMain is disposed.
    ''' </summary>
    Public myMum As frmSalesOrds

    Private Shared ReadOnly SecureRandom As New System.Security.Cryptography.RNGCryptoServiceProvider()

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e) ' let the base class draw first.

        ' Any drawing failure is skipped, leaving the base background already painted.
        On Error Resume Next

        ' Now draw our custom gradient background.
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush( _
                            ClientRectangle, _
                            Color.White, _
                            Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
                            System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(brush, ClientRectangle)

        ' Make sure you dispose of the brush to prevent memory leaks. 
        brush.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

    End Sub

    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Private Sub pMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles pMain.Disposed
        ' Each step has its own Try, so a missing myMum cannot stop DelUserScreen from running.
        Try
            Me.myMum.bSecCodes = False
        Catch ex As Exception


        End Try
        Try
            DelUserScreen(Me.Tag, Me.myDad, 0)
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Four random bytes form an unsigned integer, reduced modulo the range width. SecureNext(65,
    ''' 91) has a width of 26, so it yields 65 to 90. maxValue must exceed minValue: a zero width
    ''' makes Mod throw, and a negative width overflows CUInt.
    ''' </summary>
    Private Shared Function SecureNext(ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
        Dim bytes(3) As Byte
        SecureRandom.GetBytes(bytes)
        Return minValue + CInt(BitConverter.ToUInt32(bytes, 0) Mod CUInt(maxValue - minValue))
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim p As Integer

        Dim cntr As Int16

        'Using a loop will let you create as many
        'keys as you'll need in one execution.

        For cntr = 0 To 100

            ' The codes 65 to 90 are ASCII A to Z. Each pass restarts tbCode from one letter, so
            ' only the last pass's six letters remain.
            p = SecureNext(65, 91)
            tbCode.Text = Chr(p)

            p = SecureNext(65, 91)
            tbCode.Text = tbCode.Text + Chr(p)

            p = SecureNext(65, 91)
            tbCode.Text = tbCode.Text + Chr(p)

            p = SecureNext(65, 91)
            tbCode.Text = tbCode.Text + Chr(p)

            p = SecureNext(65, 91)
            tbCode.Text = tbCode.Text + Chr(p)

            p = SecureNext(65, 91)
            tbCode.Text = tbCode.Text + Chr(p)
        Next
    End Sub

    Private Sub cbStaff_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbStaff.DropDown
        ' The list loads once. An empty result leaves it empty, so the next drop-down queries
        ' again.
        If cbStaff.Items.Count < 1 Then
            Dim SQLQ As String
            SQLQ = "SELECT (UPPER(SURNAME)+', '+(FORENAME))as NAME,SYSID from s3STAFF WHERE CANSELL='true' ORDER by SURNAME"
            Dim AddExpensesetsRS As ADODB.Recordset
            AddExpensesetsRS = New ADODB.Recordset
            AddExpensesetsRS.ActiveConnection = myDad.myConnection
            Try
                AddExpensesetsRS.Open(SQLQ)
                ' MoveFirst on an empty recordset raises an error, which the Catch swallows.
                AddExpensesetsRS.MoveFirst()
                Do While Not AddExpensesetsRS.EOF
                    ' The format "SURNAME, Forename : SYSID" is what btCreateBox_Click parses.
                    cbStaff.Items.Add(AddExpensesetsRS.Fields("NAME").Value.ToString + " : " + AddExpensesetsRS.Fields("SYSID").Value.ToString)
                    AddExpensesetsRS.MoveNext()
                Loop
            Catch er As Exception

            Finally
                ' A failed Open leaves the recordset closed, so Close runs only when it is open.
                If AddExpensesetsRS.State = ADODB.ObjectStateEnum.adStateOpen Then AddExpensesetsRS.Close()
            End Try
        End If
    End Sub

    Private Sub btCreateBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCreateBox.Click
        If cbStaff.Text <> "" And tbCode.Text <> "" Then
            Dim cm As New OleDb.OleDbCommand
            Dim SQLQ As String
            Dim StaffID As String = ""
            ' Takes the text after ": ". For "SMITH, John : 42", the colon is at 13, so Mid starts
            ' at 15 for 3 characters, giving "42".
            StaffID = Mid(cbStaff.Text, InStr(cbStaff.Text, ":") + 2, cbStaff.Text.Length - InStr(cbStaff.Text, ":"))
            SQLQ = "INSERT INTO s3SECCODES (SYSID,sSTAFFID,sCODE,sUSED) VALUES (?,?,?,'FALSE')"
            ' OleDb parameters are positional, so they must be added in placeholder order: SYSID,
            ' staff ID, code.
            cm.Parameters.AddWithValue("?", GetNewSeed(myDad))
            cm.Parameters.AddWithValue("?", StaffID)
            cm.Parameters.AddWithValue("?", tbCode.Text)

            Try
                cm.CommandText = SQLQ
                cm.Connection = myDad.myOleConnection
                cm.ExecuteScalar()
                ' The code is cleared only after a successful insert, so after a failure the user
                ' can retry with the same code.
                tbCode.Text = ""
            Catch ex As Exception
                cMsgBoxOK("OK", "Quote error 0x3263291974", "Error cannot create code!", True, True)
            End Try

        Else
            cMsgBoxOK("OK", "Select a Staff Memeber and Code", "Error cannot create code!", True, True)
        End If
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim strSender As String
        Try
            ' sender is late-bound, and a control with no Text property falls back to "Help".
            strSender = sender.text
        Catch ex As Exception
            strSender = "Help"
        End Try

        If strSender = "" Then strSender = "Help"
        ShowHelp(Me.Name, sender.Name, Me.myDad, strSender, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each c As Control In ParentCont.Controls
            ' Children are handled first through recursion, then the control itself gets its
            ' handler.
            If c.Controls.Count > 0 Then ItterateControls(c)
            ' at this point, either 
            '  the control has no 
            '   child controls
            ' -or-
            '  is aready processed 
            ' so do whaever you like 
            ' in this case, assign an 
            ' event handler for mouse hover
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next c
    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load is also handled by frmBlank_Activated, which applies the skin.
        ItterateControls(Me)
    End Sub
End Class
