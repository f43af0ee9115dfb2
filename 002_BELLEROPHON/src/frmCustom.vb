' Lets the current user change their workspace: the background gradient colour, the skin, the
' wallpaper image and the default label and document printers. Each choice is applied to the
' owning main form (myDad) and saved to that user's row in s3USERCUSTOM, keyed by myDad.UserId.
' Settings go through myDad's OLE DB connection, except the image, which goes through an ADODB
' recordset on myDad.myConnection. Shared values such as stdCRed/stdCGreen/stdCBlue,
' cnstLBLPRINTER and cnstDOCPRINTER are updated along with the database, so the rest of the
' program sees a change without reloading. FormLoad is not tied to any event and must be called
' after myDad is set, to fill the controls from the stored settings.
Imports DevExpress.utils
Imports System
Imports System.IO
Imports System.Drawing.Drawing2D

Public Class frmCustom


    ''' <summary>
    ''' The main form whose connections, UserId, tab control, nav bar and look-and-feel every
    ''' handler here uses; it must be assigned before any of them run.
    ''' </summary>
    Public myDad As frmBellerophon
    Public Mainform As Form

    ''' <summary>
    ''' Paints a diagonal gradient from white to the user's stored colour over the whole client
    ''' area, so a new colour shows at the next repaint. When bRemote is true only the base
    ''' background is drawn, and any error during painting is skipped rather than raised.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next

        Dim myLinearGradientBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
                                                                            Color.White, _
                                                                            Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
                                                                            LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then
            e.Graphics.FillRectangle(myLinearGradientBrush, Me.ClientRectangle)
        End If

        ' The brush holds GDI resources, so it is disposed on every paint rather than kept.
        myLinearGradientBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Used only on dispose, to clear its bMyCust flag.
    ''' </summary>
    Public mymum As frmBellerophon

    ''' <summary>
    ''' Cancelling the colour dialog jumps to BadExit, so the swatch, the shared values and the
    ''' database all stay unchanged.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        If ColorDialog1.ShowDialog() = DialogResult.Cancel Then
            GoTo BadExit
        End If

        PictureBox2.BackColor = ColorDialog1.Color
        stdCRed = ColorDialog1.Color.R
        stdCGreen = ColorDialog1.Color.G
        stdCBlue = ColorDialog1.Color.B

        Dim ExecCMD As New OleDb.OleDbCommand

        ExecCMD.Connection = myDad.myOleConnection
        ' The Byte components (0–255) are concatenated as text, so a pick of R=10, G=20, B=30
        ' yields SET RGBRED=10,RGBBLUE=30,RGBGREEN=20.
        ExecCMD.CommandText = "UPDATE s3USERCUSTOM SET RGBRED=" & stdCRed.ToString & ",RGBBLUE=" & stdCBlue.ToString _
        & ",RGBGREEN=" & stdCGreen.ToString & " WHERE USERID=" & myDad.UserId.ToString

        ' A failed save is swallowed; the new colour still applies for this session.
        Try
            ExecCMD.ExecuteScalar()
        Catch ex As Exception

        End Try

        myDad.Refresh()

        ' Disposing index 1 shifts the later tabs down, so the loop removes every tab but the
        ' first (4 tabs means three disposals) before re-skinning the main form with the new
        ' colour.
        While myDad.xtcMain.TabPages.Count > 1
            myDad.xtcMain.TabPages(1).Dispose()
        End While

        Skin(myDad)

