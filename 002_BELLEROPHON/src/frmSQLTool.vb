' Runs SQL typed into meSQL against the OleDb connection held by myDad, and shows any returned
' rows in the gcData/gvData grid. It also lists each result column in clboxCols, where checking or
' unchecking an item shows or hides that column. On load, every control in the form gets a
' MouseHover handler that sends the control's name and caption to ShowHelp. The SQL text can be
' loaded from or saved to a text file. The results can be copied to the clipboard or exported to
' xls or pdf. Disposal clears myMum.bSQLTool and passes Tag to DelUserScreen.
Option Strict Off
Option Explicit On
Public Class frmSQLTool
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' myDad must be set before the SQL runs, since RunSQL reads its myOleConnection; it is also
    ''' passed to ShowHelp and DelUserScreen.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only used on disposal, where its bSQLTool flag is set back to False.
    ''' </summary>
    Public myMum As mySysMenu

    ''' <summary>
    ''' With Option Strict Off, sender.text is late bound, so a sender without a Text member throws
    ''' and falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        ' used to control which control Brings up which help
        Dim sCaption As String = ""

        Try
            sCaption = sender.text
        Catch ex As Exception
            sCaption = "Help"
        End Try
        If sCaption = "" Then sCaption = "Help"

        ' sender.Name is also late bound but sits outside the Try, so a sender without a Name
        ' member would throw here.
        ShowHelp(Me.Name, sender.Name, myDad, sCaption, Nothing)
    End Sub
    ''' <summary>
    ''' Depth-first: a container's children are wired before the container itself, so every control
    ''' in the tree, containers included, gets DoHelp. Calling this twice would attach the handler
    ''' twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        ' this function will itterate all controls, looing for those who can receive the focus
        Dim myCont As Control
        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then ItterateControls(myCont)
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next myCont
    End Sub
    ''' <summary>
    ''' Public so the caller can put the caret in the SQL editor once the form is shown.
    ''' </summary>
    Public Sub FormLoad()
        meSQL.Focus()

    End Sub

    ''' <summary>
    ''' Each step has its own Try, so a failure clearing the flag still lets DelUserScreen run.
    ''' </summary>
    Private Sub frmSQLTool_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bSQLTool = False
        Catch ex As Exception
        End Try

        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub

#Region " Private "
    Private Sub RunSQL()
        ' Nothing runs unless cMsgBox returns vbOK. The button is disabled so a second run cannot
        ' start until this one finishes.
        If cMsgBox("Yes", "No", "Are you sure you want to run the SQL command?", "Please Confirm", False, False) <> vbOK Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        bbiRunSQL.Enabled = False

        Dim oOleCmd As New OleDb.OleDbCommand
        Dim nRtn As Long = 0
        Dim sSQL As String = ""

        ' A selection runs only the highlighted part. For example, with "SELECT 1" selected inside
        ' a longer script, only "SELECT 1" is sent.
        If meSQL.SelectionLength > 0 Then
            sSQL = meSQL.SelectedText
        Else
            sSQL = meSQL.Text
        End If
        oOleCmd.CommandText = sSQL
        oOleCmd.Connection = myDad.myOleConnection

        Try
            Dim dtRows As DataTable = Nothing
            Using oReader As OleDb.OleDbDataReader = oOleCmd.ExecuteReader
                If oReader.FieldCount > 0 Then
                    dtRows = New DataTable("Data")
                    For i As Integer = 0 To oReader.FieldCount - 1
                        ' Duplicate names get their ordinal appended, so two "ID" fields at
                        ' positions 0 and 2 become "ID" and "ID2". Column type is Object, so no
                        ' conversion is needed.
                        dtRows.Columns.Add(If(dtRows.Columns.Contains(oReader.GetName(i)), oReader.GetName(i) & i, oReader.GetName(i)), GetType(Object))
                    Next
                    Do While oReader.Read
                        ' Each row is an array of FieldCount values read by ordinal, in the same
                        ' order as the columns added above.
                        dtRows.Rows.Add(Enumerable.Range(0, oReader.FieldCount).Select(Function(i) oReader(i)).ToArray())
                    Loop
                    nRtn = -1
                Else
                    ' No result columns means a non-query. RecordsAffected can be -1, so Math.Max
                    ' clamps it to 0. This keeps nRtn out of the negative value reserved for row
                    ' results.
                    nRtn = Math.Max(oReader.RecordsAffected, 0)
                End If
            End Using
            ' The command runs once. A negative count marks a command that returned rows, which
            ' are already loaded into dtRows for the grid.
            If nRtn >= 0 Then
                ' No new grid data, so the column list from any earlier result is hidden.
                clboxCols.Visible = False
                cMsgBoxOK("Ok", "The SQL command ran successfully. " & nRtn.ToString & " rows were affected.", "Done", False, False)
            End If
            If nRtn < 0 Then
                ' The command returned data so we need to populate the grid
                Try
                    ' PopDataGrid must run first, because PopColList reads the grid columns
                    ' created by the new DataSource.
                    PopDataGrid(dtRows)
                    PopColList()
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            ' Any failure to run or read lands here. The cursor and button are still restored
            ' below because nothing is rethrown.
            cMsgBoxOK("Ok", "There was an error in running the SQL command. Please check the SQL text is correct.", "Error", False, False)
        End Try

        Cursor.Current = Cursors.Default
        bbiRunSQL.Enabled = True


    End Sub
    ''' <summary>
    ''' Adds one checked item per grid column: the caption if set, otherwise the name with its first
    ''' three characters removed (for example "colAmount" becomes "Amount"). A name shorter than
    ''' three characters makes Substring throw, which the Catch reports.
    ''' </summary>
    Private Sub PopColList()
        Dim nCols As Short = 0
        Dim sCol As String

        clboxCols.Visible = True
        clboxCols.HorizontalScrollbar = True
        clboxCols.Items.Clear()

        Try
            For nCols = 0 To gvData.Columns.Count - 1
                If gvData.Columns(nCols).Caption = "" Then
                    sCol = gvData.Columns(nCols).Name
                    sCol = sCol.Substring(3, sCol.Length - 3)
                    ' Every item starts checked to match the freshly bound columns, all of which
                    ' are visible. clboxCols_ItemCheck depends on this match.
                    clboxCols.Items.Add(sCol, CheckState.Checked)
                Else
                    clboxCols.Items.Add(gvData.Columns(nCols).Caption, CheckState.Checked)
                End If

            Next nCols
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the columns list.", "Error", False, False)
        End Try


    End Sub
    Private Sub PopDataGrid(ByVal dt As DataTable)
        Cursor.Current = Cursors.WaitCursor

        Try
            ' Clearing the columns first keeps the previous result's columns from staying on the
            ' view when the new table is bound.
            gvData.Columns.Clear()
            gcData.DataSource = dt
            ' RowCount is read right after binding, so it counts the rows just loaded.
            lblRowCount.Text = gvData.RowCount.ToString & " records."

            If gvData.RowCount = 0 Then
                cMsgBoxOK("Ok", "There were no records returned. Please check your SQL text and ensure there is no 'USE' command at the beginning.", "No records", False, False)

            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the data grid. Please check the SQL text is correct.", "Error", False, False)
        End Try

        Cursor.Current = Cursors.Default

    End Sub
    Private Sub meSQL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles meSQL.KeyDown

        ' F5 in the editor does the same as the Run button, and text that is empty or only spaces
        ' is ignored.
        If e.KeyCode = System.Windows.Forms.Keys.F5 Then
            ' we have to run the SQL commnad
            If Trim((Me.meSQL.Text)) = "" Then Exit Sub
            RunSQL()
        End If

    End Sub
    Private Sub bbiRunSQL_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiRunSQL.ItemClick
        If Trim((Me.meSQL.Text)) = "" Then Exit Sub
        RunSQL()
    End Sub

    Private Sub bbiOpenSQL_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiOpenSQL.ItemClick
        Dim ofileDialog1 As New OpenFileDialog
        ofileDialog1.Filter = "*.txt|*.TXT"

        If ofileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Read the file to text to the control
            Me.meSQL.Text = ""
            Try
                Cursor.Current = Cursors.WaitCursor
                Using myReader As New System.IO.StreamReader(ofileDialog1.FileName)
                    Dim readText As String
                    Do
                        readText = myReader.ReadLine
                        ' Every line read gets CRLF appended. Nothing is appended once ReadLine
                        ' returns Nothing.
                        If readText IsNot Nothing Then Me.meSQL.Text = Me.meSQL.Text & readText & vbCrLf
                    Loop While readText IsNot Nothing
                    myReader.Close()
                End Using
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "Error opening the file.", "Error", False, False)
            End Try
            Cursor.Current = Cursors.Default
        End If

    End Sub

    Private Sub bbiSaveSQL_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSaveSQL.ItemClick
        ' An empty or whitespace-only script is not saved.
        If Trim(meSQL.Text) = "" Then Exit Sub

        Dim oSaveDialog As New Windows.Forms.SaveFileDialog
        oSaveDialog.Filter = "*.txt|*.TXT"
        oSaveDialog.FileName = "SQLCommand.txt"

        If oSaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor
            Try
                ' CreateText replaces any existing file at the chosen path.
                Dim oWriter As IO.StreamWriter = IO.File.CreateText(oSaveDialog.FileName)
                ' The text is written as it stands, with no line break added after it.
                oWriter.Write(meSQL.Text)
                oWriter.Flush()
                oWriter.Close()
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "Error saving the file.", "Error", False, False)
            End Try
            Cursor.Current = Cursors.Default
        End If


    End Sub

    Private Sub bbiCopyToClip_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCopyToClip.ItemClick
        Cursor.Current = Cursors.WaitCursor
        ' Selecting all rows first makes CopyToClipboard copy the whole result rather than just
        ' the focused row.
        gvData.SelectAll()
        Try
            gvData.CopyToClipboard()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error copying the results to the clipboard.", "Error", False, False)
        End Try
        ' Turning MultiSelect off and back on drops the select-all made for the copy and leaves
        ' multi-select enabled.
        gvData.OptionsSelection.MultiSelect = False
        gvData.OptionsSelection.MultiSelect = True

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ExportData(ByVal sExportType As String)
        ' Only "xls" and "pdf" are handled. Any other value gives an empty filter and exports
        ' nothing. With no rows, no dialog is shown.
        If gvData.RowCount <= 0 Then Exit Sub
        Dim oSaveDlg As New Windows.Forms.SaveFileDialog
        Dim sFilter As String = ""

        If sExportType = "xls" Then sFilter = "*.xls|*.XLS"
        If sExportType = "pdf" Then sFilter = "*.pdf|*.PDF"
        oSaveDlg.Filter = sFilter
        oSaveDlg.FileName = "Export." & sExportType
        If oSaveDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If sExportType = "xls" Then gvData.ExportToXls(oSaveDlg.FileName)
            If sExportType = "pdf" Then gvData.ExportToPdf(oSaveDlg.FileName)
        End If
    End Sub

    Private Sub meSQL_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles meSQL.EditValueChanged

    End Sub

    Private Sub gcData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gcData.Click

    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ExportData("xls")
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        ExportData("pdf")
    End Sub

    Private Sub clboxCols_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clboxCols.Click

    End Sub
    Private Sub clboxCols_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles clboxCols.ItemCheck
        ' The column is looked up by the item's text, and its visibility is flipped rather than
        ' set from the new check state. The list and grid stay in step only because PopColList
        ' starts with every item checked and every column visible.
        gvData.Columns(clboxCols.Items(e.Index).Value.ToString).Visible = Not gvData.Columns(clboxCols.Items(e.Index).Value.ToString).Visible
    End Sub

    Private Sub clboxCols_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clboxCols.SelectedIndexChanged

    End Sub

    Private Sub clboxCols_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles clboxCols.SelectedValueChanged

    End Sub

#End Region
End Class
