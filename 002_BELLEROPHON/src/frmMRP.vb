' Runs an MRP pass that turns stock shortfalls into a purchase order. On button click, an ADODB
' recordset reads each stock range whose available quantity (current plus on order minus
' allocated) is below its minimum. An OleDb command on the parent form's connection then inserts
' one s3ORDERS header under a new seed, followed by one s3ORDERDETAIL row per shortfall carrying
' that seed. Connection, user id, constants and seeds all come from myDad, so it must be set
' before the button is used. On load the form is skinned and hover help is wired to every nested
' control.
Imports ADODB
Imports System.Data.OleDb

Public Class frmMRP
#Region "Local Functions"
    Public myDad As frmBellerophon
    Public mymum As frmBellerophon
    ''' <summary>
    ''' Paints a white-to-standard-colour diagonal gradient over the base background, and On Error
    ''' Resume Next lets any painting error pass silently.
    ''' </summary>
    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        'Create our gradient brush from white
        'to the standard colour.
        Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, _
        Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), _
        System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        'fill the forms background with our 
        'gradient brush object.
        e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        myBrush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Removes this screen's entry, keyed by Tag, and swallows any exception so disposal carries
    ''' on.
    ''' </summary>
    Private Sub frmMRP_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        s3GBCode.Skin(Me)
    End Sub