BadExit:
    End Sub

    ''' <summary>
    ''' Fills printer defaults first, then, for local sessions, the user's picture and saved skin,
    ''' falling back to the main form's current skin when none is stored. Any exception is
    ''' swallowed, so the controls can be left partly filled.
    ''' </summary>
    Sub FormLoad()

        Try

            getPrinter()

            If bRemote = False Then
                Dim img As Image
                Dim skinName As String

                img = GetUserPicture(myDad, myDad.UserId)
                skinName = GetText("SKINNAME", "s3USERCUSTOM", "USERID=" & myDad.UserId.ToString, myDad)
                If skinName <> "" Then
                    cboxSysMainCol.Text = skinName
                Else
                    cboxSysMainCol.Text = myDad.DefaultLookAndFeel1.LookAndFeel.SkinName
                End If
                ' Shown as an 80x72 thumbnail.
                If img Is Nothing = False Then PictureBox3.Image = ScaleImage(img, 80, 72)
            Else
                PictureBox3.Image = Nothing
                Me.pMain.Enabled = False
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' A cancelled dialog or an empty file name skips everything. Otherwise the image is shown,
    ''' copied to cnstFILEPATH, stored in the user's row and used for the welcome panel, and any
    ''' error is shown in a message box.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim fs As FileStream
        If OpenFileDialog1.ShowDialog() = DialogResult.Cancel Or OpenFileDialog1.FileName = "" Then GoTo BadExit

        Try
            fs = New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
            PictureBox3.Image = Image.FromStream(fs)
            'this is where we got a new one
            'we have to save straight away from here as we must not delete the file
            'we grabbed the image that was on the hard drive straight away
            'we get something from it and then immediately ditch the file!
            PictureBox3.Image.Save(cnstFILEPATH & "s3Wallpaper")
            fs.Close()

            ' Flags for the rest of the program that the wallpaper has been replaced.
            PaperChanged = True

            'Now push the file into the database
            Dim rs As New ADODB.Recordset
            Dim stream As New ADODB.Stream
            ' The dynamic, optimistically locked recordset lets the BACKIMAGE column be written in
            ' place; if the user has no row, MoveFirst raises and control passes to the message
            ' box.
            rs.ActiveConnection = myDad.myConnection

            'make sure we can update
            rs.Open(("SELECT TOP 1 * FROM s3USERCUSTOM " & "WHERE USERID=" & myDad.UserId.ToString), myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            'here we stream into it
            rs.MoveFirst()
            With stream
                '1 means adStreamTypeBinary
                .Type = 1
                .Open()
                .LoadFromFile(cnstFILEPATH & "s3Wallpaper")
                ' Read with no argument returns the whole binary stream as a byte array for the
                ' field.
                rs.Fields("BACKIMAGE").Value = .Read()
            End With

            rs.Update()
            rs.Close()
            stream.Close()

            ' Reloads the stored picture and scales it to the welcome panel's current size.
            myDad.pWelcome.BackgroundImage = ScaleImage(GetUserPicture(myDad, myDad.UserId), myDad.pWelcome.Width, myDad.pWelcome.Height)

        Catch ex As Exception

            cMsgBox("OK", "CANCEL", ex.ToString, "Error", False, False)

        End Try


BadExit:

    End Sub

    Private Sub pMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pMain.Paint

    End Sub

    Private Sub frmCustom_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure in the first (for example mymum being
    ''' Nothing) does not stop the screen entry keyed by Tag from being removed.
    ''' </summary>
    Private Sub frmCustom_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bMyCust = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub frmCustom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' Only the stored image is cleared; the current background is left as is, which is why the
    ''' message asks for a restart.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim ExecCMD As New OleDb.OleDbCommand

        ExecCMD.Connection = myDad.myOleConnection

        ExecCMD.CommandText = "UPDATE s3USERCUSTOM SET BACKIMAGE=null where USERID=" & myDad.UserId.ToString

        Try
            ExecCMD.ExecuteScalar()
            cMsgBoxOK("OK", "You need to quit out and reload for default to be set", "Reset Default Background", False, False)
        Catch ex As Exception

        End Try
        

    End Sub

    ''' <summary>
    ''' Clears the stored colour and restores the fixed default components, then closes the extra
    ''' tabs and re-skins, just as a new colour pick does. The defaults are applied only if the
    ''' update succeeds, since they sit inside the Try.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ExecCMD As New OleDb.OleDbCommand

        ExecCMD.Connection = myDad.myOleConnection

        ExecCMD.CommandText = "UPDATE s3USERCUSTOM SET RGBRED=null,RGBGREEN=null,RGBBLUE=null where USERID=" & myDad.UserId.ToString

        Try
            ExecCMD.ExecuteScalar()
            stdCRed = 156
            stdCGreen = 194
            stdCBlue = 236

            While myDad.xtcMain.TabPages.Count > 1
                myDad.xtcMain.TabPages(1).Dispose()
            End While
            Skin(myDad)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefLBLPrint.EditValueChanged

    End Sub

    ''' <summary>
    ''' DBNull.ToString gives an empty string, so a null or empty column shows "No default set." If
    ''' the user has no row the loop never runs and the boxes keep their previous text.
    ''' </summary>
    Private Sub getPrinter()

        Dim rs As New OleDb.OleDbCommand

        rs.Connection = myDad.myOleConnection
        rs.CommandType = CommandType.Text
        rs.CommandText = "SELECT DEFLBLPRINT, DEFDOCPRINT FROM s3USERCUSTOM WHERE USERID=" & myDad.UserId.ToString

        Dim dRead = rs.ExecuteReader

        Do While dRead.Read

            If dRead("DEFLBLPRINT").ToString.Length > 0 Then
                txtDefLBLPrint.Text = dRead("DEFLBLPRINT")
            Else
                txtDefLBLPrint.Text = "No default set."
            End If

            If dRead("DEFDOCPRINT").ToString.Length > 0 Then
                txtDefDOCPrint.Text = dRead("DEFDOCPRINT")
            Else
                txtDefDOCPrint.Text = "No default set."
            End If

        Loop
        dRead.Close()

    End Sub

    ''' <summary>
    ''' A new PrintDocument's settings name the system default printer, so that printer is
    ''' preselected while all installed printers are listed.
    ''' </summary>
    Sub displayPrinters()

        lstPrinters.Visible = True
        Dim s As String
        Dim myPrinterName As String

        Dim MyDoc As New System.Drawing.Printing.PrintDocument

        myPrinterName = MyDoc.PrinterSettings.PrinterName
        
        For Each s In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            lstPrinters.Items.Add(s)
            If s = myPrinterName Then lstPrinters.SelectedIndex = lstPrinters.Items.IndexOf(s)
        Next

    End Sub

    ''' <summary>
    ''' Reveals the printer list and type choice; Button3 is disabled afterwards, so the list is
    ''' filled once per visit.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        displayPrinters()
        rdoPrinterType.Visible = True
        Button3.Enabled = False
        Button4.Visible = True

    End Sub

    ''' <summary>
    ''' Index 0 of rdoPrinterType targets the label printer and index 1 the document printer. Quotes
    ''' in the name are doubled for the SQL literal, e.g. Lab's Printer becomes 'Lab''s Printer'.
    ''' The shared value changes at once, while queryDOC holds the confirmation text.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim queryLBL As String
        queryLBL = ""

        Dim queryDOC As String
        queryDOC = ""

        If rdoPrinterType.SelectedIndex = 0 Then

            queryLBL = "UPDATE s3USERCUSTOM SET DEFLBLPRINT = '" + Replace(CStr(lstPrinters.SelectedItem), "'", "''") + "' WHERE USERID=" + myDad.UserId.ToString

            cnstLBLPRINTER = lstPrinters.SelectedItem

            queryDOC = "The default label printer has now been changed to " & lstPrinters.SelectedItem & "."

        ElseIf rdoPrinterType.SelectedIndex = 1 Then

            queryLBL = "UPDATE s3USERCUSTOM SET DEFDOCPRINT = '" + Replace(CStr(lstPrinters.SelectedItem), "'", "''") + "' WHERE USERID=" + myDad.UserId.ToString

            cnstDOCPRINTER = lstPrinters.SelectedItem

            queryDOC = "The default document printer has now been changed to " & lstPrinters.SelectedItem & "."

        Else

            cMsgBox("OK", "CANCEL", "You need to select which printer to change", "Error", False, False)

        End If

        Try
            updatePrinter(queryLBL)
        Catch ex As Exception

        End Try

        ' Re-reading from the database makes the text boxes show what was actually stored.
        getPrinter()
        lblPrintChange.Visible = True
        lblPrintChange.Text = queryDOC

    End Sub

    ''' <summary>
    ''' Runs any given statement on the main form's OLE DB connection, swallowing errors.
    ''' </summary>
    Public Sub updatePrinter(ByVal query As String)

        Dim newprinter As String

        Dim MyDoc As New System.Drawing.Printing.PrintDocument

        newprinter = MyDoc.PrinterSettings.PrinterName

        Dim rs As New OleDb.OleDbCommand

        rs.Connection = myDad.myOleConnection
        rs.CommandType = CommandType.Text
        rs.CommandText = query

        Try
            rs.ExecuteScalar()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Empty strings are stored so getPrinter shows "No default set." again. If the first update
    ''' fails, the second is skipped and the error message is shown.
    ''' </summary>
    Private Sub btnClearDefs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearDefs.Click
        Dim qry As String
        qry = ""

        Dim rs As New OleDb.OleDbCommand

        rs.Connection = myDad.myOleConnection

        Try

            qry = "UPDATE s3USERCUSTOM SET DEFLBLPRINT = '' WHERE USERID=" + myDad.UserId.ToString
            rs.CommandText = qry
            rs.ExecuteScalar()

            txtDefLBLPrint.Text = "No default set."
            cnstLBLPRINTER = ""

            qry = "UPDATE s3USERCUSTOM SET DEFDOCPRINT = '' WHERE USERID=" + myDad.UserId.ToString
            rs.CommandText = qry
            rs.ExecuteScalar()

            txtDefDOCPrint.Text = "No default set."
            cnstDOCPRINTER = ""

        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error in clearing the default Printers.", "Error", False, False)
        End Try

    End Sub


    ''' <summary>
    ''' Same steps as choosing a wallpaper, but from a fixed file into a fixed row, with no Try, so
    ''' any error propagates out of the handler.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim fs As FileStream

        fs = New FileStream("C:\SampleWallpaper.jpg", FileMode.Open, FileAccess.Read)

        PictureBox3.Image = Image.FromStream(fs)
        'this is where we got a new one
        'we have to save straight away from here as we must not delete the file
        'we grabbed the image that was on the hard drive straight away
        'we get something from it and then immediately ditch the file!
        PictureBox3.Image.Save(cnstFILEPATH & "s3Wallpaper")
        fs.Close()

        PaperChanged = True

        'Now push the file into the database
        Dim rs As New ADODB.Recordset
        Dim stream As New ADODB.Stream
        rs.ActiveConnection = myDad.myConnection

        'make sure we can update
        rs.Open("SELECT TOP 1 * FROM s3USERCUSTOM WHERE USERID=72297971", myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        'here we stream into it
        rs.MoveFirst()
        With stream
            '1 means adStreamTypeBinary
            .Type = 1
            .Open()
            .LoadFromFile(cnstFILEPATH & "s3Wallpaper")
            rs.Fields("BACKIMAGE").Value = .Read()
        End With

        rs.Update()
        rs.Close()
        stream.Close()
    End Sub

    ''' <summary>
    ''' Sets the fixed default skin on both the look-and-feel and the nav bar and shows it in the
    ''' combo box.
    ''' </summary>
    Private Sub btnUseDefSysCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseDefSysCol.Click
        myDad.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        myDad.nbcMain.PaintStyleName = "SkinNav:Money Twins"
        cboxSysMainCol.Text = "Money Twins"
    End Sub

    ''' <summary>
    ''' Swallowing every key press stops typing, so only skins from the list can be chosen.
    ''' </summary>
    Private Sub cboxSysMainCol_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSysMainCol.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The nav bar expects the skin name with a "SkinNav:" prefix, so choosing X gives "SkinNav:X".
    ''' The name is saved so FormLoad can restore it.
    ''' </summary>
    Private Sub cboxSysMainCol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSysMainCol.SelectedIndexChanged
        myDad.DefaultLookAndFeel1.LookAndFeel.SkinName = Me.cboxSysMainCol.SelectedItem
        myDad.nbcMain.PaintStyleName = "SkinNav:" + Me.cboxSysMainCol.SelectedItem

        Dim CMD As New OleDb.OleDbCommand
        CMD.Connection = myDad.myOleConnection
        CMD.CommandText = "UPDATE s3USERCUSTOM SET SKINNAME='" + cboxSysMainCol.SelectedItem + "' WHERE USERID=" + myDad.UserId.ToString
        Try
            CMD.ExecuteScalar()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Uses the hovered control's text as the help title, falling back to "Help" when it is empty
    ''' or cannot be read, and passes the form and control names to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim txtText As String

        Try
            txtText = sender.text
        Catch ex As Exception
            txtText = "Help"
        End Try
        If txtText = "" Then txtText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, txtText, Nothing)


    End Sub
    'add an handler to all the contols
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim c As Control
        ' Recursion reaches controls nested in panels and containers, handling children before
        ' their parent, so every control on the form raises hover help.
        For Each c In ParentCont.Controls
            If c.Controls.Count > 0 Then ItterateControls(c)
            Try
                AddHandler c.MouseHover, AddressOf DoHelp

            Catch ex As Exception
                ''ignore
            End Try

        Next

    End Sub
    ''' <summary>
    ''' Runs as a second Load handler alongside frmCustom_Load, attaching hover help once per load.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)

    End Sub
End Class
