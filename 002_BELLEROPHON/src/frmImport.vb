' Loads a comma-delimited file into a grid and then, row by row, applies the chosen deletions and
' updates to supplier stock records through an OLE DB connection held by the parent form. Clicking
' the file name box opens a file picker, the load button rebuilds ten fixed grid columns and
' appends each parsed line as a row, and the update button reads cells by fixed position and runs
' one parameterised command per ticked option. The supplier drop-down fills two parallel lists,
' names and IDs, that are read by the same index. On load every control gets a hover handler that
' shows help.
Imports Microsoft.VisualBasic.FileIO
Public Class frmImport
    ''' <summary>
    ''' Supplies both database connections used here and is passed to the screen and help routines;
    ''' nothing in this class assigns it.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only read on disposal, to clear its bmyImp flag.
    ''' </summary>
    Public myMum As frmBellerophon

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Calling the base class OnPaintBackground
        MyBase.OnPaintBackground(e)

        ' Defining the first color.
        ' Defining the second color.
        On Error Resume Next
        ' Gradient runs from white at one corner to the shared standard colour at the other, sized
        ' to the current client area.
        Dim Brush As New System.Drawing.Drawing2D.LinearGradientBrush( _
            Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
            System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)

        ' Fill the background.
        If Not (bRemote) Then
            ' When bRemote is set, only the base class background is painted.
            e.Graphics.FillRectangle(Brush, Me.ClientRectangle)
        End If

        ' Clean up.
        Brush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmImport_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Each step has its own Try so that a failure clearing the flag, for instance when myMum
        ' was never set, still lets the screen be removed.
        Try
            Me.myMum.bmyImp = False
        Catch
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name this runs on Load, not Activated, passing the form as a plain Object to
    ''' Skin.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myCtl As Object = Me
        Skin(myCtl)
    End Sub

    Private Sub tbFileName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFileName.Click
        ' A new dialog is made on every click, so cancelling leaves FileName empty and clears the
        ' box, after which the load button does nothing.
        Dim myDialog = New OpenFileDialog()
        myDialog.Filter = "*.csv|*.CSV"
        myDialog.ShowDialog()

        tbFileName.Text = myDialog.FileName
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.tbFileName.Text <> "" Then
            Cursor.Current = Cursors.WaitCursor
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(tbFileName.Text)
                MyReader.Delimiters = New String() {","}
                ' The grid is unbound first because rows can only be added by hand to a grid with
                ' no data source.
                Me.dgvImp.DataSource = Nothing
                Me.dgvImp.Columns.Clear()

                ' Column order is the contract with the update button, which reads cells by index:
                ' 0 delete flag, 1 supplier ID, 4 supplier code, 5 description, 6 retail, 7
                ' commercial, 8 new code, 9 list price. Cells 2 and 3 are loaded but never read.
                Me.dgvImp.Columns.Add("DELETE", "DELETE")
                Me.dgvImp.Columns.Add("SUPPID", "SUPP ID")
                Me.dgvImp.Columns.Add("SUPPLIER", "SUPPLIER")
                Me.dgvImp.Columns.Add("OURCODE", "OUR CODE")
                Me.dgvImp.Columns.Add("SUPPCODE", "SUPP CODE")
                Me.dgvImp.Columns.Add("DESCRIPTION", "DESCRIPTION")
                Me.dgvImp.Columns.Add("RETAILPRICE", "RETAIL PRICE")
                Me.dgvImp.Columns.Add("COMMERCIALPRICE", "COMMERCIAL PRICE")
                Me.dgvImp.Columns.Add("NEWCODE", "NEW CODE")
                Me.dgvImp.Columns.Add("LISTPRICE", "LIST PRICE")

                Try
                    While Not MyReader.EndOfData
                        ' Every line, including a heading line, becomes a grid row, with its
                        ' fields filling cells from the left; rows added before a parse error stay
                        ' in the grid.
                        dgvImp.Rows.Add(MyReader.ReadFields())
                    End While
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    cMsgBoxOK("OK", "Unable to parse the text file. This program will only parse comma delimited text files." & vbCrLf & ex.ToString, "Error", True, True)
                Finally
                    ' Sounds after the load both when it succeeds and when it fails.
                    Beep()
                End Try
            End Using
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Work goes ahead only when the confirmation returns 1.
        If cMsgBox("Yes", "No", "Are you Sure you want to Update the Supplier Information?", "Please Confirm", False, False) = 1 Then
            If dgvImp.RowCount < 1 Then
                cMsgBoxOK("Ok", "No Data to Update.", "Data Error.", False, False)
            ElseIf Not cbUseSuppID.Checked AndAlso cbSupplier.SelectedIndex < 0 Then
                cMsgBoxOK("Ok", "Please select a Supplier.", "Data Error.", False, False)
            Else
                Try
                    Dim row As DataGridViewRow
                    Dim CUSTCOST As String = ""
                    Dim CUSTPRICE As String = ""
                    Dim CUSTDESC As String = ""
                    Dim STOCKCODE As String = ""
                    Dim NEWSTOCKCODE As String = ""
                    Dim SUPPCODE As String = ""
                    Dim CUSTLIST As String = ""
                    Dim UPDATESQL As String = ""
                    Dim SYSSUP As String = ""
                    Dim del As String = ""
                    Dim cDesc As Integer = 0
                    Dim cRet As Integer = 0
                    Dim cComm As Integer = 0
                    Dim cCode As Integer = 0
                    Dim cList As Integer = 0
                    Dim cDel As Integer = 0

                    Cursor.Current = Cursors.WaitCursor
                    pb1.Value = 0
                    ' The bar is stepped once per grid row, so it reaches this maximum only when
                    ' every row is processed.
                    pb1.Maximum = dgvImp.Rows.Count
                    For Each row In dgvImp.Rows
                        ' A null cell is read as an empty string, so no field keeps the value
                        ' it held for the row before. The grid's empty new row still throws on
                        ' its first cell, so it repeats the row before and writes no empty values.
                        Try
                            del = row.Cells(0).Value.ToString
                            STOCKCODE = Convert.ToString(row.Cells(4).Value) 'SUPP CODE
                            CUSTDESC = Convert.ToString(row.Cells(5).Value) 'DESC
                            CUSTCOST = Convert.ToString(row.Cells(6).Value) ' RETAIL COST
                            CUSTPRICE = Convert.ToString(row.Cells(7).Value) 'COMMERCIAL PRICE
                            NEWSTOCKCODE = Convert.ToString(row.Cells(8).Value) 'NEW CODE
                            CUSTLIST = Convert.ToString(row.Cells(9).Value) 'LIST PRICE
                        Catch ex As Exception
                        End Try

                        Dim cmd As New OleDb.OleDbCommand
                        cmd.Connection = myDad.myOleConnection
                        If cbUseSuppID.Checked Then
                            ' This read is outside the inner Try, so a blank ID cell throws to the
                            ' outer handler and stops the remaining rows; there is no transaction,
                            ' so earlier rows stay changed.
                            SYSSUP = row.Cells(1).Value.ToString 'SUPP ID
                        Else
                            ' cbSYSSUP is filled in step with cbSupplier, so the same index gives
                            ' the chosen supplier's ID.
                            SYSSUP = cbSYSSUP.Items(cbSupplier.SelectedIndex).ToString
                        End If
                        'DELETE
                        If cbUseDelete.Checked Then
                            If del = "1" Then
                                ' The costing row is deleted first because it is found through the
                                ' supplier row's sRANGECOSTID; deleting the supplier row first
                                ' would leave the subquery empty.
                                UPDATESQL = "DELETE FROM s3STOCKRANGECOSTING WHERE SYSID = (SELECT TOP 1 sRANGECOSTID FROM s3STOCKSUPPLIERS WHERE sSUPPCODE=? AND sSUPPLIERID=?)"
                                cmd.CommandText = UPDATESQL
                                cmd.Parameters.Clear()
                                ' OLE DB binds by the order of the ? markers, not by these names,
                                ' so parameters must be added in the order the markers appear.
                                cmd.Parameters.AddWithValue("@STOCKCODE", STOCKCODE)
                                cmd.Parameters.AddWithValue("@SYSSUP", SYSSUP)
                                cmd.ExecuteNonQuery()
                                UPDATESQL = "DELETE FROM s3STOCKSUPPLIERS WHERE sSUPPCODE=? AND sSUPPLIERID=?"
                                cmd.CommandText = UPDATESQL
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@STOCKCODE", STOCKCODE)
                                cmd.Parameters.AddWithValue("@SYSSUP", SYSSUP)
                                ' Only the supplier-row delete is counted, so each matched row
                                ' adds 1 to cDel, not 2.
                                cDel = cDel + cmd.ExecuteNonQuery
                            End If
                        End If
                        ' Same delete as above but matched on the new code; the checkbox handlers
                        ' keep only one of the two delete modes ticked.
                        If cbUseDelNew.Checked Then
                            If del = "1" Then
                                UPDATESQL = "DELETE FROM s3STOCKRANGECOSTING WHERE SYSID = (SELECT TOP 1 sRANGECOSTID FROM s3STOCKSUPPLIERS WHERE sSUPPCODE=? AND sSUPPLIERID=?)"
                                cmd.CommandText = UPDATESQL
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@NEWSTOCKCODE", NEWSTOCKCODE)
                                cmd.Parameters.AddWithValue("@SYSSUP", SYSSUP)
                                cmd.ExecuteNonQuery()
                                UPDATESQL = "DELETE FROM s3STOCKSUPPLIERS WHERE sSUPPCODE=? AND sSUPPLIERID=?"
                                cmd.CommandText = UPDATESQL
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@NEWSTOCKCODE", NEWSTOCKCODE)
                                cmd.Parameters.AddWithValue("@SYSSUP", SYSSUP)
                                cDel = cDel + cmd.ExecuteNonQuery
                            End If
                        End If
                        'DESC
                        If cbDesc.Checked Then
                            UPDATESQL = "UPDATE s3STOCKSUPPLIERS SET sSUPPDESC=? WHERE sSUPPCODE=? AND sSUPPLIERID=?"
                            cmd.CommandText = UPDATESQL
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@CUSTDESC", CUSTDESC)
                            cmd.Parameters.AddWithValue("@STOCKCODE", STOCKCODE)
                            cmd.Parameters.AddWithValue("@SYSSUP", SYSSUP)
                            ' ExecuteNonQuery returns the rows it changed, so three file rows each
                            ' matching one record give cDesc = 3. A row already deleted above
                            ' matches nothing here and adds 0.
                            cDesc = cDesc + cmd.ExecuteNonQuery
                        End If
                        'RET
                        If cbRetail.Checked Then
                            UPDATESQL = "UPDATE s3STOCKSUPPLIERS SET sRETAILCOST=? WHERE sSUPPCODE=? AND sSUPPLIERID=?"
                            cmd.CommandText = UPDATESQL
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@CUSTCOST", CUSTCOST)
                            cmd.Parameters.AddWithValue("@STOCKCODE", STOCKCODE)
                            cmd.Parameters.AddWithValue("@SYSSUP", SYSSUP)
                            cRet = cRet + cmd.ExecuteNonQuery
                        End If
                        'COMM
                        If cbComm.Checked Then
                            UPDATESQL = "UPDATE s3STOCKSUPPLIERS SET sCOMMCOST=? WHERE sSUPPCODE=? AND sSUPPLIERID=?"
                            cmd.CommandText = UPDATESQL
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@CUSTPRICE", CUSTPRICE)
                            cmd.Parameters.AddWithValue("@STOCKCODE", STOCKCODE)
                            cmd.Parameters.AddWithValue("@SYSSUP", SYSSUP)
                            cComm = cComm + cmd.ExecuteNonQuery
                        End If
                        'LIST 
                        If cbList.Checked Then
                            ' The list price lives in the costing table, reached through the
                            ' supplier row; TOP 1 keeps the subquery to a single ID.
                            UPDATESQL = "UPDATE s3STOCKRANGECOSTING SET sLISTPRICE=? WHERE SYSID = (SELECT TOP 1 sRANGECOSTID FROM s3STOCKSUPPLIERS WHERE sSUPPCODE=? AND sSUPPLIERID=?)"
                            cmd.CommandText = UPDATESQL
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@CUSTLIST", CUSTLIST)
                            cmd.Parameters.AddWithValue("@STOCKCODE", STOCKCODE)
                            cmd.Parameters.AddWithValue("@SYSSUP", SYSSUP)
                            cList = cList + cmd.ExecuteNonQuery
                        End If
                        'SUPP CODE
                        If cbCode.Checked Then
                            ' The code change runs after every other update because they all match
                            ' on the old code; run earlier, they would find no row.
                            UPDATESQL = "UPDATE s3STOCKSUPPLIERS SET sSUPPCODE=? WHERE sSUPPCODE=? AND sSUPPLIERID=?"
                            cmd.CommandText = UPDATESQL
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@NEWSTOCKCODE", NEWSTOCKCODE)
                            cmd.Parameters.AddWithValue("@STOCKCODE", STOCKCODE)
                            cmd.Parameters.AddWithValue("@SYSSUP", SYSSUP)
                            cCode = cCode + cmd.ExecuteNonQuery
                        End If
                        pb1.Value = pb1.Value + 1
                    Next
                    Cursor.Current = Cursors.Default
                    ' Reset before the success message, so only a failure leaves a non-zero value
                    ' for the handler below.
                    pb1.Value = 0
                    cMsgBoxOK("OK", "Updated " & cDesc.ToString & " descriptions, " & cRet.ToString & " retail costs, " & cComm.ToString & " commercial costs, " & cCode.ToString & " new codes, " & cList.ToString & " list prices, " & cDel.ToString & " deleted.", "Success", False, True)
                Catch ex As Exception
                    ' A failure before any row finished is taken to mean the first row holds the
                    ' column headings.
                    If pb1.Value = 0 Then
                        cMsgBoxOK("Ok", "Please make sure you have deleted the first row that contains the Column Headings.", "Error", True, True)
                    Else
                        Cursor.Current = Cursors.Default
                        cMsgBoxOK("Ok", "Problem with update" & vbCrLf & ex.ToString, "Error", True, True)
                    End If
                End Try
            End If
        End If
        ' Restores the cursor on every path, including the confirmation being refused and the
        ' header-row error, which does not reset it.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cbSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSupplier.DropDown
        ' Suppliers load only once, on the first drop-down, through the ADO connection rather than
        ' the OLE DB one.
        If Me.cbSupplier.Items.Count < 1 Then
            Dim sSQL As String = "SELECT * from s3SUPPLIERS ORDER BY sCOMPANYNAME"
            Dim MyCommand As New ADODB.Recordset
            MyCommand.ActiveConnection = myDad.myConnection
            MyCommand.Open(sSQL)
            Try
                While Not MyCommand.EOF
                    Me.cbSupplier.Items.Add(MyCommand.Fields("sCOMPANYNAME").Value.ToString)
                    ' The ID is added right after its name so both lists share an index, which the
                    ' update button relies on.
                    Me.cbSYSSUP.Items.Add(MyCommand.Fields("SYSID").Value.ToString)
                    MyCommand.MoveNext()
                End While
            Catch ex As Exception
            End Try
            MyCommand.Close()
        End If
    End Sub

    Private Sub tbFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFileName.TextChanged

    End Sub

    Private Sub cbUseDelete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUseDelete.CheckedChanged
        ' Unticking the other box raises its own handler, but since that box is then unchecked it
        ' changes nothing, so the two cannot loop.
        If cbUseDelete.Checked Then
            cbUseDelNew.Checked = False
        End If
    End Sub

    Private Sub cbUseDelNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUseDelNew.CheckedChanged
        If cbUseDelNew.Checked Then
            cbUseDelete.Checked = False
        End If
    End Sub

#Region "Import Help"
    ''' <summary>
    ''' Hooked to every control's MouseHover. The caption is read late-bound and falls back to
    ''' "Help" when the control has no text or it is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim tname As String
        Try
            tname = sender.text
        Catch ex As Exception
            tname = "Help"
        End Try
        If tname = "" Then
            tname = "Help"
        End If
        ' Help is keyed by this form's name and the hovered control's name.
        ShowHelp(Me.Name, sender.Name, myDad, tname, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, so controls inside panels and group boxes get the
    ''' handler as well as their containers.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each cont As Control In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on Load alongside the skinning handler, after the designer has created every
        ' control.
        ItterateControls(Me)
    End Sub
#End Region

End Class
