' Implements the main form's background polling and start-up lookups: a timer that reads unread
' user messages from s3USERMESSAGES into a list view and honours forced-logout messages, a second
' timer that blinks the caption while the form is minimised, and readers that load licence, trial,
' e-mail and per-user display settings from the database into shared values. Every query runs on
' the shared myConnection through ADO recordsets, and the poll rebuilds that connection when a
' query fails. The tab-closing handlers share one disposal routine that keeps tabs tagged 1.
Option Strict Off
Option Explicit On

Imports DevExpress
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGauges
Imports DevExpress.XtraGauges.Core
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Win.Gauges
Imports DevExpress.XtraGauges.Win.Gauges.Circular
Imports DevExpress.XtraGauges.Win.GaugeControls

Partial Public Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Polls for messages on each tick. A forced-logout message is checked first and ends the
    ''' application before any message is read. After that, up to eight unread messages for this
    ''' user, or for everyone (SENTTO=-1), are merged into lvMessageQueUe.
    ''' </summary>
    Private Sub mTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mTimer.Tick
        Dim rsCheck As New ADODB.Recordset
        Dim sSql As String
        Dim CanAdd As Boolean
        Dim jj As Short
        Dim lvItem As ListViewItem
        Dim myText As String
        Dim eMessage As String
        Try
            If CheckForBootMsg() Then
                DelTempPOTables(Me)
                LogLogout(Me, "")
                mTimer.Enabled = False
                cMsgBoxOK("Ok", "The system has logged you out. Your login may have been reset manually by the Systems Administrator. You should be able to log back in again once you click Ok.", "Force Quit", True, True)
                bConfirmExit = False
                Application.Exit()
                Exit Sub
            End If
            ' Total count of messages addressed to this user, read or unread, kept in iTotMsgCnt.
            iTotMsgCnt = CondRecordCount(Me, "s3USERMESSAGES", "SENTTO=" & UserId.ToString)
            sSql = "SELECT top 8 b.*,c.*,b.USERSENTID as mSYSID,b.SYSID as bSYSID " & _
            "FROM s3USERMESSAGES b INNER JOIN s3STAFF c ON b.USERSENTID=c.USERID WHERE " & _
            "(SENTTO=" & UserId.ToString & " OR SENTTO=-1) AND ISNULL(bREAD,'False')='False' ORDER BY b.SYSID"

            ' Cursor type 1 is an ADO keyset cursor and lock type -1 leaves locking unspecified;
            ' the same arguments are used by the other readers here.
            rsCheck.Open(sSql, myConnection, 1, -1)
            If Not rsCheck.EOF Then
                rsCheck.MoveFirst()
                Do While Not rsCheck.EOF
                    CanAdd = True
                    ' The first column of each list row holds the message SYSID, so a message
                    ' already queued by an earlier tick is skipped rather than added twice.
                    For jj = 0 To lvMessageQueUe.Items.Count - 1
                        If lvMessageQueUe.Items.Item(jj).SubItems(0).Text = rsCheck.Fields("bSYSID").Value.ToString Then
                            CanAdd = False
                        End If
                    Next jj
                    If CanAdd = True Then
                        myText = StrConv(rsCheck.Fields("FORENAME").Value.ToString, VbStrConv.Uppercase) & " " & StrConv(rsCheck.Fields("SURNAME").Value.ToString, VbStrConv.Uppercase) & vbNewLine & rsCheck.Fields("MESSAGE").Value.ToString & vbNewLine
                        eMessage = myText
                        ' Row layout: message SYSID, sender user id, sender name in proper case,
                        ' message text.
                        lvItem = New ListViewItem(rsCheck.Fields("bSYSID").Value.ToString)
                        lvItem.SubItems.Add(rsCheck.Fields("userid").Value.ToString)
                        lvItem.SubItems.Add(StrConv(rsCheck.Fields("FORENAME").Value.ToString, VbStrConv.ProperCase) & " " & StrConv(rsCheck.Fields("SURNAME").Value.ToString, VbStrConv.ProperCase))
                        lvItem.SubItems.Add(rsCheck.Fields("MESSAGE").Value.ToString)
                        lvMessageQueUe.Items.Add(lvItem)
                        ' Passes the index of the row just added, which is the last one.
                        getMessage(lvMessageQueUe.Items.Count - 1)
                        ' When the form is minimised, tMinimize starts blinking the caption to
                        ' signal the new message.
                        If WindowState = Windows.Forms.FormWindowState.Minimized Then
                            tMinimize.Enabled = True
                        End If
                    Else
                    End If
                    rsCheck.MoveNext()
                Loop
            End If
            rsCheck.Close()
        Catch ex As Exception
            ' A failed query is treated as a lost connection: both connections are closed,
            ' ignoring errors, and then rebuilt.
            Try
                myOleConnection.Close()
                myConnection.Close()
            Catch

            End Try
            Try
                Dim myConString As String = "Provider=sqloledb;User ID=" & UserName.ToString & "; pwd=" & UserPass.ToString & "; Data Source=" & cnstSERVERNAME & "; Initial Catalog=" & cnstDBNAME & ";Trusted_Connection=True;"
                myConnection.ConnectionString = myConString
                myOleConnection.ConnectionString = myConString
                myConnection.Open()
                myOleConnection.Open()
            Catch
                ' If reconnecting also fails, polling stops so the error does not repeat on every
                ' tick.
                mTimer.Enabled = False
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a forced-logout message addressed to this user was sent from the id
    ''' that SystemID returns. Such messages from any other sender are ignored.
    ''' </summary>
    Private Function CheckForBootMsg() As Boolean
        CheckForBootMsg = False
        Dim rsBoot As New ADODB.Recordset
        Dim sSql As String = "SELECT * FROM s3USERMESSAGES WHERE MESSAGE='EVERYBODYOUT' AND SENTTO=" & UserId.ToString
        rsBoot.Open(sSql, myConnection, 1, -1)
        If rsBoot.RecordCount > 0 Then
            rsBoot.MoveFirst()
            Do While Not rsBoot.EOF
                If rsBoot.Fields("USERSENTID").Value.ToString = SystemID(Me).ToString Then
                    CheckForBootMsg = True
                    ' The matching message row is deleted before returning. Without this, the next
                    ' login would read the same message and log out again. Only the first match is
                    ' handled.
                    Dim sMess As String = "DELETE FROM s3USERMESSAGES WHERE SYSID=" & rsBoot.Fields("SYSID").Value.ToString
                    Dim comCreate As New OleDb.OleDbCommand
                    comCreate.CommandText = sMess
                    comCreate.Connection = myOleConnection
                    comCreate.ExecuteScalar()
                    Exit Do
                End If
                rsBoot.MoveNext()
            Loop
        End If
        rsBoot.Close()
    End Function

    Private Sub PanelControl1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl1.Paint

    End Sub

    ''' <summary>
    ''' Rebuilds the welcome background only when PaperChanged is set. The flag is cleared first, so
    ''' later repaints reuse the stored bitmap instead of reading the file again.
    ''' </summary>
    Private Sub pWelcome_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pWelcome.Paint
        Dim myW As Integer
        Dim myH As Integer
        If PaperChanged = True Then
            PaperChanged = False
            Dim stream As New IO.FileStream(cnstFILEPATH & "s3Wallpaper", IO.FileMode.Open, IO.FileAccess.Read)
            Try
                Dim image As Image = image.FromStream(stream)
                Dim ePaper As New Bitmap(image)
                myW = pWelcome.Width
                myH = pWelcome.Height
                ' The wallpaper is redrawn into a new bitmap the size of the panel with bilinear
                ' scaling. That bitmap does not depend on the file stream, so closing the stream
                ' in Finally leaves the background intact.
                Dim xPaper As New Bitmap(myW, myH)
                Dim graphics As Graphics = graphics.FromImage(xPaper)
                graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                graphics.DrawImage(ePaper, 0, 0, myW - 1, myH - 1)
                pWelcome.BackgroundImage = xPaper
                graphics.Dispose()
                ePaper.Dispose()
                image.Dispose()
            Finally
                stream.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' While the form is minimised, each tick swaps the title between "New Message" and an empty
    ''' string, which makes the taskbar entry blink. Once the form is restored, the timer turns
    ''' itself off and both captions are rebuilt from the first eight characters of the product
    ''' version.
    ''' </summary>
    Private Sub tMinimize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMinimize.Tick
        Dim ex As Exception

        Try
            If WindowState = Windows.Forms.FormWindowState.Minimized Then
                If Me.Text = "New Message" Then
                    Me.Text = ""
                Else
                    Me.Text = "New Message"
                End If
            Else
                tMinimize.Enabled = False
                ribcMain.ApplicationCaption = "BELLEROPHON - Enterprise Management System v" & Mid(Application.ProductVersion, 1, 8) & " for " & cnstSysCompName & " (" & cnstSysVer & ")"
                Me.Text = "BELLEROPHON - Enterprise Management System v" & Mid(Application.ProductVersion, 1, 8)
            End If
        Catch ex
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first eVALUE stored for the given code, or an empty string when no row exists.
    ''' </summary>
    Private Function GetEmailValue(ByVal myCode As Int16) As String
        GetEmailValue = ""
        Dim sSql As String = "SELECT TOP 1 eVALUE FROM s3EMAILVALUES WHERE eCODE=" & myCode.ToString
        Dim rsValue As New ADODB.Recordset
        rsValue.Open(sSql, myConnection, 1, -1)
        If rsValue.RecordCount > 0 Then
            GetEmailValue = FixNull(rsValue.Fields("eVALUE").Value)
        End If
        rsValue.Close()
    End Function

    Private Function GetValue(ByVal myCode As String) As String
        GetValue = ""
        ' Single quotes are doubled so that the code stays one SQL string literal. An unknown code
        ' returns an empty string.
        Dim sSql As String = "SELECT VALUE FROM agSERIALS WHERE CODE='" & Replace(myCode.ToString, "'", "''") & "'"
        Dim rsValue As New ADODB.Recordset
        rsValue.Open(sSql, myConnection, 1, -1)
        If rsValue.RecordCount > 0 Then
            GetValue = rsValue.Fields("VALUE").Value
        End If
    End Function

    ''' <summary>
    ''' Loads mail settings by fixed code: 0 mail server, 1 customer-services address, 2 default
    ''' customer-services user, 3 orders, 4 invoices, 5 invoice copy, 11 XML error address.
    ''' </summary>
    Public Sub SetEmailValues()
        cnstCustServicesEmail = GetEmailValue(1)
        cnstDefCustServUser = GetEmailValue(2)
        cnstOrdersEmail = GetEmailValue(3)
        cnstInvoicesEmail = GetEmailValue(4)
        cnstInvoiceEmailCopy = GetEmailValue(5)
        cnstMailServer = GetEmailValue(0)
        cnstXMLErrEmail = GetEmailValue(11)
    End Sub

    ''' <summary>
    ''' Reads the licence and trial details into the shared cnst values. The function returns True
    ''' when the details cannot be used: the trial key fails to parse, the version text is empty, or
    ''' the licence code is not one of the accepted ones.
    ''' </summary>
    Public Function GetCompSysDetails() As Boolean
        GetCompSysDetails = False
        Dim myL As Short
        Dim myR As Short
        Dim myTK As String = ""
        Dim mySysVer As String = ""

        Dim myDte As Date
        Dim nowDte As Date
        Dim pCount As Short
        Dim iSt As Short
        Try

            myTK = Decrypt(GetValue("TK"))

            If myTK <> "" Then
                myTK = UCase(myTK)
                If Mid(myTK, 1, 5) = "TRIAL" Then
                    cnstbTrialVer = True
                    Dim strDate As String = ""
                    ' On first use, the key holds the "TRIAL-ARGONAUT" marker. It is rewritten as
                    ' "TRIAL-", then today's date, then the original "|days" suffix, and saved
                    ' back to agSERIALS. From then on, later runs count days from that date.
                    If InStr(myTK, "TRIAL-ARGONAUT", vbTextCompare) > 0 Then
                        iSt = InStr(myTK, "|", vbTextCompare)
                        strDate = "TRIAL-" & Now.Date & Mid(myTK, iSt, Len(myTK))
                        cnstTrialDays = CInt(Mid(myTK, iSt + 1, Len(myTK)))
                        myTK = Encrypt(strDate)
                        UpdateData("agSERIALS", "VALUE", "'" & myTK & "'", "CODE='TK'", Me)
                    Else
                        ' The stored date is the text between the first "-" and the "|". The day
                        ' allowance follows the "|". Example: an allowance of 30 with 12 days
                        ' passed since the stored date leaves 18. Any negative result is clamped
                        ' to 0.
                        myR = InStr(myTK, "|", vbTextCompare)
                        myL = InStr(myTK, "-", vbTextCompare)
                        myDte = Now.Date
                        nowDte = Nothing
                        nowDte = CDate(Mid(myTK, myL + 1, myR - 1 - myL)).Date
                        pCount = 0
                        cnstTrialDays = CInt(Mid(myTK, myR + 1, Len(myTK)))
                        pCount = DateDiff(DateInterval.Day, nowDte, myDte)
                        cnstTrialDays = cnstTrialDays - pCount
                        If cnstTrialDays < 0 Then
                            cnstTrialDays = 0
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' A key that cannot be parsed leaves no trial days and reports failure.
            cnstTrialDays = 0
            GetCompSysDetails = True
        End Try

        If cnstbTrialVer = False Then
            cnstSysCompName = Decrypt(GetValue("A"))
            cnstSysVer = DecryptSys(GetValue("B"), GetValue("A"))
            Dim iZ As Short
            Dim iZ1 As Short
            iZ = 0
            iZ1 = 0
            If cnstSysVer <> "" Then
                ' Both positions are converted to 1-based, so 0 means the character is absent.
                ' Example: "ABCXE|25" gives iZ=4 and iZ1=6, a user limit of 25, a licence code of
                ' "ABCXE", and an edition letter "E", which maps to ENTERPRISE.
                iZ = cnstSysVer.IndexOf("X") + 1
                iZ1 = cnstSysVer.IndexOf("|") + 1
                If iZ1 > 0 Then
                    cnstSysMaxUsers = Val(Mid(cnstSysVer, iZ1 + 1, Len(cnstSysVer)))
                End If
                If iZ > 0 Then
                    mySysVer = Mid(cnstSysVer, 1, iZ1 - 1)
                    If Mid(cnstSysVer, iZ + 1, 1) = "S" Then
                        cnstSysVer = "SME"
                    End If
                    If Mid(cnstSysVer, iZ + 1, 1) = "C" Then
                        cnstSysVer = "CORPORATE"
                    End If
                    If Mid(cnstSysVer, iZ + 1, 1) = "E" Then
                        cnstSysVer = "ENTERPRISE"
                    End If
                    If Mid(cnstSysVer, iZ + 1, 1) = "G" Then
                        cnstSysVer = "GLOBAL"
                    End If
                End If

                ' Any licence code outside the accepted set reports failure and limits the system
                ' to one user.
                If mySysVer <> "<LICENCE_CODE_1>" And mySysVer <> "<LICENCE_CODE_2>" And mySysVer <> "<LICENCE_CODE_3>" And mySysVer <> "<LICENCE_CODE_4>" Then
                    GetCompSysDetails = True
                    cnstSysMaxUsers = 1
                End If
            Else
                GetCompSysDetails = True
            End If
        Else
            ' Trial installations always run as a single-user system labelled TRIAL.
            cnstSysMaxUsers = 1
            cnstSysVer = "TRIAL"
            cnstSysCompName = "TRIAL"
        End If
    End Function

    ''' <summary>
    ''' Loads this user's colour and default printers. Colours change only when RGBRED is not null,
    ''' and green and blue are read with it. If the user has no row, MoveFirst fails inside the
    ''' silent Catch, and the earlier colour and printer values stay in place.
    ''' </summary>
    Private Sub getColours()
        Dim rsUserData As New ADODB.Recordset
        Dim sSQL As String
        Try
            sSQL = "SELECT RGBRED,RGBGREEN,RGBBLUE, DEFLBLPRINT, DEFDOCPRINT FROM s3USERCUSTOM WHERE USERID=" & UserId.ToString
            rsUserData.Open(sSQL, myConnection, 2, -1)
            rsUserData.MoveFirst()
            If rsUserData.Fields("RGBRED").Value Is DBNull.Value Then

            Else
                stdCRed = rsUserData.Fields("RGBRED").Value
                stdCGreen = rsUserData.Fields("RGBGREEN").Value
                stdCBlue = rsUserData.Fields("RGBBLUE").Value
            End If
            cnstLBLPRINTER = FixNull(rsUserData.Fields("DEFLBLPRINT").Value)
            cnstDOCPRINTER = FixNull(rsUserData.Fields("DEFDOCPRINT").Value)
            rsUserData.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bbiCloseThisTab_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Tab index 0 is never closed. After a close, the tab to the left is selected, and any
        ' failure to select it is ignored.
        If xtcMain.SelectedTabPageIndex < 1 Then Exit Sub
        Dim myTabIndex As Short = xtcMain.SelectedTabPageIndex

        xtcMain.SelectedTabPage.Dispose()
        Try
            xtcMain.SelectedTabPageIndex = myTabIndex - 1
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bbiCloseAllButThis_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        DisposeTabs(xtcMain.SelectedTabPage.Text)
    End Sub

    Private Sub bbiCloseAllTabs_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        DisposeTabs()
    End Sub

    ''' <summary>
    ''' Disposes every tab not tagged 1. When a title is given, the tab with that title is also
    ''' kept. With Option Strict Off, a tab with no tag compares as not equal to 1 and is disposed.
    ''' </summary>
    Private Sub DisposeTabs(Optional ByVal myTabText As String = "")
        Try
            Dim mtp As DevExpress.XtraTab.XtraTabPage
            For Each mtp In xtcMain.TabPages
                If mtp.Tag <> 1 Then
                    If myTabText <> "" Then
                        If mtp.Text <> myTabText Then
                            mtp.Dispose()
                        End If
                    Else
                        mtp.Dispose()
                    End If
                End If
            Next
        Catch ex As Exception
            ' Disposing a page removes it from TabPages during the For Each, which can raise an
            ' exception. The Catch restarts the pass with the same filter, and passes repeat until
            ' one completes without an exception.
            DisposeTabs(myTabText)
        End Try
    End Sub

    Private Sub frmBellerophon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
