''' <summary>
''' Shows one flat button per page of a linked TabControl in place of its tabs, and a title label
''' that follows the selected page. Setting TabControlLink resets every button colour to red and
''' calls SetButtons, which rebuilds all buttons from the pages. Clicking a button selects its page,
''' rebuilds the buttons again and sets the title.
''' </summary>
Public Class myTabChanger

#Region " Override "
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' Any error from the drawing below is skipped, for example a brush built from a zero-sized
        ' client rectangle.
        On Error Resume Next

        Dim lgb As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, System.Drawing.Color.White, System.Drawing.Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then
            e.Graphics.FillRectangle(lgb, Me.ClientRectangle)
        End If
        lgb.Dispose()
    End Sub
#End Region

    Private MyTabControl As TabControl
    Private myColArray As Color()

    ''' <summary>
    ''' The index is the tab page index and must be below the array length set by TabControlLink.
    ''' </summary>
    Default Public Property ButtonColour(ByVal num As Int16) As Color
        Get
            Return Me.myColArray(num)
        End Get
        Set(ByVal Value As Color)
            Me.myColArray(num) = Value
        End Set
    End Property

    Public Property TabControlTitle() As String
        Get
            Return Me.S3WinTop1.lblTitle.Text
        End Get
        Set(ByVal Value As String)
            Me.S3WinTop1.lblTitle.Text = Value
        End Set
    End Property

    Public Property TabControlLink() As TabControl
        Get
            Return Me.MyTabControl
        End Get
        Set(ByVal Value As TabControl)
            Me.MyTabControl = Value
            ' ReDim takes an upper bound, so the array holds one entry more than there are pages.
            ReDim myColArray(Value.TabPages.Count)
            For x As Int16 = 0 To Value.TabPages.Count - 1
                Me.myColArray(x) = Color.Red
            Next
            Call Me.SetButtons()
        End Set
    End Property

    Private WithEvents mBut As Button
    Public Sub SetButtons()
        ' The old buttons are copied out before Clear so that each one and its font can still be
        ' disposed.
        Dim oldButs(Me.pButtons.Controls.Count - 1) As Control
        Me.pButtons.Controls.CopyTo(oldButs, 0)
        Me.pButtons.Controls.Clear()
        For Each oldBut As Control In oldButs
            Dim oldFont As Font = oldBut.Font
            oldBut.Dispose()
            oldFont.Dispose()
        Next

        ' Pages are added from last to first so that page 0 docks at the far left. For example, a
        ' width of 401 with 4 pages gives (400 / 4) - 1 = 99 per button.
        For x As Int32 = (Me.MyTabControl.TabCount - 1) To 0 Step -1
            mBut = New Button
            mBut.Text = Me.MyTabControl.TabPages(x).Text
            Me.S3WinTop1.lblTitle.Text = Me.MyTabControl.TabPages(x).Text
            mBut.Dock = DockStyle.Left
            mBut.FlatStyle = FlatStyle.Flat
            mBut.Width = (Me.MyTabControl.Width - 1) / Me.MyTabControl.TabPages.Count - 1
            mBut.Height = 32
            mBut.Visible = True
            ' Tag keeps the page index that MyButton_Click reads back.
            mBut.Tag = x
            mBut.BackColor = Me.myColArray(x)
            If Not x = Me.MyTabControl.SelectedIndex Then
                mBut.Font = New Font(mBut.Font, Drawing.FontStyle.Regular)
            Else
                mBut.Font = New Font(mBut.Font, Drawing.FontStyle.Bold)
            End If
            Me.pButtons.Controls.Add(mBut)
            AddHandler mBut.Click, AddressOf MyButton_Click
        Next
        ' With no selected tab this throws, and the title keeps the text of page 0 from the loop.
        Try
            Me.S3WinTop1.lblTitle.Text = Me.MyTabControl.SelectedTab.Text
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub MyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click, mBut.Click
        Me.MyTabControl.SelectedIndex = Val(sender.tag)
        For x As Int16 = 0 To Me.pButtons.Controls.Count - 1
            Me.pButtons.Controls(x).Font = New Font(CType(sender, Button).Font, Drawing.FontStyle.Regular)
        Next
        sender.Font = New Font(CType(sender, Button).Font, Drawing.FontStyle.Bold)
        ' The rebuild replaces the fonts set above, so bold then follows SelectedIndex.
        Call SetButtons()

        ' The title is set again in upper case after the rebuild.
        Me.S3WinTop1.lblTitle.Text = UCase(Me.MyTabControl.TabPages(CInt(Val(sender.tag))).Text)
    End Sub

End Class
