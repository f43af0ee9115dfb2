' The form loads a comma-separated product file into a grid. After checking the import options, it
' creates stock records for each row whose code is not already in the stock description table.
' Choosing a file fills dgvImp through PopDataGrid. The add button runs CheckOpts, asks for
' confirmation, then passes each new code to AddStock. AddStock writes the master, description,
' structure, bill-of-materials and range rows through helpers that share myDad's OLE DB connection
' and seed generator. Codes that throw are listed in lvErrs, which the error panel shows and can
' copy, and on load every control gets a hover handler that opens help.
Imports Microsoft.VisualBasic.FileIO

Public Class frmImportProds
    Inherits System.Windows.Forms.Form
''' <summary>
''' Holds four edge values as text that are written straight into the structure insert; getEdge
''' fills each with "0".
''' </summary>
Private Structure Edgeinfo
        Friend edge1 As String
        Friend edge2 As String
        Friend edge3 As String
        Friend edge4 As String
    End Structure
    ''' <summary>
    ''' myDad supplies the connections, user id and seeds every database helper uses, so it must be
    ''' set before any import; myMum only has its bImp flag cleared when this form is disposed.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    'Custom Background
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' Paints a diagonal gradient from white to the standard colour over the whole client area,
        ' then disposes the brush whether or not it was used.
        MyBase.OnPaintBackground(e)
        ' Any error while building or using the brush is skipped line by line instead of escaping
        ' from the paint handler.
        On Error Resume Next
        Dim rect As Rectangle = Me.ClientRectangle
        Dim mode As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.BackwardDiagonal
        Dim b As New Drawing2D.LinearGradientBrush(rect, Color.White, _
             Color.FromArgb(stdCRed, stdCGreen, stdCBlue), mode)
        ' When bRemote is True only the base background is painted and the gradient is skipped.
        If bRemote = False Then
            e.Graphics.FillRectangle(b, rect)
        End If
        b.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Tells myMum the import form is gone; the empty Catch means a missing myMum does not make
    ''' disposal throw.
    ''' </summary>
    Private Sub frmImport_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bImp = False
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs on Load, not on activation, and applies the shared skin to this form.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        s3GBCode.Skin(Me)
    End Sub
    ''' <summary>
    ''' Rebuilds the grid as four fixed unbound columns and appends one row per CSV record. The
    ''' status text shows a wait message until the caller replaces it.
    ''' </summary>
    Private Sub PopDataGrid(ByVal myFileName As String)
        Cursor.Current = Cursors.WaitCursor
        tbFileName.Text = "Reading File. Please Wait..."
        Using myReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFileName)
            With myReader
                ' Only commas split fields; TextFieldParser honours quoted fields by default, so a
                ' quoted description can still contain commas.
                .Delimiters = New String() {","}
                'Add Columns
                dgvImp.DataSource = Nothing
                ' The data source is cleared first because Rows.Add below only works on an unbound
                ' grid.
                dgvImp.Columns.Clear()
                dgvImp.Columns.Add("CODE", "CODE")
                dgvImp.Columns.Add("DESCRIPTION", "DESCRIPTION")
                dgvImp.Columns.Add("RETAILPRICE", "RETAIL PRICE")
                dgvImp.Columns.Add("COMMERCIALPRICE", "COMMERCIAL PRICE")
                Try
                    While Not .EndOfData
                        ' CSV fields fill the grid by position: code, description, retail price,
                        ' commercial price. A parse error stops the read, clears the grid and is
                        ' passed on to the caller.
                        dgvImp.Rows.Add(.ReadFields)
                    End While
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    tbFileName.Text = "Unable to read the CSV file. This program will only read Comma Seperated Value Files. (" & ex.ToString & ")"
                    dgvImp.Rows.Clear()
                    ' Rethrowing lets btnChooseFile_Click show its own error text. The Using block
                    ' still disposes the parser, and the cursor was reset just above because the
                    ' reset at the end is skipped.
                    Throw
                End Try
            End With
        End Using
        ' Only reached when the whole file was read; the failure path restores the cursor in its
        ' Catch.
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' A code counts as existing when a description row carries it as sOURCODE. GetSYSIDfromTEXT
    ''' returns 0 both for no match and for a query error, so either case reads as "not there".
    ''' </summary>
    Private Function CheckExists(ByVal sCode As String) As Boolean
        Dim bResult As Boolean = False
        If GetSYSIDfromTEXT("s3STOCKDESCRIPTION", "sOURCODE", sCode) <> 0 Then
            bResult = True
        End If
        Return bResult
    End Function
    ''' <summary>
    ''' Returns True when something is wrong, the reverse of a validity flag. Each check runs only
    ''' while no earlier one failed, so at most one message is shown. Numeric boxes get focus and
    ''' selection so the user can retype.
    ''' </summary>
    Private Function CheckOpts() As Boolean
        Dim bError As Boolean = False
        If Not bError Then
            If cbSupplier.Text = "" Then
                bError = True
                cMsgBoxOK("Ok", "No Supplier Selected.", "Error", False, False)
            End If
        End If
        If Not bError Then
            If txtProdType.Text = "" Then
                bError = True
                cMsgBoxOK("Ok", "No Product Type Selected.", "Error", False, False)
            End If
        End If
        If Not bError Then
            ' Val reads only the leading number, so blank, "abc" and "0.0" all count as zero and
            ' fail, while "5x" passes as 5.
            If Val(txtMinOrdQty.Text) = 0 Then
                bError = True
                cMsgBoxOK("Ok", "Min Ord Qty cannot be 0 or blank.", "Error", False, False)
                txtMinOrdQty.Focus()
                txtMinOrdQty.SelectAll()
            End If
        End If
        If Not bError Then
            If Val(txtPackSize.Text) = 0 Then
                bError = True
                cMsgBoxOK("Ok", "Pack Size cannot be 0 or blank.", "Error", False, False)
                txtPackSize.Focus()
                txtPackSize.SelectAll()
            End If
        End If
        If Not bError Then
            If Val(txtReqQty.Text) = 0 Then
                bError = True
                cMsgBoxOK("Ok", "Req Qty cannot be 0 or blank.", "Error", False, False)
                txtReqQty.Focus()
                txtReqQty.SelectAll()
            End If
        End If
        If Not bError Then
            If Val(txtMax.Text) = 0 Then
                bError = True
                cMsgBoxOK("Ok", "Max Range Level cannot be 0 or blank.", "Error", False, False)
                txtMax.Focus()
                txtMax.SelectAll()
            End If
        End If
        If Not bError Then
            ' The minimum level is only checked for blank text, so "0" is allowed here while the
            ' maximum must be non-zero.
            If txtMin.Text = "" Then
                bError = True
                cMsgBoxOK("Ok", "Min Range Level cannot blank.", "Error", False, False)
                txtMin.Focus()
                txtMin.SelectAll()
            End If
        End If
        If Not bError Then
            If Val(txtLeadTime.Text) = 0 Then
                bError = True
                cMsgBoxOK("Ok", "Lead Time cannot be 0 blank.", "Error", False, False)
                txtLeadTime.Focus()
                txtLeadTime.SelectAll()
            End If
        End If
        If Not bError Then
            If cbUplift.Checked = True Then
                ' The percentage is only required while the uplift box is ticked.
                If Val(nListPer.Value) = 0 Then
                    bError = True
                    cMsgBoxOK("Ok", "You have ticked to Uplift the List Price of the Products but have not specified a Percentage. Please enter a figure or Un-tick the option.", "Error", False, False)
                    nListPer.Focus()
                End If
            End If
        End If
        If Not bError Then
            ' A file counts as chosen once tbFileName no longer reads exactly this text. After a
            ' failed read it holds an error message instead, and the empty grid is then caught by
            ' the row count check below.
            If tbFileName.Text = "NO FILE SELECTED" Then
                bError = True
                cMsgBoxOK("Ok", "You haven't selected a Stock File to Import.", "Error", False, False)
            End If
        End If
        If Not bError Then
            If dgvImp.RowCount < 1 Then
                bError = True
                cMsgBoxOK("Ok", "There doesn't seem to be any data in the file you have chosen. Please check or select another File.", "Error", False, False)
            End If
        End If

        Return bError
    End Function
    ''' <summary>
    ''' The helper calls inside the string concatenation run while the query is built. So the
    ''' description and structure rows are inserted before the master row that refers to them. The
    ''' range, supplier and level rows of the options chosen follow it.
    ''' </summary>
    Private Sub AddStock(ByVal sCode As String, ByVal sDesc As String, ByVal r As DataGridViewRow)
        ' The button is disabled while one row is written. If an exception escapes, the re-enable
        ' at the end is skipped and the caller restores the button and cursor.
        btnAddProds.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        'The Following Information Needs to be added to the database...
        Dim sDate As String
        Dim oCmd As OleDb.OleDbCommand
        Dim myQry As String = ""
        oCmd = New OleDb.OleDbCommand
        Dim sTime As String

        'We need to create a stock code
        Dim myNewStock As String = GetNewSeed(myDad).ToString
        Dim UserID As Long = myDad.UserId
        ' The date is formatted month/day/year and the time as 24-hour, and both are embedded as
        ' quoted text in the master insert.
        sDate = Format(Now, "MM/dd/yyyy")
        sTime = Format(Now, "HH:mm:ss")
        'STOCK MAIN TABLE
        myQry = "INSERT INTO s3STOCKMASTER (SYSID,sKBBTYPE,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD,sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD,sC1,sC2,sC3,sC4,sC5,sC6,sC7,sC8) VALUES (" & myNewStock.ToString & "," & ADDKBBTYPE("K").ToString & "," & ADDDESCRIPTION(myNewStock, sCode, sDesc, sDesc).ToString & "," & ADDStructure(myNewStock, 0, 0, 0).ToString & ",1,1,1,1,1,1,'" & UserID.ToString & "','" & sDate & "','" & sTime & "','" & UserID.ToString & "','" & sDate & "','" & sTime & "','False','False','False','False','False','False','False','False')"
        ' The master row uses the new seed as its SYSID and stores the ids returned by ADDKBBTYPE,
        ' ADDDESCRIPTION and ADDStructure. The other foreign keys are fixed at 1 and the eight sC
        ' flags at 'False'. The helpers receive myNewStock implicitly converted to Long, so the
        ' seed text must be numeric.
        oCmd.Connection = myDad.myOleConnection
        oCmd.CommandText = myQry
        ' An exception here reaches btnAddProds_Click, which lists the code as an error; the
        ' description and structure rows already inserted by the helpers are not removed by this
        ' method.
        oCmd.ExecuteScalar()

        'BOM
        ADDBOM(myNewStock, myNewStock)
        ' The bill of materials links the item to itself with quantity 1 before the range rows
        ' take the grid row's prices.
        ADDRANGE(myNewStock, r)
        btnAddProds.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub UpdateStock()

    End Sub
    ''' <summary>
    ''' Looks up the SYSID of the KBB type with the given code, falling back to "O" for "NULL" or
    ''' empty. CLng of Nothing is 0, so a missing type yields 0. A query error shows a message box
    ''' and also returns 0.
    ''' </summary>
    Private Function ADDKBBTYPE(ByVal myKBB As String) As Long
        Dim myKBBSeed As String
        Dim myQry As String
        myKBBSeed = GetNewSeed(myDad).ToString
        Dim oCmd As New OleDb.OleDbCommand
        If myKBB = "NULL" Or myKBB = "" Then
            myKBB = "O"
        End If
        myQry = "SELECT TOP 1 SYSID from s3KBBTYPE where sKBBTYPECODE=?"
        ' OLE DB parameters are matched by position, so "?" only marks order; If(…, "") turns
        ' Nothing into an empty string.
        oCmd.Parameters.AddWithValue("?", If(myKBB, ""))
        oCmd.Connection = myDad.myOleConnection
        oCmd.CommandText = myQry
        Try
            Return CLng(oCmd.ExecuteScalar)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Inserts the description row and returns its new SYSID. Code and texts are passed as
    ''' positional parameters. The product type is taken from lblProdTypeID, which is pasted into
    ''' the SQL and so must hold the numeric id set by the product type lookup.
    ''' </summary>
    Private Function ADDDESCRIPTION(ByVal MainCode As Long, ByVal sOURCODE As String, ByVal ShortDesc As String, ByVal LongDesc As String) As Long
        Dim oCmd As New OleDb.OleDbCommand
        Dim myQry As String
        Dim myDESCSeed As String = GetNewSeed(myDad).ToString
        myQry = "INSERT INTO s3STOCKDESCRIPTION (SYSID,sDESCRIPTION,sSHORTDESC,sSTockType,sOURCODE,sSTOCKID,sINGUIDE,sMADEIN,sTAGGED,sPUBLISH) VALUES (" & myDESCSeed.ToString & ",?,?," & lblProdTypeID.Text & ",?," & MainCode.ToString & ",0,0,0,1)"
        ' Parameter order must follow the placeholders: long description, short description, then
        ' the code.
        oCmd.Parameters.AddWithValue("?", If(LongDesc, ""))
        oCmd.Parameters.AddWithValue("?", If(ShortDesc, ""))
        oCmd.Parameters.AddWithValue("?", If(sOURCODE, ""))
        oCmd.Connection = myDad.myOleConnection
        oCmd.CommandText = myQry
        Try
            oCmd.ExecuteScalar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The seed is returned even when the insert failed and only showed a message box, so the
        ' master row still refers to it.
        Return myDESCSeed
    End Function
    ''' <summary>
    ''' Returns the first SYSID whose field equals the text, with table and field names concatenated
    ''' and only the value parameterised. With no match ExecuteScalar gives Nothing, ToString
    ''' throws, and the swallowed exception leaves the default return of 0.
    ''' </summary>
    Private Function GetSYSIDfromTEXT(ByVal sTableName As String, ByVal sFieldName As String, ByVal sFieldText As String) As Long
        Dim oCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand("SELECT TOP 1 SYSID FROM " & sTableName & " where " & sFieldName & "=?", myDad.myOleConnection)
        oCmd.Parameters.AddWithValue("?", If(sFieldText, ""))
        Try
            Return CLng(oCmd.ExecuteScalar.ToString)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Inserts one structure row for the stock item and returns its new SYSID. The row holds the
    ''' given dimensions, four edges from getEdge and twelve groove values of 0. Its material type
    ''' and handing are looked up by text, and each lookup writes 0 when nothing matches.
    ''' </summary>
    Private Function ADDStructure(ByVal MainCode As Long, ByVal sx As Double, ByVal sy As Double, ByVal sz As Double) As Long
        Dim oCmd As New OleDb.OleDbCommand
        Dim myQry As String
        Dim mySSeed As String = GetNewSeed(myDad).ToString
        Dim mySEdge As String = "No Edge"
        Dim mySHAND As String = "U"

        'Build New Structure
        myQry = "INSERT INTO s3STOCKSTRUCTURE ("
        myQry += "SYSID,"
        myQry += "sSTOCKID,"
        myQry += "sX,"
        myQry += "sY,"
        myQry += "sZ,"
        myQry += "sEDGE1,"
        myQry += "sEDGE2,"
        myQry += "sEDGE3,"
        myQry += "sEDGE4,"
        myQry += "sGROOVE1x,"
        myQry += "sGROOVE2x,"
        myQry += "sGROOVE3x,"
        myQry += "sGROOVE4x,"
        myQry += "sGROOVE1y,"
        myQry += "sGROOVE2y,"
        myQry += "sGROOVE3y,"
        myQry += "sGROOVE4y,"
        myQry += "sGROOVE1z,"
        myQry += "sGROOVE2z,"
        myQry += "sGROOVE3z,"
        myQry += "sGROOVE4z,"
        myQry += "sMATERIALTYPE,"
        myQry += "sHANDING"
        myQry += ") VALUES ("
        myQry += mySSeed.ToString & ","
        myQry += MainCode.ToString & ","
        ' AddStock passes 0, 0, 0, so each dimension is written as 0.
        myQry += FixNum(sx) & ","
        myQry += FixNum(sy) & ","
        myQry += FixNum(sz) & ","
        ' getEdge builds a fresh structure on each of these four calls, and every edge comes back
        ' as "0".
        myQry += getEdge(mySEdge).edge1 & ","
        myQry += getEdge(mySEdge).edge2 & ","
        myQry += getEdge(mySEdge).edge3 & ","
        myQry += getEdge(mySEdge).edge4 & ","
        myQry += "0,"
        myQry += "0,"
        myQry += "0,"
        myQry += "0,"
        myQry += "0,"
        myQry += "0,"
        myQry += "0,"
        myQry += "0,"
        myQry += "0,"
        myQry += "0,"
        myQry += "0,"
        myQry += "0,"
        myQry += GetSYSIDfromTEXT("s3MATERIALTYPE", "sTYPE", "19").ToString & ","
        myQry += GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", mySHAND).ToString
        myQry += ")"

        oCmd.Connection = myDad.myOleConnection
        oCmd.CommandText = myQry
        Try
            oCmd.ExecuteScalar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return mySSeed
    End Function
    ''' <summary>
    ''' Turns a number into SQL text with Double.ToString; for the zeros AddStock passes, the result
    ''' is "0".
    ''' </summary>
    Public Function FixNum(ByVal myNum As Double) As String
        Dim myVal As String
        Try
            myVal = myNum.ToString
        Catch ex As Exception
            myVal = "0.0"
        End Try

        Return myVal
    End Function
    ''' <summary>
    ''' Returns all four edges as "0" whatever text is passed in.
    ''' </summary>
    Private Function getEdge(ByVal sEdge As String) As Edgeinfo
        Dim structEdge As Edgeinfo
        structEdge.edge1 = "0"
        structEdge.edge2 = "0"
        structEdge.edge3 = "0"
        structEdge.edge4 = "0"
        Return structEdge
    End Function
    ''' <summary>
    ''' Inserts a bill-of-materials row with quantity 1 and the handing whose hCODE is "U". Errors
    ''' are swallowed, so a failed insert neither stops the import nor counts as an error.
    ''' </summary>
    Private Sub ADDBOM(ByVal MainCode As Long, ByVal ChildCode As Long)
        Dim oCmd As New OleDb.OleDbCommand
        Dim myQry As String
        Dim myDESCSeed As String = GetNewSeed(myDad).ToString
        myQry = "INSERT INTO s3BILLOFMATERIALS (SYSID,bSTOCKID,bCHILD,bQTY,bHANDING) VALUES (" & myDESCSeed.ToString & "," & MainCode.ToString & "," & ChildCode.ToString & ",1," & GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", "U").ToString & ")"
        oCmd.Connection = myDad.myOleConnection
        oCmd.CommandText = myQry
        Try
            oCmd.ExecuteScalar()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' For each range named 'NOT REQUIRED' (the range a new item is given), adds the costing row (the
    ''' chosen price of the file's row as the list price, uplifted where ticked, and the lead time),
    ''' the chosen supplier as its default with the file's prices and the quantities, and the range's
    ''' max and min levels.
    ''' </summary>
    Private Sub ADDRANGE(ByVal MainCode As Long, ByVal r As DataGridViewRow)
        Dim oCmd As New OleDb.OleDbCommand
        Dim rsRange As New ADODB.Recordset
        ' Val reads the leading number of each price cell: "12.50" gives 12.5, while a blank or a
        ' value starting with a currency sign gives 0.
        Dim dRetail As Double = Val(Convert.ToString(r.Cells(2).Value))
        Dim dComm As Double = Val(Convert.ToString(r.Cells(3).Value))
        ' Retail is used when rbRet is checked, otherwise the commercial price.
        Dim dList As Double = If(rbRet.Checked, dRetail, dComm)
        ' For example, a list price of 100 with an uplift of 10 becomes 100 × 1.10 = 110.
        If cbUplift.Checked Then dList = dList * (1 + nListPer.Value / 100)
        ' cbSYSSUP is filled in the same loop as cbSupplier, so the selected index of one gives
        ' the supplier SYSID in the other.
        Dim sSupp As String = cbSYSSUP.Items(cbSupplier.SelectedIndex).ToString
        oCmd.Connection = myDad.myOleConnection
        ' The ranges are read through the ADO connection while the inserts go through the OLE DB
        ' connection. The Finally closes the recordset even when an insert throws, and the
        ' exception then travels up through AddStock.
        rsRange.Open("SELECT SYSID FROM s3RANGES where rRANGENAME='NOT REQUIRED'", myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            Do Until rsRange.EOF
                Dim sRange As String = rsRange.Fields("SYSID").Value.ToString
                ' The costing id is kept so the supplier row below can point back to this costing
                ' row through sRANGECOSTID.
                Dim sCostID As String = GetNewSeed(myDad).ToString
                oCmd.CommandText = "INSERT INTO s3STOCKRANGECOSTING (SYSID,sSTOCKID,sRANGEID,sLISTPRICE,sLEADTIME) VALUES (" & sCostID & "," & MainCode.ToString & "," & sRange & ",?,?)"
                ' The command object is reused for four statements, so parameters are cleared
                ' before each one to keep the positional placeholders aligned.
                oCmd.Parameters.Clear()
                oCmd.Parameters.AddWithValue("?", dList)
                oCmd.Parameters.AddWithValue("?", Val(txtLeadTime.Text))
                oCmd.ExecuteScalar()
                oCmd.CommandText = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES (" & GetNewSeed(myDad).ToString & "," & sSupp & "," & sRange & "," & MainCode.ToString & ",'True')"
                oCmd.Parameters.Clear()
                oCmd.ExecuteScalar()
                ' Eight placeholders are filled in order: code, description, retail, commercial,
                ' lead time, minimum order, pack size, required quantity. The pack type is fixed
                ' at 0 and the cost date is today.
                oCmd.CommandText = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sPACKTYPE,sREQQTY) VALUES (" & GetNewSeed(myDad).ToString & "," & sSupp & ",?,?,?,?,?,'" & Format(Now, "MM/dd/yyyy") & "'," & sCostID & ",?,?,0,?)"
                oCmd.Parameters.Clear()
                oCmd.Parameters.AddWithValue("?", RemoveComma(CheckString(Convert.ToString(r.Cells(0).Value))))
                oCmd.Parameters.AddWithValue("?", RemoveComma(CheckString(Convert.ToString(r.Cells(1).Value))))
                oCmd.Parameters.AddWithValue("?", dRetail)
                oCmd.Parameters.AddWithValue("?", dComm)
                oCmd.Parameters.AddWithValue("?", Val(txtLeadTime.Text))
                oCmd.Parameters.AddWithValue("?", Val(txtMinOrdQty.Text))
                oCmd.Parameters.AddWithValue("?", Val(txtPackSize.Text))
                oCmd.Parameters.AddWithValue("?", Val(txtReqQty.Text))
                oCmd.ExecuteScalar()
                ' New levels start with zero current, allocated, on-order and unallocated stock;
                ' only max and min come from the form.
                oCmd.CommandText = "INSERT INTO s3STOCKRANGELEVELS (SYSID,sSTOCKID,sRANGEID,sCURRENT,sALLOCATED,sMAX,sMIN,sONORDER,sUNALLOCATED) VALUES (" & GetNewSeed(myDad).ToString & "," & MainCode.ToString & "," & sRange & ",0,0,?,?,0,0)"
                oCmd.Parameters.Clear()
                oCmd.Parameters.AddWithValue("?", Val(txtMax.Text))
                oCmd.Parameters.AddWithValue("?", Val(txtMin.Text))
                oCmd.ExecuteScalar()
                rsRange.MoveNext()
            Loop
        Finally
            rsRange.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the supplier names and their parallel SYSID list once, on the first drop-down. If the
    ''' loop throws, the swallowed error leaves both lists partly filled, and they are not reloaded
    ''' because the count is no longer zero.
    ''' </summary>
    Private Sub cbSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSupplier.DropDown
        If cbSupplier.Items.Count < 1 Then
            Dim myQry As String
            myQry = "SELECT * from s3SUPPLIERS ORDER BY sCOMPANYNAME"
            Dim myRs As New ADODB.Recordset
            myRs.ActiveConnection = myDad.myConnection
            myRs.Open(myQry)
            Try
                While Not myRs.EOF
                    cbSupplier.Items.Add(myRs.Fields("sCOMPANYNAME").Value.ToString)
                    cbSYSSUP.Items.Add(myRs.Fields("SYSID").Value.ToString)
                    myRs.MoveNext()
                End While
            Catch ex As Exception

            End Try

            myRs.Close()
        End If
    End Sub
    Private Sub cbSupplier_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSupplier.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Stores the chosen type's SYSID in lblProdTypeID for ADDDESCRIPTION. A cancelled lookup
    ''' returns 0 and leaves any previous id in place.
    ''' </summary>
    Private Sub btnLUProdType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUProdType.Click
        Dim sysid As Long = 0
        sysid = ShowLookUp("SELECT sTYPECODE,sTYPEDESC,SYSID FROM s3STOCKTYPES ORDER BY sTYPECODE ASC", "Prod Type,Description,ID", txtProdType)
        If sysid <> 0 Then
            lblProdTypeID.Text = sysid
        End If
    End Sub
    ''' <summary>
    ''' Splits myColumns on commas into ListView headers and passes the list and query to
    ''' DbPickerNoTick. The first selected item then fills the control and gives the id, and 0 is
    ''' returned when nothing is picked.
    ''' </summary>
    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myControl As Control) As Long
        Cursor.Current = Cursors.WaitCursor
        Dim lvItems As New ListView
        Dim i As Short = 0
        Dim sCol As String = ""
        Dim myIDVal As Long = 0
        ' For "Prod Type,Description,ID", each comma adds the text gathered so far as a 40-wide
        ' column, and the last character adds the remainder: "Prod Type" and "Description" at 40,
        ' "ID" at 15.
        For i = 1 To Len(myColumns)
            If Mid(myColumns, i, 1) <> "," Then
                sCol += Mid(myColumns, i, 1)
            Else
                lvItems.Columns.Add(sCol, 40, HorizontalAlignment.Left)
                sCol = ""
            End If
            If i = Len(myColumns) Then lvItems.Columns.Add(sCol, 15, HorizontalAlignment.Left)
        Next
        Dim lvList As ListView = DbPickerNoTick("Please Select an Item", myDad.myConnection, lvItems, mySQL, False)
        Cursor.Current = Cursors.Default
        If lvList.SelectedItems.Count > 0 Then
            ' For the product type box the text becomes "code (description)" and the id is in the
            ' third column; any other control takes the first column and the id from the second.
            ' The id text is converted implicitly to Long.
            If myControl.Name = "txtProdType" Then
                myControl.Text = lvList.SelectedItems(0).SubItems(0).Text & " (" & lvList.SelectedItems(0).SubItems(1).Text & ")"
                myIDVal = lvList.SelectedItems(0).SubItems(2).Text
            Else
                myControl.Text = lvList.SelectedItems(0).SubItems(0).Text
                myIDVal = lvList.SelectedItems(0).SubItems(1).Text
            End If
        End If
        Return myIDVal
    End Function

    ''' <summary>
    ''' The uplift percentage can only be edited while the uplift box is ticked.
    ''' </summary>
    Private Sub cbUplift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUplift.CheckedChanged
        nListPer.Enabled = cbUplift.Checked
    End Sub

    ''' <summary>
    ''' Shared by both price options and the uplift box; the checked control takes lblBold's font
    ''' and the unchecked one lblUnbold's. sender is late-bound, so this relies on each control
    ''' having Checked and Font.
    ''' </summary>
    Private Sub rbRet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRet.CheckedChanged, rbCom.CheckedChanged, cbUplift.CheckedChanged
        If sender.checked = True Then
            sender.Font = lblBold.Font
        Else
            sender.Font = lblUnbold.Font
        End If
    End Sub

    ''' <summary>
    ''' Setting Handled discards the key whenever AllowNumber returns True. The lead time box is not
    ''' in this list, so its keys are not filtered here.
    ''' </summary>
    Private Sub txtMin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMin.KeyPress, txtMax.KeyPress, txtReqQty.KeyPress, txtPackSize.KeyPress, txtMinOrdQty.KeyPress
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Export()
        Dim bError As Boolean
        Dim myFile As New SaveFileDialog
        bError = False
        myFile.Filter = "Comma Seperated Values|*.csv"
        myFile.Title = "Export File To"
        myFile.FileName = "Stock Export.csv"

        If myFile.ShowDialog = Windows.Forms.DialogResult.Cancel Then bError = True
        If myFile.FileName = "" Then bError = True
        If Not bError Then
            Dim myLoc As String = myFile.FileName
            Dim myQRY As String = ""
            Dim myError As Boolean = False
            Dim myRs As New ADODB.Recordset
            Cursor.Current = Cursors.WaitCursor
            btnExport.Enabled = False
            myQRY = ""
            myRs.Open(myQRY, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                Try
                    FileOpen(1, myLoc, OpenMode.Output)
                Catch ex As Exception
                    myError = True
                End Try
                If Not myError Then
                    While Not myRs.EOF
                        myRs.MoveNext()
                    End While
                End If
            End If
            myRs.Close()
            If myError Then cMsgBoxOK("Ok", "Could not Open the File. It may already be in Use.", "File Error", False, False)
            Try
                ' Closing is wrapped because file number 1 may never have been opened.
                FileClose(1)
            Catch ex As Exception

            End Try
            Cursor.Current = Cursors.Default
            btnExport.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The dialog result is not checked; a cancelled dialog leaves FileName empty, so nothing is
    ''' loaded.
    ''' </summary>
    Private Sub btnChooseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseFile.Click
        Dim newFile As OpenFileDialog = New OpenFileDialog
        newFile.InitialDirectory = "c:\"
        newFile.Filter = "*.csv|*.CSV"
        newFile.ShowDialog()
        If newFile.FileName <> "" Then
            Try
                PopDataGrid(newFile.FileName)
                ' On success the wait message is replaced by the path. On failure the error text
                ' replaces the message PopDataGrid set.
                tbFileName.Text = "File Location: '" & newFile.FileName & "'"
            Catch ex As Exception
                tbFileName.Text = "Error Opening File. (" & ex.ToString & ")"
            End Try
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Export()
    End Sub

    ''' <summary>
    ''' Proceeds only when CheckOpts finds no problem and the confirmation returns 1. The error list
    ''' is cleared at the start of each run.
    ''' </summary>
    Private Sub btnAddProds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProds.Click
        If Not CheckOpts() Then
            If cMsgBox("Yes", "No", "Are you sure you want to Add/Update the Stock based on your options?", "Please Confirm", False, False) = 1 Then
                'We are good to go...
                Dim sCode As String = ""

                Dim sDesc As String = ""
                Dim iAdd As Integer = 0
                Dim iUpdate As Integer = 0
                Dim iErr As Integer = 0

                lvErrs.Items.Clear()
                For Each r As DataGridViewRow In dgvImp.Rows
                    ' Code and description are cleaned by CheckString and RemoveComma the same way
                    ' ADDRANGE cleans them for the supplier row.
                    sCode = RemoveComma(CheckString(Convert.ToString(r.Cells(0).Value)))
                    sDesc = RemoveComma(CheckString(Convert.ToString(r.Cells(1).Value)))

                    ' Rows whose code is blank after trimming are skipped without being counted.
                    If Not Trim(sCode) = "" Then
                        'See if it already exists...
                        If CheckExists(sCode) = False Then
                            Try
                                AddStock(sCode, sDesc, r)
                                iAdd = iAdd + 1
                            Catch ex As Exception
                                iErr = iErr + 1
                                lvErrs.Items.Add(sCode)
                                ' AddStock's own restore of the button and cursor was skipped by
                                ' the exception, so it is done here before the next row.
                                btnAddProds.Enabled = True
                                Cursor.Current = Cursors.Default
                            End Try
                        Else

                            UpdateStock()
                            iUpdate = iUpdate + 1
                        End If
                    End If
                Next
                ' For example, 8 added, 0 updated and 2 failed gives "Out of 10 Codes 2 were not
                ' Added/Updated". If every code failed, only the failure count is shown, and with
                ' no failures a breakdown of added and updated counts is shown.
                If iErr > 0 Then
                    'They are errors...
                    If iAdd > 0 Or iUpdate > 0 Then
                        ' These totals count only rows with a code, so skipped blank rows and
                        ' the placeholder row are left out.
                        cMsgBoxOK("Ok", "Out of " & (iAdd + iUpdate + iErr).ToString & " Codes " & iErr.ToString & " were not Added/Updated. Click 'View Error Code List' to see a list of Codes that had problems.", "Part Success", False, False)
                    Else
                        cMsgBoxOK("Ok", iErr.ToString & " Codes were not Added/Updated.", "Failed", False, False)
                    End If

                Else
                    cMsgBoxOK("Ok", (iAdd + iUpdate).ToString & " Codes were successfully Added/Updated." & vbCrLf & "Codes Added: " & iAdd.ToString & vbCrLf & "Codes Updated: " & iUpdate.ToString, "Success", False, False)
                End If
            End If
        End If
    End Sub

    Private Sub btnViewErrs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewErrs.Click
        If lvErrs.Items.Count > 0 Then
            ' Centres the error panel in Panel2; for a width of 600 and a panel of 300 the left
            ' edge is 300 − 150 = 150.
            pErrs.Left = (SplitContainer1.Panel2.Width / 2) - (pErrs.Width / 2)
            pErrs.Top = (SplitContainer1.Panel2.Height / 2) - (pErrs.Height / 2)
            pErrs.Visible = True
        Else
            cMsgBoxOK("Ok", "There Are Currently No Code Errors to View.", "No Errors", False, False)
        End If
    End Sub

    Private Sub btnCloseErrs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseErrs.Click
        pErrs.Visible = False
    End Sub

    Private Sub btnCopyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyList.Click
        ' Copies the listed error codes with CopyListViewToClipboard so they can be pasted
        ' elsewhere.
        CopyListViewToClipboard(lvErrs)
    End Sub
    ''' <summary>
    ''' Late-binds the hovered control's Text as the help title, using "Help" when it has no Text or
    ''' an empty one. ShowHelp gets the form and control names.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myText As String
        Try
            myText = sender.text
        Catch ex As Exception
            myText = "Help"
        End Try
        If myText = "" Then myText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myText, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, hooking children before their parent, so containers and
    ''' nested controls each get the hover help handler once per call.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        'Cycle through the Controls of the Form.
        'This Code looks for an actual named Control.
        For Each c As Control In ParentCont.Controls
            If c.Controls.Count > 0 Then ItterateControls(c)
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' A second Load handler alongside the skin one; it hooks help on every control once the form
    ''' loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
