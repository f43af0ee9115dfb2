Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CURRENTPROJECT = BELLEROPHON.frmBellerophon
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Data
Imports System.IO

Partial Module s3GBCode

    Public PaperChanged As Boolean
    ' -----------------------------------------------------------------------------
    ' submits that can be changed by the user
    '------------------------------------------
    Public cnstDTBINFORMAT As String = ""
    Public cnstDTBOUTFORMAT As String = ""

    Public cnstENQORDER As String = ""
    Public cnstPREORDER As String = ""
    Public cnstLIVEORDER As String = ""
    Public cnstDEADORDER As String = ""
    Public cnstHOLDORDER As String = ""
    Public cnstCOMPORDER As String = ""
    Public cnstDELIVERED As String = ""
    Public cnstBLANKETORDER As String = ""

    Public cnstENQ As String = ""
    Public cnstONORDER As String = ""

    Public cnstAMENDOVER As String = ""
    Public cnstBATCH As String = ""

    Public cnstCUT As String = ""
    Public cnstPICKED As String = ""
    Public cnstASSEMBLED As String = ""
    Public cnstPACKED As String = ""
    Public cnstAWAITDEL As String = ""
    Public cnstPARTDESP As String = ""
    Public cnstDESPATCHED As String = ""
    Public cnstINVOICED As String = ""

    Public cnstDELSIGNED As String = ""
    Public cnstDELNOTSIGNED As String = ""

    Public cnstCOMPROG As String = ""

    Public cnstMISSING As String = ""
    Public cnstINBAY As String = ""

    Public cnstNORMAL As String = ""
    Public cnstSERVICE As String = ""
    Public cnstINTERNAL As String = ""

    ' Have this for defaults in dropdown boxes, was previously hardcoded value.
    '-----------------------------------------------------------------------------
    Public cnstDefCostCentre As String = ""

    ' Have this for checking when allowing payments from CM.
    '-----------------------------------------------------------------------------
    Public cnstCustStatusOK As String = ""

    ' Have this, set to &&& from SYSTEM table and we can change it for the customer
    '-----------------------------------------------------------------------------
    Public cnstDefCustCode As String = ""


    ''' <summary>
    ''' These three values are the end colour of every gradient fill below, and the fill starts from
    ''' white.
    ''' </summary>
    Public stdCRed As Integer = 156
    Public stdCGreen As Integer = 194
    Public stdCBlue As Integer = 236
    Public bRemote As Boolean = False
    Public myNoOfPeriods As Short = 13
    Public cnstVATVALUE As Double = 0.0
    Public cnstVATNAME As String = ""
    Public cnstCurrSymbol As String = ""
    Public cnstMultiCurrency As Boolean = True
    Public cnstAccountsIntegration As Boolean = True
    Public cnstPDAAccess As Boolean = True
    Public cnstWEBAccess As Boolean = True

    Public cnstCustServicesEmail As String = ""
    Public cnstDefCustServUser As String = ""
    Public cnstOrdersEmail As String = ""
    Public cnstXMLErrEmail As String = ""
    Public cnstInvoicesEmail As String = ""
    Public cnstInvoiceEmailCopy As String = ""
    Public cnstMailServer As String = ""
    Public cnstSysCompName As String = ""
    Public cnstSysVer As String = ""
    Public cnstSysMaxUsers As Short = 0
    Public cnstTSUser As Boolean = False
    Public cnstMainTabPageOn As String = "Desktop"

    ''' <summary>
    ''' These hold whatever the registry gave when the module started, so later registry changes are
    ''' not seen until the program restarts.
    ''' </summary>
    Public cnstSERVERNAME As String = GetSERVERNAME()
    Public cnstDBNAME As String = GetDATABASE()

    ' Use the user's temp folder, as user must have write access to this, whereas program files may be read only
    Public cnstFILEPATH As String = System.IO.Path.GetTempPath

    Public cnstLBLPRINTER As String = ""
    Public cnstDOCPRINTER As String = ""
    Public cnstShowHelp As Boolean = False
    Public cnstPCIP As String = ""
    Public cnstPCNAME As String = ""
    Public cnstUserLogInIP As String = ""
    Public cnstUserLoginPCName As String = ""
    Public cnstDefLookAndFeel As String = "Money Twins"

    Private sortColumn As Integer = -1
    Public cnstSwitchPic As Boolean = False

    Public cnstbHelpDeskVer As Boolean = True
    Public cnstbCRMVer As Boolean = False

    Public cnstbTrialVer As Boolean = False
    Public cnstbTrialVerValid As Boolean = False
    Public cnstTrialDays As Short = 0

    Public cnstbHelpSpeak As Boolean = False

    Public cnstbACTIVATED As Boolean = False

    Public cnstSQLVersion As String = ""

    Public s3GoLiveDates As LiveDates
    Private myType As System.Type
    Public sSecurityMatrix() As sButtonSecurity

    ''' <summary>
    ''' Both settings are read once, when the module first initialises, and are Nothing if the
    ''' registry key or value is absent.
    ''' </summary>
    Private Function GetSERVERNAME() As String
        ' The server name comes from the DATABASE value under this key.
        Dim MyTs As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "DATABASE", Nothing)
        Return (MyTs)
    End Function
    Private Function GetDATABASE() As String
        ' The database name comes from the NAME value under this key.
        Dim MyTs As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\MIRAZO SYSTEMS", "NAME", Nothing)
        Return (MyTs)
    End Function

    ''' <summary>
    ''' Shows frmMsgBoxNew modally and returns its ReturnValue; every text goes through StringTrans
    ''' first, and bOkOnly hides the second button.
    ''' </summary>
    Public Function cMsgBox(ByVal vaButton1 As String, ByVal vaButton2 As String, ByVal sPrompt As String, ByVal sTitle As String, Optional ByVal bError As Boolean = False, Optional ByVal bOkOnly As Boolean = False) As Long
        Dim frmMsgBoxNew As New frmcMsgBox()
        frmMsgBoxNew.Title = StringTrans(sTitle)
        frmMsgBoxNew.Prompt = StringTrans(sPrompt)
        frmMsgBoxNew.aButton1 = StringTrans(vaButton1)
        frmMsgBoxNew.aButton2 = StringTrans(vaButton2)
        If bOkOnly = True Then
            frmMsgBoxNew.Button2.Visible = False
        Else
        End If
        If bError = True Then
            frmMsgBoxNew.pError.Visible = True
        Else

        End If

        Try
            frmMsgBoxNew.ShowDialog()
            Return frmMsgBoxNew.ReturnValue
        Finally
            frmMsgBoxNew.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Only digits and "." are accepted, in any order: "" and "1.2.3" return True, while "-5" and
    ''' "1,000" return False.
    ''' </summary>
    Public Function IsNumber(ByVal mystring As String) As Boolean
        Dim MyAns As Boolean = True
        Dim myChar As Char
        Dim myList As String = "1234567890."
        Dim myChars() As Char
        myChars = mystring.ToCharArray
        Dim iLoop As Integer
        For iLoop = 0 To myChars.Length - 1
            myChar = myChars(iLoop)
            If InStr(myList, myChar) < 1 Then MyAns = False
        Next

        Return MyAns

    End Function
    Public Function LogLogout(ByRef myMain As frmBellerophon, Optional ByVal myUserID As String = "") As Boolean
        Dim myDt As Date
        Dim myTime As String

        Dim myDate As String
        Dim myOleCmd As New OleDb.OleDbCommand
        ' The date part is fixed text, so sTIME always carries 01/01/1901 and only the clock time
        ' varies; at 14:05:09 this gives "01/01/1901 14:05:09".
        myTime = Format(Now, "01/01/1901 HH:mm:ss")
        ' The logout date is written month first, so 3 April becomes "04/03/yyyy".
        myDate = Format(Now, "MM/dd/yyyy")
        ' An empty user ID means the user currently logged in on myMain.
        If myUserID = "" Then
            myUserID = myMain.UserId.ToString
        End If
        ' OleDb matches "?" markers by position, not by name, so the one AddWithValue call fills
        ' the single marker whatever name it is given.
        Dim myCmd As String = "INSERT INTO s3USERMOVEMENTS (SYSID,USERID,STATUS,sDATE,sTIME) VALUES (" & GetNewSeed(myMain).ToString.ToString & ",?,'LOGOUT','" & myDate & "','" & myTime & "') "
        Try
            myOleCmd.CommandText = myCmd
            myOleCmd.Parameters.AddWithValue("@USERID", myUserID)
            myOleCmd.Connection = myMain.myOleConnection
            myOleCmd.ExecuteNonQuery()
            Return True

        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error updating logout movement" & vbNewLine & "Please contact support, quote error L005", "Login Module")
            ' This also returns True, so a failed insert only shows the L005 message and the
            ' caller carries on with the logout.
            Return True

        End Try


    End Function
    ''' <summary>
    ''' Drops the four temporary purchase order tables for the user and removes the s3InvSO PDF
    ''' files from the temp folder, using a separate connection from the one on myDad.
    ''' </summary>
    Public Sub DelTempPOTables(ByRef myDad As frmBellerophon)
        Dim myOleCmd As New OleDb.OleDbCommand
        Dim myCmd As String = ""
        Dim RetBool As Boolean
        Dim myStr As String
        Dim myConn As New frmBellerophon

        ' Data Source and Initial Catalog come from the same registry settings as the main
        ' connection.
        myStr = "Provider=sqloledb;User ID=S3MA; pwd=<password>; Data Source=" & cnstSERVERNAME & "; Initial Catalog=" & cnstDBNAME & ";Trusted_Connection=True;"

        Try
            ' A connection string cannot be changed while the connection is open, so both
            ' connections are closed before the new string is set.
            myConn.myConnection.Close()
            myConn.myOleConnection.Close()

        Catch ex As Exception

        End Try

        Try
            myConn.myConnection.ConnectionString = myStr
            myConn.myOleConnection.ConnectionString = myStr
            myConn.myConnection.Open()

            myConn.myOleConnection.Open()

        Catch ex As Exception

        End Try
        ' Each drop has its own Try so that a table that does not exist does not stop the other
        ' drops or the file cleanup.
        Try

            ' Str puts a leading space before a positive number, which Trim removes; user 12 gives
            ' s3TEMPPO_C12C here, then s3TEMPPO_C12R, s3TEMPPO_S12C and s3TEMPPO_S12R below.
            myCmd = "DROP TABLE s3TEMPPO_C" & Trim(Str(myDad.UserId)) & "C"
            myOleCmd.CommandText = myCmd
            myOleCmd.Connection = myConn.myOleConnection
            myOleCmd.ExecuteScalar()

        Catch ex As Exception

        End Try
        Try

            myCmd = "DROP TABLE s3TEMPPO_C" & Trim(Str(myDad.UserId)) & "R"
            myOleCmd.CommandText = myCmd
            myOleCmd.Connection = myConn.myOleConnection
            myOleCmd.ExecuteScalar()

        Catch ex As Exception

        End Try
        Try

            myCmd = "DROP TABLE s3TEMPPO_S" & Trim(Str(myDad.UserId)) & "C"
            myOleCmd.CommandText = myCmd
            myOleCmd.Connection = myConn.myOleConnection
            myOleCmd.ExecuteScalar()

        Catch ex As Exception

        End Try
        Try

            myCmd = "DROP TABLE s3TEMPPO_S" & Trim(Str(myDad.UserId)) & "R"
            myOleCmd.CommandText = myCmd
            myOleCmd.Connection = myConn.myOleConnection
            myOleCmd.ExecuteScalar()

        Catch ex As Exception

        End Try
        Try
            ' The wildcard removes every s3InvSO PDF in the temp folder, and an error when none
            ' exist is ignored.
            Kill(cnstFILEPATH & "s3InvSO*" & ".pdf")
        Catch ex As Exception

        End Try
        Try
            myConn.myOleConnection.Close()
        Catch ex As Exception

        End Try
        Try
            myConn.myConnection.Close()
        Catch ex As Exception

        End Try
        myConn.Dispose()

    End Sub
