' Sets up the label designer and handles placing items on its label panel: startup wiring, a
' database check on field names, mouse dragging and adding of text fields, adding bar code images,
' and listing the labels that use a bar code. formStart runs with bLoading set, and the drag
' handler only flags changes while bLoading is False. New text fields are placed under the last
' control in pnlLabel's collection, and new bar codes under the lowest control. Bar code formulas
' and label data are read through the connection held by myDAD.
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports System.Security.AccessControl

Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub formStart()
        ' While bLoading is True, myTextBox_MouseMove does not set bUpdateMade, so positioning
        ' done during startup is not counted as an edit.
        bLoading = True
        resizeLabel()
        btnResizeLab.Visible = False
        Me.cbLabels.SelectedItem = ""
        Me.cbLabels.SelectedIndex = 0
        getLabels()
        Me.spCLabel.PanelVisibility = SplitPanelVisibility.Panel1
        Me.pnlLabel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.pnlLabel.BackColor = Color.White
        ' The SQL tool form is hosted as a child control, so TopLevel must be False before it is
        ' added to Panel2; myDad is assigned before FormLoad runs.
        Dim myWin As frmSQLTool = New frmSQLTool
        myWin.TopLevel = False
        myWin.Dock = DockStyle.Fill
        myWin.Visible = True
        myWin.myDad = myDAD
        Me.splCSQLTool.Panel2.Controls.Clear()
        Me.splCSQLTool.Panel2.Controls.Add(myWin)
        myWin.FormLoad()
        myfrmSQLTool = myWin

        Me.RadioGroup1.SelectedIndex = 0
        popSQLGrid()
        ' A handle of -1 leaves no row focused after popSQLGrid fills the grid.
        Me.grdViewBaseSQL.FocusedRowHandle = -1
        Me.btnNewBC.Enabled = True
        Me.chParams.Visible = True
        Me.chParams.Enabled = True
    End Sub

    ''' <summary>
    ''' Counts AGSTOCKLABEL rows whose SFIELDNAME equals lName, using a positional OleDb parameter.
    ''' A null name is sent as an empty string, and any count above zero returns True.
    ''' </summary>
    Function alreadyOnLabel(ByVal lName As String) As Boolean
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = Me.myDAD.myOleConnection
        cmd.CommandText = "SELECT COUNT(SFIELDNAME) FROM AGSTOCKLABEL WHERE SFIELDNAME = ?"
        cmd.Parameters.AddWithValue("@SFIELDNAME", If(lName, ""))
        If s3GBCode.FixNullInt(cmd.ExecuteScalar) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub myTextBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Cursor.Current = Cursors.SizeAll
            ' Turns screen mouse coordinates into pnlLabel coordinates by subtracting the ribbon,
            ' nav bar, splitter and panel offsets. For example, mouse X 600 with nbcMain width
            ' 200, splitter 150 and panel X 10 gives Left 240. Sender is late bound, so any
            ' control with Top and Left can be dragged.
            sender.top = MousePosition.Y - Me.myDAD.ribsMain.Height - Me.myDAD.PanelControl1.Location.Y - Me.pnlLabel.Location.Y
            sender.left = MousePosition.X - (Me.myDAD.nbcMain.Width + Me.splCLabel.SplitterPosition + Me.pnlLabel.Location.X)
            Me.TextBox1.Text = "M X: " & MousePosition.X & " - M Y: " & MousePosition.Y
            If Not bLoading Then
                Me.bUpdateMade = True
            End If
        End If

    End Sub

    Private Sub myTextBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' A left click adds a new TextEdit to pnlLabel that carries the sender's text, shows it as
        ' a tooltip and gets its own key and move handlers.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim newTextBox1 As New DevExpress.XtraEditors.TextEdit
            newTextBox1.Text = sender.text
            newTextBox1.ShowToolTips = True
            newTextBox1.ToolTipController = Me.ToolTipController1
            newTextBox1.ToolTip = newTextBox1.Text
            AddHandler newTextBox1.KeyDown, AddressOf myTextBox_KeyDown
            AddHandler newTextBox1.KeyUp, AddressOf myTextBox_KeyUp
            AddHandler newTextBox1.MouseMove, AddressOf myTextBox_MouseMove2
            Dim locY As Integer
            Dim locX As Integer

            ' The new field goes 15 pixels below the last control in the collection, at the same
            ' X, and a coordinate outside the panel falls back to 5. For example, a last control
            ' at Y 40 with height 20 gives Y 75.
            If Me.pnlLabel.Controls.Count > 0 Then
                Dim prevControl As Object = Me.pnlLabel.Controls(Me.pnlLabel.Controls.Count - 1)
                locX = prevControl.location.x
                locY = (prevControl.location.y + prevControl.height) + 15
                If locX < 0 Or locX > Me.pnlLabel.Width Then
                    locX = 5
                End If
                If locY < 0 Or locY > Me.pnlLabel.Height Then
                    locY = 5
                End If
            Else
                locX = 5
                locY = 5
            End If

            Dim eventFont As System.Drawing.FontStyle
            eventFont = System.Drawing.FontStyle.Regular

            Dim ChecBold As Boolean = chBold.Checked
            Dim ChecItalic As Boolean = chItalic.Checked
            Dim ChkUnderLine As Boolean = chUnderLine.Checked

            ' The style is built by OR-ing flags from the three check boxes, so Bold plus
            ' Underline gives Bold Or Underline.
            If ChecBold Then
                eventFont = System.Drawing.FontStyle.Bold
            End If
            If ChecItalic Then
                If eventFont <> FontStyle.Regular Then
                    eventFont = eventFont Or FontStyle.Italic
                Else
                    eventFont = FontStyle.Italic
                End If
            End If
            If ChkUnderLine Then
                If eventFont <> FontStyle.Regular Then
                    eventFont = eventFont Or FontStyle.Underline
                Else
                    eventFont = FontStyle.Underline
                End If
            End If

            newTextBox1.Width = 100

            newTextBox1.Location = New Point(locX, locY)
            Me.pnlLabel.Controls.Add(newTextBox1)

            txtContData.Text = newTextBox1.Text
            ' The Tag of a fresh TextEdit is Nothing, which compares equal to "" here, so a new
            ' field is tagged "Database Field".
            If newTextBox1.Tag = "" Then
                newTextBox1.Tag = "Database Field"
            End If
            txtContType.Text = newTextBox1.Tag

            ' cbFontSize.Text must convert to Single, or CType throws.
            newTextBox1.Font = New Drawing.Font(fontPicker.Font.FontFamily, CType(cbFontSize.Text, Single), eventFont, GraphicsUnit.Point)

            If locX < 0 Then
                locX = 5
            End If
            If locY < 0 Then
                locY = 5
            End If

            newTextBox1.Visible = True
        End If

    End Sub

    Private Sub myTextBox_MoveOnLabel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' e.X and e.Y are relative to the sender itself, and they become its new Location.
            sender.location = New Point(e.X, e.Y)

        End If

    End Sub

    Private Sub btnBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarCode.Click
        sender.Focus()

        ' Each checked bar code name gets its own PictureBox. Its formula is looked up by name,
        ' with single quotes doubled for the SQL text.
        If Me.chLBBarCodes.CheckedItems.Count > 0 Then
            Dim iCount As Integer
            For iCount = 0 To Me.chLBBarCodes.CheckedItems.Count - 1
                Dim myBarCodeVal As String = Me.chLBBarCodes.CheckedItems(iCount).ToString
                Dim newPic1 As New System.Windows.Forms.PictureBox
                AddHandler newPic1.MouseMove, AddressOf myBarCodeBox_MouseMove
                AddHandler newPic1.DoubleClick, AddressOf Me.myBarCodeBox_DoubleClick
                AddHandler newPic1.MouseDown, AddressOf myBarCodeBox_MouseDown
                Dim oBarCode As New IDAutomation.Windows.Forms.LinearBarCode.Barcode
                oBarCode.DataToEncode = s3GBCode.GetText("SBCFORMULA", "AGSTOCKLABELBARCODE", "SBCNAME='" & Replace(myBarCodeVal, "'", "''") & "'", myDAD)
                Dim myBarCodeImage As System.Drawing.Imaging.Metafile = oBarCode.Picture
                Dim lowLoc As Integer = 0

                Dim i As Integer = 0
                ' Finds the largest top edge among pnlLabel's controls, and the picture is set 30
                ' pixels below it at X 0. For example, controls at Y 10 and 80 give Y 110.
                For i = 0 To Me.pnlLabel.Controls.Count - 1
                    If Me.pnlLabel.Controls(i).Location.Y > lowLoc Then
                        lowLoc = Me.pnlLabel.Controls(i).Location.Y
                    End If
                Next

                newPic1.Location = New Point(0, lowLoc + 30)
                newPic1.Tag = myBarCodeVal
                newPic1.BackColor = Color.White
                newPic1.SizeMode = PictureBoxSizeMode.Zoom
                newPic1.Image = myBarCodeImage

                newPic1.BorderStyle = BorderStyle.FixedSingle
                newPic1.Width = 400

                ' The finished picture is handed to findSpace; this method does not add it to
                ' pnlLabel itself.
                findSpace(newPic1)

            Next iCount
        Else
            s3GBCode.cMsgBoxOK("OK", "No bar code has been selected.", "No Bar Code Selected", True, True)
        End If

    End Sub

    Sub getBCForms(ByVal BCID As Integer)
        ' BCID is concatenated as an integer. The join gives one row per matching agSTOCKLABEL
        ' row, so a label name can appear more than once.
        Dim getViewSQL As String = "SELECT agLABELTABLES.sLabelName AS [Label Name] FROM agLABELTABLES INNER JOIN agSTOCKLABEL ON agLABELTABLES.sysLabelTables = agSTOCKLABEL.sysLabelTables WHERE SBCFORMULAID = " & BCID

        Dim tblDA As New OleDb.OleDbDataAdapter(getViewSQL, myDAD.myOleConnection)
        Dim tbl As New DataTable
        tblDA.Fill(tbl)

        gcBarCodeForms.DataSource = tbl

    End Sub

End Class
