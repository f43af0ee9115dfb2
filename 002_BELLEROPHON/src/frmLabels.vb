' Prints barcode labels for stock items that are scanned into tbItemCode and ended with Enter.
' GetItem splits the scan at "|" into a stock-level id and a copy count, and resolves stock,
' colour and description through single-value OleDb queries. It then fills the on-screen labels,
' sets the barcode data and prints one job per copy. Each page handler reads dimensions and
' material through an ADODB recordset keyed on iStockSYSCODE, so GetItem must set that field
' first. On load every nested control gets a hover-help handler, and disposal clears the parent's
' bLabels flag and removes the user-screen entry.
Imports System.Drawing.Printing
Imports ADODB
Imports System.Math
Imports System.Drawing.Drawing2D

Public Class frmLabels
    Inherits System.Windows.Forms.Form
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Written by GetItem for each scan; iStockSYSCODE is the stock id that the page handler later
    ''' queries.
    ''' </summary>
    Dim iStockSYSCODE As Long
    Dim iStockColID As Long
    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' If building the brush fails, painting stops here and the base background drawn above
        ' remains.
        On Error Resume Next
        ' The gradient runs from white to the colour built from stdCRed, stdCGreen and stdCBlue.
        Dim oGradBrush As New LinearGradientBrush(Me.ClientRectangle, System.Drawing.Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(oGradBrush, Me.ClientRectangle)
        oGradBrush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

#Region "Form Level Definitions"

    Private Sub frmLabels_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each step has its own Try so that a failure clearing the flag, for example when myMum is
        ' Nothing, still lets DelUserScreen run.
        Try

            myMum.bLabels = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub frmLabels_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Load
        Skin(Me)
    End Sub
#End Region

    ' MAIN cFUNCTIONS FOR THIS PROGRAMME

    Private Function ReturnColourSpecific(ByVal mySYS As Long, ByVal myCOL As Long) As Long

        ' Joins each stock-level row to its colour row so it can find the level whose colour row
        ' carries the given colour id for the given stock id.
        Dim sSQL As String = "SELECT s3STOCKLEVELS.SYSID FROM s3STOCKLEVELS " & _
      "INNER JOIN s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID=s3STOCKCOLOURS.SYSID " & _
      "where s3STOCKCOLOURS.sCOLOURID=" & myCOL.ToString & _
      " AND s3STOCKLEVELS.sStockID=" & mySYS.ToString

        ReturnColourSpecific = 0
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = sSQL
        ' ExecuteScalar returns the first column of the first row; with no matching row it returns
        ' Nothing, which CLng turns into 0.
        ReturnColourSpecific = CLng(cmd.ExecuteScalar)
    End Function

    Private Sub btLabel_Click()

        ' CInt runs before FixNullInt, so non-numeric quantity text throws here and the error
        ' reaches GetItem's handler.
        Dim mQty As Integer = CInt(FixNullInt(CInt(Me.lQTY.Text)))
        ' Each copy is a separate print job; the PrintDialog is never shown and only supplies the
        ' default printer's paper size.
        For i As Integer = 1 To mQty
            Dim doc As New PrintDocument
            Dim pd As New PrintDialog
            doc.DocumentName = "Printing a Barcode"
            doc.DefaultPageSettings.PaperSize = pd.PrinterSettings.DefaultPageSettings.PaperSize
            AddHandler doc.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL
            doc.Print()
        Next

    End Sub
    ''' <summary>
    ''' When a query fails, the exception is passed on to GetItem's handler, so no value is
    ''' returned.
    ''' </summary>
    Private Function GetData(ByVal sTable As String, ByVal sField As String, ByVal sWhere As String) As Object

        Dim sSQL As String = "SELECT " & sField & " FROM " & sTable & " WHERE " & sWhere
        Dim cmd As New OleDb.OleDbCommand
        Dim oResults As Object
        Try
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = sSQL
            oResults = cmd.ExecuteScalar
        Catch ex As Exception
            Throw
        End Try
        Return oResults

    End Function


    Private Sub GetItem()

        Try

            Dim sCodeCompany As String
            Dim sCodeColour As String
            Dim sQTY As String
            Dim lCompCode As Long
            Dim lColourCode As Long
            Dim sBarcode As String
            Dim lStock As Long
            Dim mGROUP As Integer
            Dim sName, sCode As String

            ' For a scan of "00123|5", sCode becomes "00123" and then "123", and sQTY becomes "5"
            ' (at most five characters after the bar, trimmed). Without a "|", InStr gives 0 and
            ' Mid is called with length -1, which throws and ends in the "Wrong Barcode" message.
            sCode = Mid(Me.tbItemCode.Text, 1, InStr(Me.tbItemCode.Text, "|") - 1)
            sCode = CLng(sCode).ToString
            sQTY = Trim(Mid(Me.tbItemCode.Text, InStr(Me.tbItemCode.Text, "|") + 1, 5))

            ' The lookups are chained: the stock-level row gives the stock id and the colour-row
            ' id, and that colour row gives the colour id used for the name and the barcode.
            lStock = CLng(GetData("s3STOCKLEVELS", "sSTOCKID", "SYSID=" & sCode))
            lColourCode = CLng(GetData("s3STOCKLEVELS", "sCOLOURID", "SYSID=" & sCode))
            lCompCode = CLng(GetData("s3STOCKCOLOURS", "sCOLOURID", "SYSID=" & lColourCode.ToString))
            mGROUP = CInt(GetData("s3STOCKLEVELS", "sSTOCKID", "SYSID=" & sCode))
            iStockColID = lColourCode
            iStockSYSCODE = lStock
            sName = CStr(GetData("s3STOCKDESCRIPTION", "sDESCRIPTION", "sSTOCKID=" & lStock.ToString))
            sCodeCompany = CStr(GetData("s3STOCKDESCRIPTION", "sOURCODE", "sSTOCKID=" & lStock.ToString))
            sCodeColour = CStr(GetData("s3COLOURS", "cNAME", "SYSID=" & lCompCode.ToString))

            Me.lProductCode.Text = sCodeCompany
            Me.tbDescription.Text = sName
            Me.lCodeColour.Text = sCodeColour
            Me.lQTY.Text = sQTY

            ' Encodes the stock-level id found for this stock and colour; it becomes "0" when no
            ' level matches.
            sBarcode = ReturnColourSpecific(iStockSYSCODE, lCompCode).ToString

            Me.Barcode1.DataToEncode = sBarcode
            ' Prints as many copies as sQTY, which was written to lQTY just above.
            Call btLabel_Click()

            Me.tbItemCode.Focus()
        Catch ex As Exception
            ' Any failure from parsing, a query or printing lands here with the same message.
            cMsgBoxOK("OK", "Wrong Barcode", "Error on Read", True, True)
        End Try

    End Sub

    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, _
           ByVal ppea As PrintPageEventArgs)

        Dim sDesc As String = "na"
        Dim sX As String = "na"
        Dim sY As String = "na"
        Dim sZ As String = "na"
        Dim sUnits As String = "na"
        Dim sActivation As String = "na"
        Dim sHanding As String = "na"
        Dim sMat As String = "na"
        Dim sSQL As String = "SELECT s3STOCKDESCRIPTION.*, s3STOCKSTRUCTURE.*, s3MATERIALTYPE.sDESCRIPTION as sDESCMAT " & _
        "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID " & _
        "LEFT OUTER JOIN s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID " & _
        "WHERE s3STOCKDESCRIPTION.sSTOCKID=" & iStockSYSCODE.ToString
        Dim rs As New ADODB.Recordset
        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
        ' If the query returns no row, MoveFirst throws and every field keeps "na", so the label
        ' still prints with those placeholders.
        Try
            rs.MoveFirst()
            sDesc = rs.Fields.Item("sSHORTDESC").Value.ToString
            sX = rs.Fields.Item("sX").Value.ToString
            sY = rs.Fields.Item("sY").Value.ToString
            sZ = rs.Fields.Item("sZ").Value.ToString
            sHanding = rs.Fields.Item("sHANDING").Value.ToString
            sMat = rs.Fields.Item("sDESCMAT").Value.ToString

        Catch ex As Exception

        End Try

        rs.Close()
        Dim g As Graphics = ppea.Graphics
        ' All coordinates below are in millimetres: the product code sits at y 3, text lines
        ' follow every 5 mm from y 10 to 30, X, Y and Z share one line at x 2, 17 and 32, and the
        ' barcode image is drawn at (10, 38).
        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1
        Dim fntBarcode As New Font(Me.lFont.Font, FontStyle.Bold)
        Dim fntBarcode1 As New Font(Me.lFont2.Font, FontStyle.Bold)
        Barcode1.RefreshPrinterDPI()
        Dim metaFile As Imaging.Metafile = Barcode1.Picture
        g.DrawImage(metaFile, 10, 38)
        g.DrawString(lProductCode.Text, fntBarcode1, Brushes.Black, 2, 3)
        g.DrawString(sDesc, fntBarcode, Brushes.Black, 2, 10)
        g.DrawString(sMat, fntBarcode, Brushes.Black, 2, 15)
        g.DrawString(lCodeColour.Text, fntBarcode, Brushes.Black, 2, 20)
        g.DrawString("X: " & sX, fntBarcode, Brushes.Black, 2, 25)
        g.DrawString("Y: " & sY, fntBarcode, Brushes.Black, 17, 25)
        g.DrawString("Z: " & sZ, fntBarcode, Brushes.Black, 32, 25)
        g.DrawString("Handing: " & sHanding, fntBarcode, Brushes.Black, 2, 30)
        fntBarcode.Dispose()
        fntBarcode1.Dispose()

    End Sub

    Private Sub tbItemCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
          Handles tbItemCode.KeyPress
        ' A carriage return marks the end of a scan; the box is cleared afterwards whether or not
        ' GetItem succeeded, because GetItem handles its own errors.
        If e.KeyChar = ControlChars.Cr Then

            GetItem()
            Me.tbItemCode.Text = ""
        End If
    End Sub

    Private Sub tbItemCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbItemCode.TextChanged

    End Sub

    ''' <summary>
    ''' Printing is started by the parameterless btLabel_Click called from GetItem, not by this
    ''' handler.
    ''' </summary>
    Private Sub btLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLabel.Click

    End Sub
    'provide help route
    '   and help file name
    '******************************************************
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sThisItem As String
        ' The sender is read late-bound; a sender without a Text member, or one with empty text,
        ' falls back to "Help".
        Try
            sThisItem = sender.text
        Catch
            sThisItem = "Help"
        End Try
        If sThisItem = "" Then sThisItem = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sThisItem, Nothing)
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' Load also runs the Skin handler above; this one wires hover help across the control
        ' tree.
        ItterateControls(Me)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        'is my Parent passed in control
        ' is a container.. loop through and assign events to children
        ' if there are no children the following will not throw an error or do anything
        For Each ctl As Control In ParentCont.Controls
            ' Recursion comes first, so controls at every depth are reached, and container
            ' controls also get the handler themselves.
            If ctl.Controls.Count > 0 Then
                ItterateControls(ctl)
            End If
            Try

                AddHandler ctl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

End Class