#Region "grad fill"

    ''' <summary>
    ''' BackwardDiagonal runs the gradient from the upper right corner (white) to the lower left
    ''' corner (the std colour).
    ''' </summary>
    Private Sub GradFillTab(ByRef myOb As Object)
        Dim bmp As Bitmap
        Dim brushGrad As LinearGradientBrush
        Dim penBorder As Pen
        Dim g As Graphics
        'Create a linear gradient brush for the background
        brushGrad = New LinearGradientBrush(CType(myOb, TabPage).ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        'Create a bitmap the size of the client area
        bmp = New Bitmap(CType(myOb, TabPage).Width, CType(myOb, TabPage).Height)
        'Get the drawing surface
        g = Graphics.FromImage(bmp)
        'Create a blue pen to draw a border
        penBorder = New Pen(Color.Blue, 3)
        'Fill the background with a gradient
        g.FillRectangle(brushGrad, CType(myOb, TabPage).ClientRectangle)
        g.Dispose()
        brushGrad.Dispose()
        penBorder.Dispose()
        'Set the resultant bitmap as the background image 
        CType(myOb, TabPage).BackgroundImage = bmp
        ' Stretch scales the stored bitmap to the control's current size, so a resize does not
        ' need a new fill.
        CType(myOb, TabPage).BackgroundImageLayout = ImageLayout.Stretch
    End Sub
    Private Sub GradFillTabCon(ByRef myOb As Object)
        Dim bmp As Bitmap
        Dim brushGrad As LinearGradientBrush
        Dim penBorder As Pen
        Dim g As Graphics
        'Create a linear gradient brush for the background
        brushGrad = New LinearGradientBrush(CType(myOb, TabControl).ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        'Create a bitmap the size of the client area
        bmp = New Bitmap(CType(myOb, TabControl).Width, CType(myOb, TabControl).Height)
        'Get the drawing surface
        g = Graphics.FromImage(bmp)
        'Create a blue pen to draw a border
        penBorder = New Pen(Color.Blue, 3)
        'Fill the background with a gradient
        g.FillRectangle(brushGrad, CType(myOb, TabControl).ClientRectangle)
        g.Dispose()
        brushGrad.Dispose()
        penBorder.Dispose()
        'Set the resultant bitmap as the background image 
        CType(myOb, TabControl).BackgroundImage = bmp
        CType(myOb, TabControl).BackgroundImageLayout = ImageLayout.Stretch
    End Sub
    Private Sub GradFillPan(ByRef myOb As Object)
        Dim bmp As Bitmap
        Dim brushGrad As LinearGradientBrush
        Dim penBorder As Pen
        Dim g As Graphics
        'Create a linear gradient brush for the background
        brushGrad = New LinearGradientBrush(CType(myOb, Panel).ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        'Create a bitmap the size of the client area
        bmp = New Bitmap(CType(myOb, Panel).Width, CType(myOb, Panel).Height)
        'Get the drawing surface
        g = Graphics.FromImage(bmp)
        'Create a blue pen to draw a border
        penBorder = New Pen(Color.Blue, 3)
        'Fill the background with a gradient
        g.FillRectangle(brushGrad, CType(myOb, Panel).ClientRectangle)
        g.Dispose()
        brushGrad.Dispose()
        penBorder.Dispose()
        'Set the resultant bitmap as the background image 
        CType(myOb, Panel).BackgroundImage = bmp
        CType(myOb, Panel).BackgroundImageLayout = ImageLayout.Stretch
    End Sub
    Private Sub GradFillSpl(ByRef myOb As Object)
        Dim bmp As Bitmap
        Dim brushGrad As LinearGradientBrush
        Dim penBorder As Pen
        Dim g As Graphics
        'Create a linear gradient brush for the background
        brushGrad = New LinearGradientBrush(CType(myOb, Splitter).ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        'Create a bitmap the size of the client area
        bmp = New Bitmap(CType(myOb, Splitter).Width, CType(myOb, Splitter).Height)
        'Get the drawing surface
        g = Graphics.FromImage(bmp)
        'Create a blue pen to draw a border
        penBorder = New Pen(Color.Blue, 3)
        'Fill the background with a gradient
        g.FillRectangle(brushGrad, CType(myOb, Splitter).ClientRectangle)
        g.Dispose()
        brushGrad.Dispose()
        penBorder.Dispose()
        'Set the resultant bitmap as the background image 
        CType(myOb, Splitter).BackgroundImage = bmp
        CType(myOb, Splitter).BackgroundImageLayout = ImageLayout.Stretch
    End Sub
    Private Sub GradFillPict(ByRef myOb As Object)
        Dim bmp As Bitmap
        Dim brushGrad As LinearGradientBrush
        Dim penBorder As Pen
        Dim g As Graphics
        'Create a linear gradient brush for the background
        brushGrad = New LinearGradientBrush(CType(myOb, PictureBox).ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        'Create a bitmap the size of the client area
        bmp = New Bitmap(CType(myOb, PictureBox).Width, CType(myOb, PictureBox).Height)
        'Get the drawing surface
        g = Graphics.FromImage(bmp)
        'Create a blue pen to draw a border
        penBorder = New Pen(Color.Blue, 3)
        'Fill the background with a gradient
        g.FillRectangle(brushGrad, CType(myOb, PictureBox).ClientRectangle)
        g.Dispose()
        brushGrad.Dispose()
        penBorder.Dispose()
        'Set the resultant bitmap as the background image 
        CType(myOb, PictureBox).BackgroundImage = bmp
        CType(myOb, PictureBox).BackgroundImageLayout = ImageLayout.Stretch
    End Sub

    ''' <summary>
    ''' A form's Width and Height include its border, so the bitmap is larger than the
    ''' ClientRectangle that gets filled.
    ''' </summary>
    Private Sub GradFillForm(ByRef myOb As Object)
        Dim bmp As Bitmap
        Dim brushGrad As LinearGradientBrush
        Dim penBorder As Pen
        Dim g As Graphics
        'Create a linear gradient brush for the background
        brushGrad = New LinearGradientBrush(CType(myOb, Form).ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        'Create a bitmap the size of the client area
        bmp = New Bitmap(CType(myOb, Form).Width, CType(myOb, Form).Height)
        'Get the drawing surface
        g = Graphics.FromImage(bmp)
        'Create a blue pen to draw a border
        penBorder = New Pen(Color.Blue, 3)
        'Fill the background with a gradient
        g.FillRectangle(brushGrad, CType(myOb, Form).ClientRectangle)
        g.Dispose()
        brushGrad.Dispose()
        penBorder.Dispose()
        'Set the resultant bitmap as the background image 
        CType(myOb, Form).BackgroundImage = bmp
        CType(myOb, Form).BackgroundImageLayout = ImageLayout.Stretch
    End Sub

    Private Sub GradFillSplitCont(ByRef myOb As Object)
        Dim bmp As Bitmap
        Dim brushGrad As LinearGradientBrush
        Dim penBorder As Pen
        Dim g As Graphics
        'Create a linear gradient brush for the background
        brushGrad = New LinearGradientBrush(CType(myOb, SplitContainer).ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        'Create a bitmap the size of the client area
        bmp = New Bitmap(CType(myOb, SplitContainer).Width, CType(myOb, SplitContainer).Height)
        'Get the drawing surface
        g = Graphics.FromImage(bmp)
        'Create a blue pen to draw a border
        penBorder = New Pen(Color.Blue, 3)
        'Fill the background with a gradient
        g.FillRectangle(brushGrad, CType(myOb, SplitContainer).ClientRectangle)
        g.Dispose()
        brushGrad.Dispose()
        penBorder.Dispose()
        'Set the resultant bitmap as the background image 
        CType(myOb, SplitContainer).BackgroundImage = bmp
        CType(myOb, SplitContainer).BackgroundImageLayout = ImageLayout.Stretch
    End Sub

    Private Sub GradFillSplitPan(ByRef myOb As Object)
        Dim bmp As Bitmap
        Dim brushGrad As LinearGradientBrush
        Dim penBorder As Pen
        Dim g As Graphics
        'Create a linear gradient brush for the background
        brushGrad = New LinearGradientBrush(CType(myOb, SplitterPanel).ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        'Create a bitmap the size of the client area
        ' (its size as a Control's: Mono's SplitterPanel gives Width and Height as 0 while the panel is
        ' not shown, e.g. on a tab page not selected, where .NET gives 0 only for a collapsed panel)
        bmp = New Bitmap(CType(myOb, Control).Width, CType(myOb, Control).Height)
        'Get the drawing surface
        g = Graphics.FromImage(bmp)
        'Create a blue pen to draw a border
        penBorder = New Pen(Color.Blue, 3)
        'Fill the background with a gradient
        g.FillRectangle(brushGrad, CType(myOb, SplitterPanel).ClientRectangle)
        g.Dispose()
        brushGrad.Dispose()
        penBorder.Dispose()
        'Set the resultant bitmap as the background image 
        CType(myOb, SplitterPanel).BackgroundImage = bmp
        CType(myOb, SplitterPanel).BackgroundImageLayout = ImageLayout.Stretch
    End Sub

#End Region
#Region "retrieve report"

    Public Function GetReport(ByVal rpt As String, ByRef myDad As frmBellerophon) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' gets Crystal report from the server and stores it locally
        ' sets up the reports database in the correct place and returns the ReportDocument
        Dim myReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim myAdoRs As ADODB.Recordset
        Dim myFile As String
        Dim myStr As String
        Dim myAdoStream As New ADODB.Stream
        myAdoRs = New ADODB.Recordset
        myStr = ""
        ' Single quotes in the report name are doubled so that the name stays inside the SQL
        ' string literal.
        myStr = "SELECT * FROM s3REPORTSTORE WHERE rNAME='" & Replace(rpt, "'", "''") & "';"
        myAdoRs.Open(myStr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        Try
            ' RecordCount is only reliable with a cursor such as the keyset one opened above; a
            ' forward-only cursor reports -1.
            If myAdoRs.RecordCount > 0 Then
                If Not myAdoRs.Fields("rREPORT").Value Is DBNull.Value Then
                    ' The file is named after the stored row's SYSID and overwritten each time, so
                    ' SYSID 7 always goes to agRPT7.rpt in the temp folder.
                    myFile = cnstFILEPATH & "agRPT" & myAdoRs.Fields("SYSID").Value.ToString & ".rpt"

                    With myAdoStream
                        .Type = ADODB.StreamTypeEnum.adTypeBinary
                        .Open()
                        .Write(myAdoRs.Fields("rREPORT"))
                        .SaveToFile(myFile, ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                        .Close()

                    End With

                    myAdoStream = Nothing
                    ' The report is loaded only after the stream is closed, so the file on disk is
                    ' complete.
                    myReport.Load(myFile)
                Else
                End If
            Else
                ' When the name is not found, or the stored report is null, the ReportDocument
                ' comes back without any report loaded.
                cMsgBoxOK("Ok", "The Report that is being requested " & vbNewLine & "'" & rpt & "'" & vbNewLine & " does not exist.", "Error")
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Retrieving the Report.", "Error")
        End Try
        myAdoRs.Close()

        Try

            ' need to set the connection info because it will error if the db is called something else.
            Dim connectionInfo As New CrystalDecisions.Shared.ConnectionInfo
            Dim LogOnInfos As New CrystalDecisions.Shared.TableLogOnInfos
            Dim LogonInfo As New CrystalDecisions.Shared.TableLogOnInfo
            Dim tbl As CrystalDecisions.CrystalReports.Engine.Table
            Dim tbls As CrystalDecisions.CrystalReports.Engine.Tables
            Dim myPW As String
            Dim myUserName As String
            myAdoRs = New ADODB.Recordset
            ' The report logs on with the current user's own database name and decrypted password,
            ' not a shared login.
            myStr = "SELECT USERNAME,PASSWORD FROM s3USER WHERE SYSID=" & Str(myDad.UserId)
            myAdoRs.Open(myStr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            myUserName = myAdoRs.Fields("USERNAME").Value
            myPW = Decrypt(myAdoRs.Fields("PASSWORD").Value)
            myAdoRs.Close()

            With connectionInfo
                .ServerName = cnstSERVERNAME
                .DatabaseName = cnstDBNAME
                .UserID = myUserName
                .Password = myPW
            End With

            tbls = myReport.Database.Tables

            ' Every table is pointed at the configured server and database, so a report stays
            ' usable whatever database name it was designed against.
            For Each tbl In tbls
                LogonInfo = tbl.LogOnInfo
                LogonInfo.ConnectionInfo = connectionInfo
                tbl.ApplyLogOnInfo(LogonInfo)
            Next

        Catch ex As Exception


        End Try


        ' An error while applying logon info is swallowed, and the report is returned with
        ' whatever logon it already had.
        Return myReport

    End Function

#End Region
End Module
