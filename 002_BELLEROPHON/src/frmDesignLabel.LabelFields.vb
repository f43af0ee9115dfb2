Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm

    'added 26.8.2007
    Private Sub txtLabelWidth_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLabelWidth.EditValueChanged
        sender.Focus()
        If IsNumber(txtLabelWidth.Text) Then
            ' The width must be above 0 and at most 10000. Anything else reverts to the width
            ' stored for the selected label.
            If Val(txtLabelWidth.Text) < 0 Or Val(txtLabelWidth.Text) = 0 Or Val(txtLabelWidth.Text) > 10000 Then
                ' Single quotes in the label name are doubled so the name stays inside the SQL
                ' string literal.
                txtLabelWidth.Text = GetID("iLabelWidth", "agLabelTables", "sLabelName = '" & Replace(CStr(cbLabels.SelectedItem), "'", "''") & "'", myDAD)
            End If
        Else
            ' Non-numeric input also reverts to the stored width.
            txtLabelWidth.Text = GetID("iLabelWidth", "agLabelTables", "sLabelName = '" & Replace(CStr(cbLabels.SelectedItem), "'", "''") & "'", myDAD)
        End If

        ' The panel is resized even when the value was reverted, so it always matches the box.
        resizeLabel()
    End Sub

    Private Sub gcAvailableFields_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcAvailableFields.MouseClick
        sender.Focus()
        ' The menu only shows when the grid has a focused data row.
        If grdViewFields.RowCount > 0 And grdViewFields.FocusedRowHandle > -1 Then
            If e.Button = MouseButtons.Right Then

                ' Cursor.Position is in screen coordinates, which is what ShowPopup expects.
                Dim popupMenuLoc As New System.Drawing.Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu1.ShowPopup(BarManager1, popupMenuLoc)

            End If
        End If
    End Sub

    Public Sub findSpace(ByVal myObj)
        Dim loopCount As Integer = 0


        Dim newX As Integer
        Dim newY As Integer

        ' On an empty panel the first box goes in the top-left corner, 5 px in.
        If pnlLabel.Controls.Count = 0 Then 'box...wizz it into the topleft corner
            newX = 5
            newY = 5
        Else 'practically impossible to do it this way....have to do it add one-by-one...really don't have a choice
            'look at last control...put this one below it on the far left
            'this is after it has done that though....now look at the location of the last control in the collection

            newX = pnlLabel.Controls.Item(0).Location.X 'new control now to have same x coord
            ' The new top is the top of control 0, the box placed last (bringtofront below puts
            ' it first), plus its height plus a 5 px gap. For example, y=5 and 20 high give y=30.
            newY = pnlLabel.Controls.Item(0).Location.Y 'the y coordinate of the nth item (freshly placed item) is this....
            newY = newY + pnlLabel.Controls.Item(0).Height + 5 'is equal to the y coordinates of the previous + it's height
            ' If the box would run past the bottom of the panel, a new column starts at the top, 5
            ' px right of control 0's right edge. For example, x=5 and width 100 give
            ' x=110.
            If newY + myObj.HEIGHT > pnlLabel.Height Then 'if the new item is xx high, plus the newY (height of top left of new item measured from top of panel) 
                'greater than height of panel....then new item is lower erm than the panel
                'move it down to the far left, below the lowest item on the far right.
                newY = 5
                newX = 5 + pnlLabel.Controls.Item(0).Location.X + pnlLabel.Controls.Item(0).Width
            End If
        End If
        ' This location replaces whatever the caller set before calling, so findSpace alone
        ' decides where the box lands.
        myObj.location = New System.Drawing.Point(newX, newY)
        pnlLabel.Controls.Add(myObj)
        ' Errors from bringing the box to the front are ignored; the box is already added.
        Try
            myObj.bringtofront()
        Catch ex As Exception
        End Try
    End Sub

    'DEV EXPRESS STUFF STARTS

    Private Sub btnAddItemToLabel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddItemToLabel.ItemClick
        If grdViewFields.RowCount > 0 And grdViewFields.FocusedRowHandle > -1 Then
            Dim myRow As DataRow = grdViewFields.GetDataRow(grdViewFields.FocusedRowHandle)
            ' Marks the row so RowStyle shades it as already on the label.
            myRow("On Label") = "Yes"

            'add a text box to pnlLabel if not present already

            Dim meNewTextBox As New DevExpress.XtraEditors.TextEdit
            Dim myString As String = myRow("Dtb_Name").ToString
            meNewTextBox.Text = myString

            meNewTextBox.ShowToolTips = True
            meNewTextBox.ToolTipController = ToolTipController1
            meNewTextBox.ToolTip = meNewTextBox.Text
            'FROM THE NEW DRAG ROUTINE...

            'avoid the auto displaying of the textbox contents...and whether text= textbox name
            'CONNECT AUTO DISPLAY EVENT


            AddHandler meNewTextBox.KeyDown, AddressOf myTextBox_KeyDown '  AutoUpdate 
            AddHandler meNewTextBox.KeyUp, AddressOf myTextBox_KeyUp ' ClearText 


            AddHandler meNewTextBox.MouseMove, AddressOf myTextBox_MouseMove2

            Dim newX As Integer
            Dim newY As Integer
            If pnlLabel.Controls.Count > 0 Then
                Dim myCont = pnlLabel.Controls(pnlLabel.Controls.Count - 1)
                newX = myCont.location.x
                newY = myCont.location.y + myCont.height + 15
                If newX < 0 Or newX > pnlLabel.Width Then
                    newX = 5 '20100107...didn't fix it though
                End If
                If newY < 0 Or newY > pnlLabel.Height Then
                    newY = 5
                End If

            Else
                newX = 5
                newY = 5
            End If


            'set font of textbox before drag and drop harnessing
            Dim myStyle As FontStyle = New FontStyle
            myStyle = FontStyle.Regular
            Dim lBold As Boolean = chBold.Checked
            Dim lItalic As Boolean = chItalic.Checked
            Dim lULine As Boolean = chUnderLine.Checked

            ' FontStyle.Regular is 0, so each branch gives the same flags an Or would. Bold plus
            ' italic gives Bold Or Italic, and underline alone gives Underline.
            If lBold Then myStyle = FontStyle.Bold
            If lItalic Then
                If Not myStyle = FontStyle.Regular Then
                    myStyle = myStyle Or FontStyle.Italic
                Else
                    myStyle = FontStyle.Italic
                End If
            End If
            If lULine Then
                If Not myStyle = FontStyle.Regular Then
                    myStyle = myStyle Or FontStyle.Underline
                Else
                    myStyle = FontStyle.Underline
                End If
            End If
            meNewTextBox.Width = 100
            meNewTextBox.Location = New System.Drawing.Point(newX, newY)
            ' findSpace sets its own location, so the position worked out above is overwritten.
            findSpace(meNewTextBox)
            txtContData.Text = meNewTextBox.Text

            ' A new TextEdit has no Tag, and VB compares Nothing equal to "", so every new box is
            ' tagged as a database field.
            If meNewTextBox.Tag = "" Then meNewTextBox.Tag = "Database Field"
            txtContType.Text = meNewTextBox.Tag

            ' cbFontSize must hold a number; CType of non-numeric text throws here, after the box
            ' is already on the panel.
            meNewTextBox.Font = New Font(fontPicker.Font.FontFamily, CType(cbFontSize.Text, Single), myStyle, GraphicsUnit.Point)


            If newX < 0 Then newX = 5
            If newY < 0 Then newY = 5


            meNewTextBox.Visible = True '20100107


            ' The row's tick is cleared once its field has been added.
            myRow("Check") = False

        End If
    End Sub


    Private Sub grdViewFields_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles grdViewFields.RowStyle

        ' Negative handles are not data rows, so they are skipped.
        If e.RowHandle >= 0 Then
            Dim myString As String = ""
            Dim myString2 As String = ""
            Dim myString3 As String = ""
            Dim myColandTable As String = ""
            Dim mySYSFieldID As Integer = 0
            ' Any failure while styling is swallowed so the grid keeps drawing.
            Try
                myString = RTrim(grdViewFields.GetRowCellDisplayText(e.RowHandle, grdViewFields.Columns("On Label")))
                myString2 = RTrim(grdViewFields.GetRowCellDisplayText(e.RowHandle, grdViewFields.Columns("Name")))
                myString3 = RTrim(grdViewFields.GetRowCellDisplayText(e.RowHandle, grdViewFields.Columns("Table Name")))
                Dim mySYSLAB As Integer = GetID("SYSSTOCKLABEL", "AGSTOCKLABEL", "STABNAME = '" & Replace(myString3, "'", "''") & "' AND " & _
                            "SFIELDNAME = '" & Replace(myString2, "'", "''") & "'", myDAD)
                ' The comparison ignores case and trailing spaces. Rows marked Yes are shaded grey
                ' to show they are on the label.
                If myString.ToUpper = "YES" Then

                    e.Appearance.BackColor = Color.LightGray
                    e.Appearance.BackColor2 = Color.White

                Else
                    e.Appearance.BackColor = Color.White

                End If

            Catch ex As Exception

            End Try
        End If


    End Sub

    Public Sub highLightFields(Optional ByVal fieldName As String = "", _
                   Optional ByVal labelID As Integer = 0)
        'shows the on label property for all fields that are already present in the design label.
        If fieldName = "" And labelID > 0 Then
            Dim myComm As OleDb.OleDbCommand
            Dim myReader As OleDb.OleDbDataReader
            Dim mySQLCommand As String

            mySQLCommand = "SELECT * FROM AGSTOCKLABEL WHERE BLABEL <> 'True' AND " & _
                            "SYSSTOCKLABEL = " & labelID
            myComm = New OleDb.OleDbCommand(mySQLCommand, myDAD.myOleConnection)
            myReader = myComm.ExecuteReader
            While myReader.Read
                ' Built as table.field to match the Dtb_Name format the grid filter compares
                ' against.
                fieldName = myReader("sTabName") & "." & myReader("sFieldName")
                ' The filter narrows the grid to the matching field, so row 0 is that field. It is
                ' cleared before the next record.
                grdViewFields.ActiveFilterString = "Dtb_Name = '" & fieldName & "'"
                If grdViewFields.RowCount > 0 Then

                    Dim myRow As DataRow = grdViewFields.GetDataRow(0)
                    myRow("On Label") = "Yes"

                End If
                grdViewFields.ActiveFilterString = ""
            End While
            ' The reader holds the shared connection and must be closed before other commands use
            ' it.
            myReader.Close()

        ElseIf fieldName <> "" And labelID = 0 Then
            grdViewFields.ActiveFilterString = "Dtb_Name = '" & fieldName.Replace("'", "''") & "'"
            If grdViewFields.RowCount > 0 Then
                Dim myRow As DataRow = grdViewFields.GetDataRow(0)
                myRow("On Label") = "Yes"
            End If
            grdViewFields.ActiveFilterString = ""
        End If
    End Sub
    Public Sub reNameLabel()
        'is used to rename a label if the labels text is changed and saved
        'when save button is clicked.
        Dim cCOM As OleDb.OleDbCommand
        Dim mySQLCommand As String
        Dim myLabelName As String = GetText("sLabelName", "agLabelTables", _
                                            "sysLabelTables = " & labelID, myDAD)
        If txtLabName.Text <> myLabelName Then

            'check if the new name is already in the db

            cCOM = New OleDb.OleDbCommand
            cCOM.Connection = myDAD.myOleConnection
            ' Excluding this label's own id means keeping the current name never counts as a
            ' clash.
            mySQLCommand = "SELECT COUNT(SLABELNAME) FROM AGLABELTABLES " & _
                            "WHERE SLABELNAME = ? AND " & _
                            "SYSLABELTABLES <> " & labelID

            cCOM.CommandText = mySQLCommand
            ' OLE DB parameters are positional, so the order added must match the order of the ?
            ' marks.
            cCOM.Parameters.AddWithValue("?", txtLabName.Text)
            If FixNullInt(cCOM.ExecuteScalar) > 0 Then
                ' the label name exists so show error and revert
                cMsgBoxOK("OK", "There is already a label called " & _
                txtLabName.Text & " please choose another name.", "Error", True, True)
                txtLabName.Text = cbLabels.SelectedValue
                Exit Sub
            End If

            ' A result of 2 means Cancel, and the text box goes back to the selected label's name.
            If cMsgBox("Rename", _
                            "Cancel", _
            "Please confirm you wish to rename the label " & _
            cbLabels.SelectedValue & " to " & txtLabName.Text & "?", _
            "Cofirm Label Renaming", False, False) = 2 Then 'cancel renaminh so revert
                txtLabName.Text = cbLabels.SelectedValue
            Else 'update data
                ' The new name is held here so it can be reselected after formStart runs.
                Dim myTxt As String = txtLabName.Text

                ' The rename also saves the current panel width and height.
                mySQLCommand = "UPDATE AGLABELTABLES SET ILABELWIDTH = " & _
                                pnlLabel.Width & ", ILABELHEIGHT = " & _
                                pnlLabel.Height & ", " & _
                                "SLABELNAME = ? WHERE " & _
                                "SYSLABELTABLES = " & labelID

                cCOM.CommandText = mySQLCommand
                ' The command is reused, so the name parameter from the count query must be
                ' cleared before the update adds its own.
                cCOM.Parameters.Clear()
                cCOM.Parameters.AddWithValue("?", txtLabName.Text)

                Try
                    cCOM.ExecuteScalar()
                    bUpdateMade = False 'because we just saved it....
                    formStart()
                    cbLabels.SelectedIndex = cbLabels.Items.IndexOf(myTxt)
                    getLabelTables()

                Catch ex As Exception
                    cMsgBoxOK("OK", "Error renaming label.", "Error", True, True)
                End Try

            End If
        End If
    End Sub

    Public Sub checkAll(Optional ByVal bCheck As Boolean = True)
        Dim X As Integer = 0
        ' Only rows visible under the current filter are changed.
        For X = 0 To grdViewFields.RowCount - 1
            Dim myRow As DataRow = grdViewFields.GetDataRow(X)
            myRow("Check") = bCheck
        Next
    End Sub
    Private Sub chSelAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chSelAll.CheckedChanged
        sender.Focus()

        checkAll(chSelAll.Checked)

    End Sub

    Private Sub btnCheckAllFields_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCheckAllFields.ItemClick
        checkAll()
    End Sub

    Private Sub btnUnCheckFields_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUnCheckFields.ItemClick
        checkAll(False)
    End Sub

    Private Sub btnAddCheckedToLabel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddCheckedToLabel.ItemClick
        addTickedToLabel()
    End Sub

    Private Sub btnAddFieldToLab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddFieldToLab.Click
        sender.Focus()
        addTickedToLabel()

    End Sub


    Public Sub addTickedToLabel()
        'adds all fields that are ticked in grid to the design label panel
        Dim X As Integer = 0
        ' Concatenating True gives "Check = True", so the loop below walks only ticked rows.
        grdViewFields.ActiveFilterString = "Check = " & True
        If grdViewFields.RowCount = 0 Then
            grdViewFields.ActiveFilterString = ""
            cMsgBoxOK("OK", "No fields have been ticked.", "No Fields Ticked", True, True)
        Else
            For X = 0 To grdViewFields.RowCount - 1
                Dim myRow As DataRow = grdViewFields.GetDataRow(X)
                myRow("On Label") = "Yes"

                'add a text box to pnlLabel if not present already

                Dim meNewTextBox As New DevExpress.XtraEditors.TextEdit
                Dim myString As String = myRow("Dtb_Name").ToString
                meNewTextBox.Text = myString

                meNewTextBox.ShowToolTips = True
                meNewTextBox.ToolTipController = ToolTipController1
                meNewTextBox.ToolTip = meNewTextBox.Text
                'FROM THE NEW DRAG ROUTINE...


                'avoid the auto displaying of the textbox contents...and whether text= textbox name
                'CONNECT AUTO DISPLAY EVENT


                AddHandler meNewTextBox.KeyDown, AddressOf myTextBox_KeyDown '  AutoUpdate 
                AddHandler meNewTextBox.KeyUp, AddressOf myTextBox_KeyUp ' ClearText 


                AddHandler meNewTextBox.MouseMove, AddressOf myTextBox_MouseMove2

                Dim myContextMenu As New System.Windows.Forms.ContextMenu
                meNewTextBox.ContextMenu = myContextMenu

                Dim newX As Integer
                Dim newY As Integer
                If pnlLabel.Controls.Count > 0 Then
                    Dim myCont = pnlLabel.Controls(pnlLabel.Controls.Count - 1)
                    newX = myCont.location.x
                    newY = myCont.location.y + myCont.height + 15
                    If newX < 0 Or newX > pnlLabel.Width Then
                        newX = 5 '20100107...didn't fix it though
                    End If
                    ' In this path an overflowing box moves one box width plus 5 px to the right,
                    ' though findSpace sets the final place.
                    If newY < 0 Or newY + meNewTextBox.Height > pnlLabel.Height Then
                        newY = 5
                        newX = newX + 5 + meNewTextBox.Width
                    End If

                Else
                    newX = 5
                    newY = 5
                End If


                'set font of textbox before drag and drop harnessing
                Dim myStyle As FontStyle = New FontStyle
                myStyle = FontStyle.Regular
                Dim lBold As Boolean = chBold.Checked
                Dim lItalic As Boolean = chItalic.Checked
                Dim lULine As Boolean = chUnderLine.Checked

                If lBold Then myStyle = FontStyle.Bold
                If lItalic Then
                    If Not myStyle = FontStyle.Regular Then
                        myStyle = myStyle Or FontStyle.Italic
                    Else
                        myStyle = FontStyle.Italic
                    End If
                End If
                If lULine Then
                    If Not myStyle = FontStyle.Regular Then
                        myStyle = myStyle Or FontStyle.Underline
                    Else
                        myStyle = FontStyle.Underline
                    End If
                End If
                meNewTextBox.Width = 100
                meNewTextBox.Location = New System.Drawing.Point(newX, newY)
                findSpace(meNewTextBox)
                txtContData.Text = meNewTextBox.Text

                If meNewTextBox.Tag = "" Then meNewTextBox.Tag = "Database Field"
                txtContType.Text = meNewTextBox.Tag

                meNewTextBox.Font = New Font(fontPicker.Font.FontFamily, CType(cbFontSize.Text, Single), myStyle, GraphicsUnit.Point)


                If newX < 0 Then newX = 5
                If newY < 0 Then newY = 5


                meNewTextBox.Visible = True '20100107


            Next
            ' The filter is cleared first so the untick pass reaches every row, not just the
            ' ticked ones.
            grdViewFields.ActiveFilterString = ""
            'finally  set the check = no for all
            For X = 0 To grdViewFields.RowCount - 1
                Dim myRow As DataRow = grdViewFields.GetDataRow(X)
                myRow("Check") = False
            Next

        End If
    End Sub

    

    Private Sub myForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        btnPreview.Enabled = True
    End Sub

    Private Sub chHideBCPanel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        cbBarCode.Checked = False

    End Sub

    Private Sub chHideBCBuilder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chHideBCBuilder.CheckedChanged

        chParams.Checked = False

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearParam.Click
        ' Both the index and the item are cleared so no parameter field stays selected.
        chParamFields.SelectedIndex = -1
        chParamFields.SelectedItem = ""
        txtParamName.Text = ""
    End Sub

    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click

        cbLabels.SelectedIndex = 0
    End Sub

    Private Sub pnlLabel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLabel.Paint
        Dim myGraphics As System.Drawing.Graphics = e.Graphics

        Dim myClipRectangle As System.Drawing.Rectangle = e.ClipRectangle
        Dim myGridCheck As Size = New System.Drawing.Size(10, 10)
        ' Draws a 10 px dot grid over the repainted area as a placement guide. The background
        ' colour is used to pick the dot colour.
        System.Windows.Forms.ControlPaint.DrawGrid(myGraphics, myClipRectangle, myGridCheck, Color.Transparent)
    End Sub

    Private Sub chViewLabTools_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chViewLabTools.CheckStateChanged, chViewLabTools.CheckedChanged

        'Deprecated thanks

    End Sub

    Private Sub btnSaveBaseSQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveBaseSQL.Click
        'When base SQL built with the tool, the button gets revealed and the data gets
        'saved back into the db when it is clicked.
        If Not myfrmSQLTool Is Nothing Then
            Dim myCom As New OleDb.OleDbCommand
            myCom.Connection = myDAD.myOleConnection
            ' If no row is focused, myRow is Nothing and the bar code message is shown.
            Dim myRow As DataRow = grdViewBaseSQL.GetDataRow(grdViewBaseSQL.FocusedRowHandle)
            If Not myRow Is Nothing Then
                Dim mySQL As String = ""
                Dim mySQLBase As String = myfrmSQLTool.meSQL.Text
                ' InStr is 1-based, so subtracting 1 gives the 0-based index that Substring needs.
                ' The saved base SQL keeps the text from the first FROM onward and drops the
                ' select list. For example, "SELECT a FROM t" gives InStr 10, index 9, and saves
                ' "FROM t".
                Dim mySQLstarts As Integer = InStr(mySQLBase.ToUpper, "FROM") - 1
                If Not mySQLBase = "" AndAlso mySQLstarts >= 0 Then
                    mySQLBase = mySQLBase.Substring(mySQLstarts, mySQLBase.Length - mySQLstarts)
                    'convert to labelTable
                    If RadioGroup1.SelectedIndex = 0 Then ' add to label tables
                        mySQL = "UPDATE AGLABELTABLES SET " & _
                        "SBASESQL = ?" & _
                        ", SLABELTABLES = ?" & _
                        " WHERE SYSLABELTABLES = " & myRow("SYSLABELTABLES")
                        ' The base SQL goes first and the table list second, matching the ? order.
                        myCom.Parameters.AddWithValue("?", mySQLBase)
                        myCom.Parameters.AddWithValue("?", getSQLTables())
                    ElseIf RadioGroup1.SelectedIndex = 1 Then
                        mySQL = "UPDATE AGSTOCKLABELBARCODE SET " & _
                        "SBASESQL = ?" & _
                        ", SLABELTABLES = ?" & _
                        " WHERE SYSSTOCKLABELBARCODE = " & myRow("SYSSTOCKLABELBARCODE")
                        myCom.Parameters.AddWithValue("?", mySQLBase)
                        myCom.Parameters.AddWithValue("?", getSQLTables())
                    End If
                    myCom.CommandText = mySQL
                    Try
                        myCom.ExecuteScalar()
                        loadLB()
                        popSQLGrid()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "There was an error saving the base SQL.", "SQL Error", True, True)
                    End Try
                Else

                    cMsgBoxOK("OK", "You have not entered any SQL to save.", "No SQL Found", True, True)

                End If
            Else

                cMsgBoxOK("OK", "You have not selected a bar code to save.", "No Bar Code Found", True, True)
            End If
        End If
    End Sub

End Class
