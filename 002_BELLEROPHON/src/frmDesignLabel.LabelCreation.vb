' Drives the label-design form's actions: creating labels, attaching a label to forms, sizing the
' layout panels and dragging field controls on the label. Creating a label first checks that no
' AGLABELTABLES row has the name. It then inserts a row keyed by a new seed id, which is kept in
' the form-level labelID. When the user chooses to copy the selected label, the new row also gets
' that label's table list and base SQL, plus copies of its AGSTOCKLABEL field rows and
' AGLABELPARAMS rows. Apostrophes in text are doubled before going into SQL literals. Mouse
' handlers move or resize a field control inside pnlLabel by turning screen coordinates into panel
' coordinates.
Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Joins the text of each checked barcode item with commas and drops the trailing comma, so
    ''' checked items A and B give "A,B" and nothing checked gives an empty string.
    ''' </summary>
    Function getSelectedTabs() As String
        Dim i As Integer
        Dim sCTabList As String = ""
        For i = 0 To chLBBarCodes.CheckedItems.Count - 1
            sCTabList = sCTabList & chLBBarCodes.CheckedItems(i).ToString & ","
        Next
        If sCTabList <> "" Then
            sCTabList = sCTabList.Substring(0, sCTabList.Length - 1)
        End If
        Return sCTabList
    End Function

    Private Sub btnCreateLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateLabel.Click
        sender.Focus()
        Dim bCopyLabel As Boolean = False
        If txtLabName.Text <> "" Then
            Dim sSQL As String
            Dim myOleDBComm As OleDb.OleDbCommand
            ' Only a count of zero lets creation go ahead; any other count leads to the
            ' duplicate-name message near the end.
            sSQL = "SELECT COUNT(SLABELNAME) FROM AGLABELTABLES WHERE SLABELNAME = '" & Replace(txtLabName.Text, "'", "''") & "'"
            myOleDBComm = New OleDb.OleDbCommand(sSQL, myDAD.myOleConnection)
            If FixNullInt(myOleDBComm.ExecuteScalar) = 0 Then
                ' Copying is offered only while a label is selected; an Ok answer marks the new
                ' label as a copy, and any other answer creates a blank label.
                If (cbLabels.SelectedItem <> "") Then
                    If cMsgBox("Copy Label", "Create Blank Label", "Do you wish to copy the currently selected label to a new label called " & txtLabName.Text & "?", "Copy Current Label", False, False) = MsgBoxResult.Ok Then
                        bCopyLabel = True
                    End If
                End If
                ' The name is kept so the new label can be reselected after getLabels reloads the
                ' list.
                Dim vLabName As String = txtLabName.Text
                Dim icopyTable As Integer
                ' labelID is a form field rather than a local, and every insert below uses it as
                ' the new label's key.
                labelID = GetNewSeed(myDAD)
                Try
                    sSQL = "INSERT INTO AGLABELTABLES(SYSLABELTABLES,SLABELNAME,ILABELWIDTH,ILABELHEIGHT) "
                    ' CInt throws on non-numeric width or height before the insert runs, so the
                    ' outer Catch reports a creation error and no row is written.
                    sSQL = sSQL & " VALUES (" & labelID & ",'" & Replace(txtLabName.Text, "'", "''") & "'," & CInt(txtLabelWidth.Text) & "," & CInt(txtLabelHeight.Text) & ")"
                    myOleDBComm.CommandText = sSQL
                    myOleDBComm.ExecuteScalar()

                    If bCopyLabel = True Then
                        ' Finds the source label's id by name; all copy queries below select by
                        ' this id.
                        icopyTable = GetID("SYSLABELTABLES", "AGLABELTABLES", "SLABELNAME = '" & Replace(CStr(cbLabels.SelectedItem), "'", "''") & "'", myDAD)
                        sSQL = "SELECT SLABELTABLES, SBASESQL FROM AGLABELTABLES WHERE SYSLABELTABLES = " & icopyTable
                        myOleDBComm.CommandText = sSQL
                        Dim r As OleDb.OleDbDataReader
                        r = myOleDBComm.ExecuteReader()
                        ' Both columns are read before the reader closes, because the command
                        ' can't run another statement while its reader is open. Appending an empty
                        ' string turns a null column into text before quoting.
                        r.Read()

                        sSQL = "UPDATE AGLABELTABLES SET SLABELTABLES = '" & Replace(CStr(r(0) & ""), "'", "''") & "', SBASESQL ='" & Replace(CStr(r(1) & ""), "'", "''") & "' WHERE SYSLABELTABLES = " & labelID
                        r.Close()
                        myOleDBComm.CommandText = sSQL
                        myOleDBComm.ExecuteScalar()
                        ' Field rows are read through an ADODB recordset on myDAD.myConnection,
                        ' not through the OleDb command.
                        Dim rset As New ADODB.Recordset
                        rset.ActiveConnection = myDAD.myConnection
                        sSQL = "SELECT * FROM AGSTOCKLABEL WHERE SYSLABELTABLES = " & icopyTable
                        rset.Open(sSQL)
                        If rset.EOF = False Then
                            sSQL = ""
                            ' Builds one INSERT per source field row, each with a fresh seed id.
                            ' Layout, font and flag columns are copied, and SYSLABELTABLES is
                            ' pointed at labelID; boolean columns are written as quoted text.
                            While rset.EOF = False
                                sSQL = sSQL & "INSERT INTO AGSTOCKLABEL (SYSSTOCKLABEL, STABNAME, SFIELDNAME, IWIDTH, IHEIGHT,IYPOS,"
                                sSQL = sSQL & "IXPOS,BLABEL,BBARCODE,SBCFORMULAID,SDATATYPE,SYSLABELTABLES,SFONT,BBOLD,BUL,BIT,ITEXTSIZE)"
                                sSQL = sSQL & " VALUES (" & GetNewSeed(myDAD) & ", '" & Replace(CStr(rset.Fields("STABNAME").Value & ""), "'", "''") & "','" & Replace(CStr(rset.Fields("SFIELDNAME").Value & ""), "'", "''") & "'," & rset.Fields("IWIDTH").Value & ","
                                sSQL = sSQL & rset.Fields("IHEIGHT").Value & "," & rset.Fields("IYPOS").Value & "," & rset.Fields("IXPOS").Value & ",'" & rset.Fields("BLABEL").Value & "','"
                                sSQL = sSQL & rset.Fields("BBARCODE").Value & "'," & rset.Fields("SBCFORMULAID").Value & ",'" & Replace(CStr(rset.Fields("SDATATYPE").Value & ""), "'", "''") & "'," & labelID & ",'"
                                sSQL = sSQL & Replace(CStr(rset.Fields("SFONT").Value & ""), "'", "''") & "','" & rset.Fields("BBOLD").Value & "','" & rset.Fields("BUL").Value & "','" & rset.Fields("BIT").Value & "'," & rset.Fields("ITEXTSIZE").Value & ")"
                                rset.MoveNext()
                            End While
                        End If
                        rset.Close()
                        ' The text built in the loop is run once, after the recordset is closed.
                        myOleDBComm.CommandText = sSQL
                        Try
                            myOleDBComm.ExecuteScalar()
                            ' Sets BOTHERLABELS to TRUE on the barcode rows of the source label,
                            ' not the new one.
                            sSQL = "UPDATE AGSTOCKLABELBARCODE SET BOTHERLABELS = 'TRUE' WHERE SYSLABELTABLES = " & icopyTable
                            myOleDBComm.CommandText = sSQL
                            myOleDBComm.ExecuteScalar()

                            ' The same recordset is reopened to copy parameter rows, each given a
                            ' new seed and the new labelID.
                            rset.Open("SELECT * FROM AGLABELPARAMS WHERE ILABELID = " & icopyTable)
                            If rset.EOF = False Then
                                sSQL = ""
                                While rset.EOF = False
                                    sSQL = sSQL & "INSERT INTO AGLABELPARAMS (SYSLABELPARAM,SPARAMNAME,SDTBFIELD,STYPE,ILABELID) VALUES ("
                                    sSQL = sSQL & GetNewSeed(myDAD) & ",'" & Replace(CStr(rset.Fields("SPARAMNAME").Value & ""), "'", "''") & "','" & Replace(CStr(rset.Fields("SDTBFIELD").Value & ""), "'", "''") & "','" & Replace(CStr(rset.Fields("STYPE").Value & ""), "'", "''") & "'," & labelID & ")"
                                    rset.MoveNext()
                                End While
                            End If
                            rset.Close()
                            myOleDBComm.CommandText = sSQL
                            myOleDBComm.ExecuteScalar()
                        Catch myException As Exception
                            ' A failure here leaves the new label row and any steps already run in
                            ' place; the list is still refreshed afterwards.
                            cMsgBoxOK("OK", "Error copying label information.", "Label Copy Error", True, True)
                        End Try
                    End If
                    getLabels()
                    cbLabels.SelectedItem = vLabName
                Catch myException As Exception
                    cMsgBoxOK("OK", "Error creating new label.", "Error", True, True)
                End Try
            Else
                cMsgBoxOK("OK", "There is already a label called " & txtLabName.Text & " please choose another name.", "Error", True, True)
            End If
        Else
            cMsgBoxOK("OK", "Please enter a label name.", "Error", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Joins the checked form names as getSelectedTabs does and overwrites SFORMS for the selected
    ''' label, so with nothing checked the column becomes an empty string.
    ''' </summary>
    Private Sub btnAddLabToForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddLabToForm.Click
        sender.Focus()
        Dim i As Integer
        Dim sCTabList As String = ""
        Dim sSQL As String = ""
        Dim myOleDBComm As OleDb.OleDbCommand
        For i = 0 To chLBForms.CheckedItems.Count - 1
            sCTabList = sCTabList & chLBForms.CheckedItems(i).ToString & ","
        Next
        If sCTabList <> "" Then
            sCTabList = sCTabList.Substring(0, sCTabList.Length - 1)
        End If
        sSQL = "UPDATE AGLABELTABLES SET SFORMS = '" & Replace(sCTabList, "'", "''") & "' WHERE SLABELNAME = '" & Replace(CStr(cbLabels.SelectedItem), "'", "''") & "'"
        myOleDBComm = New OleDb.OleDbCommand(sSQL, myDAD.myOleConnection)
        Try
            myOleDBComm.ExecuteScalar()
            cMsgBoxOK("OK", "Label " & cbLabels.SelectedValue & " has been added to the form(s) " & sCTabList & ".", "Label Added to Form", False, True)
            ' Reloads the form list for the label so it shows the saved value.
            getLabelForms(CStr(cbLabels.SelectedItem))
        Catch myException As Exception
            cMsgBoxOK("OK", "Error adding label to form(s).", "Error", True, True)
        End Try
    End Sub

    Private Sub pnlLabelBtns_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlLabelBtns.Resize
        sender.Focus()
        ' The first splitter takes a third of the panel width and the second halves its own width;
        ' a 600-wide panel puts the first at 200.
        spCLBut1.SplitterPosition = CType(pnlLabelBtns.Width / 3, Integer)
        spCLBut2.SplitterPosition = CType(spCLBut2.Width / 2, Integer)
    End Sub

    Private Sub splCTableBtns_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles splCTableBtns.SizeChanged
        ' Keeps the two halves equal whenever the container resizes.
        splCTableBtns.SplitterPosition = CType(splCTableBtns.Width / 2, Integer)
    End Sub

    ''' <summary>
    ''' Val yields 0 for text that isn't numeric, so a zero size falls back to the stored
    ''' agLabelTables value for the selected label; width "abc" becomes 0 and then the stored width.
    ''' </summary>
    Sub resizeLabel()
        Try
            pnlLabel.Width = CInt(Val(txtLabelWidth.Text))
            pnlLabel.Height = CInt(Val(txtLabelHeight.Text))
            If pnlLabel.Height = 0 Then
                pnlLabel.Height = GetID("iLabelHeight", "agLabelTables", "sLabelName = '" & Replace(CStr(cbLabels.SelectedItem), "'", "''") & "'", myDAD)
            End If
            If pnlLabel.Width = 0 Then
                pnlLabel.Width = GetID("iLabelWidth", "agLabelTables", "sLabelName = '" & Replace(CStr(cbLabels.SelectedItem), "'", "''") & "'", myDAD)
            End If
        Catch Myexception As Exception
            If cbLabels.SelectedItem <> "" Then
                pnlLabel.Width = GetID("iLabelWidth", "agLabelTables", "sLabelName = '" & Replace(CStr(cbLabels.SelectedItem), "'", "''") & "'", myDAD)
                pnlLabel.Height = GetID("iLabelHeight", "agLabelTables", "sLabelName = '" & Replace(CStr(cbLabels.SelectedItem), "'", "''") & "'", myDAD)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached elsewhere. sender is late-bound,
    ''' which lets any control with top, left, width and height be dragged. A left drag moves the
    ''' control and a right drag resizes it.
    ''' </summary>
    Private Sub myPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button() = Windows.Forms.MouseButtons.Left Then
            Cursor.Current = Cursors.SizeAll
            Dim iHGT As Integer = pnlLabel.Height
            Dim iWDT As Integer = pnlLabel.Width
            ' Turns the screen X into pnlLabel coordinates by subtracting the splitter position,
            ' the panel offset, the navigation bar width and a constant 50.
            Dim iMouseX As Integer = MousePosition.X - (splCLabel.SplitterPosition + pnlLabel.Location.X + myDAD.nbcMain.Width + 50)
            Dim iMouseY As Integer = MousePosition.Y - (myDAD.ribsMain.Height + myDAD.PanelControl1.Location.Y + pnlLabel.Location.Y + TextEdit1.Height + 15)

            sender.top = iMouseY
            sender.left = iMouseX
            ' Clamps the position inside the panel. Past the bottom gives height minus 5 and above
            ' the top gives 5. Past the right edge gives width minus half the control's width, so
            ' a 300-wide panel and a 40-wide control give left 280.
            If iMouseY > iHGT Then
                sender.top = iHGT - 5
            ElseIf iMouseY < 0 Then
                sender.top = 5
            End If
            If iMouseX > iWDT Then
                sender.left = iWDT - sender.WIDTH / 2
            ElseIf iMouseX < 0 Then
                sender.left = 5
            End If

            ' Marks unsaved changes only when the label isn't being loaded.
            If Not bLoading Then bUpdateMade = True
        ElseIf e.Button() = Windows.Forms.MouseButtons.Right Then
            Cursor.Current = Cursors.SizeNWSE

            ' Sizes the control as the distance from its top-left corner to the mouse, then passes
            ' it to pickUpControls.
            sender.height = MousePosition.Y - myDAD.ribsMain.Height - myDAD.PanelControl1.Location.Y - pnlLabel.Location.Y - sender.location.y
            sender.width = MousePosition.X - (myDAD.nbcMain.Width + splCLabel.SplitterPosition + pnlLabel.Location.X + sender.location.x)
            pickUpControls(sender)
        End If
    End Sub

End Class