#End Region
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor.Current = Cursors.WaitCursor
        lbMRP.Text = "Preparing..."
        Dim newseed As Long
        newseed = s3GBCode.GetNewSeed(myDad)
        Dim strStringDisplay As String
        Dim aRsStockLevels As Recordset
        ' Example: with sMAX 50, sCURRENT 5, sONORDER 3 and sALLOCATED 2, the available quantity
        ' is 6. If sMIN is 10, then 6 < 10 selects the row and REQ = 50 - 6 = 44. Ranges with sMIN
        ' of zero or less are never selected.
        Dim SQLStringSTOCKLEVELS As String = "SELECT s3STOCKRANGELEVELS.sRANGEID, s3STOCKRANGELEVELS.sMAX -(s3STOCKRANGELEVELS.sCURRENT + s3STOCKRANGELEVELS.sONORDER - s3STOCKRANGELEVELS.sALLOCATED) AS REQ, s3STOCKDESCRIPTION.sSTOCKID FROM s3STOCKDESCRIPTION INNER JOIN s3STOCKRANGELEVELS ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGELEVELS.sSTOCKID WHERE(s3STOCKRANGELEVELS.sCURRENT + s3STOCKRANGELEVELS.sONORDER - s3STOCKRANGELEVELS.sALLOCATED < s3STOCKRANGELEVELS.sMIN) AND (s3STOCKRANGELEVELS.sMIN > 0)"
        aRsStockLevels = New Recordset
        Try
            aRsStockLevels.Open(SQLStringSTOCKLEVELS, myDad.myConnection, CursorTypeEnum.adOpenStatic)
            s3GBCode.RecordCount(myDad.myOleConnection, "")
            ' On an empty result MoveFirst raises an error, so the outer Catch reports "Failed"
            ' before any header is written.
            aRsStockLevels.MoveFirst()
            Dim noRecordsLevels As Short
            lbMRP.Text = "Counting..."
            ' Moving to the last row makes RecordCount reliable for the progress maximum. Because
            ' the count is a Short, more than 32767 rows fails the run here.
            aRsStockLevels.MoveLast()
            noRecordsLevels = aRsStockLevels.RecordCount
            aRsStockLevels.MoveFirst()
            Dim OleCmd As OleDbCommand
            Dim OrderID As String
            lbMRP.Text = "Starting MRP Run..."
            pbMRP.Minimum = 0
            pbMRP.Value = 0
            pbMRP.Maximum = noRecordsLevels
            ' The MRPCUST constant fills both CUSTID and DELID, the date is written as MM/dd/yyyy,
            ' and sMRP is TRUE.
            strStringDisplay = "INSERT INTO s3ORDERS (SYSID,CUSTID,USERID,DELID,ORDDATE,ORDSTATUS,ORDPROGRESS,ORDTYPE,DELADDID,EXPLODED,WEBORDER,ACKSENT,LACKSENT,sMRP) VALUES (" & newseed.ToString & "," & s3GBCode.GetCONST(myDad, "MRPCUST").ToString & "," & myDad.UserId.ToString & "," & s3GBCode.GetCONST(myDad, "MRPCUST").ToString & ",'" & Format(Now, "MM/dd/yyyy") & "'," & s3GBCode.cnstDEADORDER & "," & s3GBCode.cnstCOMPROG & ",NULL," & s3GBCode.GetCONST(myDad, "MRPDEL").ToString & ",'FALSE','FALSE','FALSE','FALSE','TRUE')"
            OleCmd = New OleDbCommand
            OleCmd.Connection = myDad.myOleConnection
            OleCmd.CommandText = strStringDisplay

            Try
                ' A failed header insert ends the run before any lines are written against newseed.
                OleCmd.ExecuteScalar()
            Catch ex As System.Exception
                Throw
            End Try
            ' Despite its name, OrderID holds the handing SYSID for code 'U' and is written to
            ' sHANDING, while NotRequired fills sCARCASS.
            OrderID = s3GBCode.GetID("SYSID", "s3ORDERHANDING", "hCode = 'U'", myDad).ToString
            Dim NotRequired As String
            NotRequired = s3GBCode.GetID("SYSID", "s3COLOURS", "cNAME='NOT REQUIRED'", myDad).ToString
            Do While aRsStockLevels.EOF = False
                ' Each line gets its own fresh seed as SYSID and links to the header through
                ' sORDERID = newseed. Quantity is REQ, and cost and list are zero. A failure here
                ' leaves the header and earlier lines already written.
                strStringDisplay = "INSERT INTO s3ORDERDETAIL (SYSID,sITEM,sRANGE,sCARCASS,sHANDING,sQTY, sCOST, sLIST, sUSERMOD, sUSERDATE, sORDERID, sTotalDisc, sDETPROG, sDRAWERSMADE, sEXPLODED, sRETURNED) VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & "," & aRsStockLevels.Fields("sSTOCKID").Value.ToString & "," & aRsStockLevels.Fields("sRANGEID").Value.ToString & "," & NotRequired & "," & OrderID & "," & aRsStockLevels.Fields("REQ").Value.ToString & ",0,0," & myDad.UserId.ToString & ",'" & Format(Now, "MM/dd/yyyy") & "'," & newseed.ToString & ",0," & s3GBCode.cnstCOMPROG.ToString & ",'FALSE','FALSE','FALSE')"
                OleCmd.CommandText = strStringDisplay
                Try
                    OleCmd.ExecuteScalar()
                Catch ex As System.Exception
                    Throw
                End Try
                aRsStockLevels.MoveNext()
                pbMRP.Value = pbMRP.Value + 1
            Loop

            aRsStockLevels.Close()
            lbMRP.Text = "Closing Tables..."
            s3GBCode.cMsgBoxOK("OK", "MRP Order " + newseed.ToString + " is ready to be collated in P.O. Collation", "Successful MRP RUN", False, True)
            lbMRP.Text = "Complete"
        Catch ex As System.Exception
            lbMRP.Text = "Failed"
            s3GBCode.cMsgBoxOK("OK", ex.Message, "MRP RUN Failed", False, True)
        Finally
            ' Closes the recordset when an error skipped the Close in the loop's normal path.
            If aRsStockLevels.State <> ObjectStateEnum.adStateClosed Then
                aRsStockLevels.Close()
            End If
        End Try
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Uses the hovered control's text as the help title, falling back to "Help" when it is blank
    ''' or cannot be read.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim helpText As String
        Try
            helpText = sender.text
        Catch ex As Exception
            helpText = "Help"
        End Try
        If helpText = "" Then
            helpText = "Help"
        End If
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, helpText, Nothing)
    End Sub
    ''' <summary>
    ''' Recurses into children before attaching the hover handler, so every descendant is covered
    ''' but the form itself is not.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control
        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then
                ItterateControls(myCont)
            End If
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
