' Keeps a stock form's list order, expiry setting and edge and groove side types in step with the
' database, writing each change at once through the shared connection myDad.myOleConnection. The
' up and down buttons swap a row's texts with its neighbour, then rewrite an order column for
' every row from its list position. The expiry check box turns the date editor on or off, and
' "01-01-1900" is the marker for no date that the change handler skips. Each side label's name
' picks the table and column it edits, and showsideLabels fills all eight labels from the stored
' IDs.
Imports System.Data.OleDb

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reorderlist runs even when the move exits early, for example at the last row, so it then
    ''' rewrites the same order.
    ''' </summary>
    Private Sub Button2_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDown.Click
        MoveListViewItem(lvRoutes, False)
        Reorderlist()
    End Sub

    Private Sub BtnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUp.Click

        MoveListViewItem(lvRoutes, True)
        Reorderlist()
    End Sub

    ''' <summary>
    ''' Rows are not moved as objects: the text of every subitem is swapped with the neighbour and
    ''' the selection follows. Example: the selected index 2 moving up swaps with index 1, which
    ''' becomes selected. With no selection, SelectedItems(0) throws and the catch shows the error
    ''' box.
    ''' </summary>
    Private Sub MoveListViewItem(ByRef lv As ListView, ByVal moveUp As Boolean)
        Try

            With lv
                ' Only the first selected row is moved.
                Dim indx As Integer = .SelectedItems(0).Index
                Dim i As Integer
                Dim itmTEMP As String
                If moveUp Then 'if moving up, swap the texts with the item above

                    ' The top row cannot go up, so the list is left unchanged.
                    If indx = 0 Then Exit Sub
                    ' The count comes from the selected row, so the neighbour must have at least
                    ' as many subitems or the index throws into the catch.
                    For i = 0 To .Items(indx).SubItems.Count - 1
                        itmTEMP = .Items(indx - 1).SubItems(i).Text
                        .Items(indx - 1).SubItems(i).Text = .Items(indx).SubItems(i).Text
                        .Items(indx).SubItems(i).Text = itmTEMP
                    Next

                    .Items(indx - 1).Selected = True
                    .Refresh()
                    .Focus()


                Else 'if moving down, swap the texts with the item below

                    If indx = (.Items.Count - 1) Then Exit Sub
                    For i = 0 To .Items(indx).SubItems.Count - 1
                        itmTEMP = .Items(indx + 1).SubItems(i).Text
                        .Items(indx + 1).SubItems(i).Text = .Items(indx).SubItems(i).Text
                        .Items(indx).SubItems(i).Text = itmTEMP
                    Next

                    ' The down branch clears the old row's selection before selecting the row
                    ' below.
                    .Items(indx).Selected = False
                    .Items(indx + 1).Selected = True
                    .Refresh()
                    .Focus()


                End If 'moveup
            End With 'listview lv

        Catch ex As Exception
            'something went wrong do alert 
            s3GBCode.cMsgBoxOK("Ok", "Error Changing Order of Item.", "Error", False, False)


        End Try
    End Sub
    ''' <summary>
    ''' Writes each route row's position in the list as a zero-based ORDER (first row 0, third row
    ''' 2). Rows are keyed by the SYSID text in subitem 4. A failure stops the loop and shows an
    ''' error box, so the database order can end up only partly updated.
    ''' </summary>
    Sub Reorderlist()

        ' A single command is reused for every row, and its parameters are cleared each pass so
        ' only that row's SYSID is bound.
        Dim rtncmd As New OleDbCommand
        Dim i As Integer = 0

        For i = 0 To lvRoutes.Items.Count - 1

            Dim Sql As String = "UPDATE s3STOCKROUTING " _
                              & "SET [ORDER] = '" & i.ToString & "'"

            Sql = Sql & " WHERE SYSID=?"
            rtncmd.CommandText = Sql
            rtncmd.Parameters.Clear()
            ' OleDb binds "?" placeholders by position, so the name given here does not matter.
            rtncmd.Parameters.AddWithValue("?", lvRoutes.Items(i).SubItems(4).Text)
            rtncmd.Connection = myDad.myOleConnection
            Try
                rtncmd.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Changing Order of Item.", "Error", False, False)
                Exit For
            End Try

        Next

    End Sub

    ''' <summary>
    ''' idx is read after the swap, so it is the row's new position, and it is restored once
    ''' ReOrderBOM and UpdateBom have run. As a Short, idx holds at most 32767.
    ''' </summary>
    Private Sub btnMoveBomUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveBomUp.Click
        Dim idx As Short
        If lvBOM.SelectedItems.Count > 0 Then
            MoveListViewItem(lvBOM, True)
            idx = lvBOM.SelectedItems(0).Index
            ReOrderBOM()
            UpdateBom(iStockSYSCODE)
            lvBOM.Items(idx).Selected = True
            lvBOM.EnsureVisible(idx)
        End If

    End Sub

    Private Sub btnMoveBomDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveBomDown.Click
        Dim idx As Short
        If lvBOM.SelectedItems.Count > 0 Then
            MoveListViewItem(lvBOM, False)
            idx = lvBOM.SelectedItems(0).Index
            ReOrderBOM()
            UpdateBom(iStockSYSCODE)
            lvBOM.Items(idx).Selected = True
            lvBOM.EnsureVisible(idx)
        End If
    End Sub

    ''' <summary>
    ''' Numbers bCHILDORDER from one in list order, so three rows get 1, 2 and 3. The key is the
    ''' SYSID in subitem 3, not subitem 4 as for routes. There is no Try here, so a database error
    ''' passes out through the button handler.
    ''' </summary>
    Private Sub ReOrderBOM()

        Dim newOrder As Integer = 1
        Dim Bomitem As ListViewItem
        Dim SQL As String = ""
        Dim RtnCmd As New OleDb.OleDbCommand
        Dim Rtn As Integer = 0

        For Each Bomitem In lvBOM.Items
            SQL = "UPDATE s3BILLOFMATERIALS SET bCHILDORDER=" & newOrder.ToString
            SQL = SQL & " WHERE SYSID=?"
            RtnCmd.CommandText = SQL
            RtnCmd.Parameters.Clear()
            RtnCmd.Parameters.AddWithValue("?", Bomitem.SubItems(3).Text)
            RtnCmd.Connection = myDad.myOleConnection
            RtnCmd.ExecuteScalar()
            newOrder += 1
        Next

    End Sub

    Private Sub btnLUCollSetFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUCollSetFreq.Click
        ' A zero result is taken as no choice, and nothing is saved.
        Dim rtn As Long = s3GBCode.ShowLookupGrid(myDad, "SELECT SYSSTOCKCOLLSETFREQ AS ID, vNAME AS Frequency FROM agSTOCKCOLLSETFREQ ORDER BY iORDER", lCollSetFreq, "Frequency", "ID", True)
        If rtn <> 0 Then
            UpdateData("s3STOCKDESCRIPTION", "SYSSTOCKCOLLSETFREQ", "sSTOCKID=" & iStockSYSCODE.ToString, rtn.ToString)
        End If
    End Sub

    Private Sub cbE2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbE2.CheckedChanged
    End Sub

    Private Sub chkboxPostalItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxPostalItem.CheckedChanged

    End Sub

    Private Sub chkboxPostalItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxPostalItem.Click
        ' Handling Click means only user clicks save; setting Checked in code does not raise
        ' Click. The Boolean is stored as quoted text, True or False.
        Me.UpdateData("s3STOCKSTRUCTURE", "sPOSTALITEM", "sSTOCKID=" & iStockSYSCODE.ToString, "'" & chkboxPostalItem.Checked.ToString & "'")
    End Sub

    Private Sub ExpiryDate_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ExpiryDate.ButtonClick

    End Sub

    Private Sub ExpiryDate_ButtonPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ExpiryDate.ButtonPressed

    End Sub

    ''' <summary>
    ''' The date is written as quoted month-first text, and UpdateUserMod runs only if the update
    ''' succeeds.
    ''' </summary>
    Private Sub ExpiryDate_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpiryDate.EditValueChanged
        Dim rtncmd As New OleDbCommand
        ' Setting the "01-01-1900" marker, as expclear and expChkBox do, raises this event, and
        ' this guard stops the marker being saved as a date.
        If ExpiryDate.EditValue = "01-01-1900" Then Exit Sub

        Dim SQL As String = " UPDATE s3STOCKDESCRIPTION SET sEXPIRYDATE = '" & Format(ExpiryDate.EditValue, "MM/dd/yyyy") & "' "
        SQL = SQL & "      WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "'"

        Try
            rtncmd.CommandText = SQL
            rtncmd.Connection = myDad.myOleConnection
            rtncmd.ExecuteScalar()
            UpdateUserMod()

        Catch ex As System.Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Updating the Expiry Date.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' The marker is set first, so the EditValueChanged it raises exits early, and then the column
    ''' is set to NULL. Errors are swallowed with no message, and UpdateUserMod then does not run.
    ''' </summary>
    Private Sub expclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles expclear.Click
        ExpiryDate.EditValue = "01-01-1900"
        Dim rtncmd As New OleDbCommand
        Dim SQL As String = " UPDATE s3STOCKDESCRIPTION SET sEXPIRYDATE = null "
        SQL = SQL & "      WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "'"

        Try
            rtncmd.CommandText = SQL
            rtncmd.Connection = myDad.myOleConnection
            rtncmd.ExecuteScalar()
            UpdateUserMod()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' sUSEEXPIRY is written as 1 or 0 on both paths, whatever globEdit is. Only the checked path
    ''' also needs globEdit before the editor is enabled.
    ''' </summary>
    Private Sub expChkBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles expChkBox.CheckedChanged
        Dim intExp As Integer
        If expChkBox.Checked Then
            intExp = 1
            If globEdit = True Then
                ExpiryDate.Enabled = True
                expclear.Enabled = True
                ExpiryDate.ForeColor = System.Drawing.Color.Navy
                ExpiryDate.BackColor = System.Drawing.Color.Honeydew
                explbl.ForeColor = System.Drawing.Color.Navy
                ' The 1900 marker is swapped for the current time so the editor does not open
                ' showing it.
                If ExpiryDate.DateTime = "01/01/1900" Then
                    ExpiryDate.DateTime = Now
                End If
            End If
        Else
            intExp = 0
            ExpiryDate.Enabled = False
            expclear.Enabled = False
            explbl.ForeColor = System.Drawing.Color.DimGray
            ExpiryDate.ForeColor = System.Drawing.Color.DimGray
            ExpiryDate.BackColor = System.Drawing.Color.MistyRose
            ' Unchecking resets the editor to the marker and sets the stored date to NULL, and any
            ' error there is ignored.
            ExpiryDate.EditValue = "01-01-1900"

            Dim rtncmd As New OleDbCommand
            Dim SQL As String = " UPDATE s3STOCKDESCRIPTION SET sEXPIRYDATE = null "
            SQL = SQL & "      WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "'"

            Try
                rtncmd.CommandText = SQL
                rtncmd.Connection = myDad.myOleConnection
                rtncmd.ExecuteScalar()

            Catch ex As Exception

            End Try
        End If
        UpdateData("s3STOCKDESCRIPTION", "sUSEEXPIRY", "sSTOCKID =" & iStockSYSCODE.ToString, intExp.ToString)
    End Sub

    Private Sub pDetailsHide_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pDetailsHide.Paint

    End Sub
    ''' <summary>
    ''' strType builds every name. For "EDGE" and side 2, the lookup reads agSTOCKEDGE, using
    ''' sSYSSTOCKEDGE, sEDGECODE and sEDGEDESCRIPTION, and the update sets EDGE2TYPE. A failed
    ''' update shows an error, but the label is still refreshed from the chosen ID.
    ''' </summary>
    Private Sub UpdateSides(ByVal strType As String, ByVal intSide As Short, ByVal sender As Object)
        Dim SYSID As Long
        Dim sSQL As String
        Dim rtnCmd As OleDb.OleDbCommand
        Dim objValue As String

        SYSID = s3GBCode.ShowLookupGrid(myDad, "SELECT sSYSSTOCK" & strType & " AS ID, s" & strType & "CODE as Code, s" & strType & "DESCRIPTION AS Description FROM agSTOCK" & strType & " ORDER BY s" & strType & "CODE", sender, "Code", "ID", True)
        If SYSID <> 0 Then
            Try
                Dim updCmd As New OleDbCommand

                Dim SQL As String = " UPDATE s3STOCKSTRUCTURE SET " & strType & intSide.ToString & "TYPE = '" & SYSID.ToString & "'"
                SQL = SQL & " WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "' "
                updCmd.Connection = myDad.myOleConnection
                updCmd.CommandText = SQL

                updCmd.ExecuteScalar()


            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Updating the Type.", "Error", False, False)

            End Try

            'Get Description for Label Display

            rtnCmd = New OleDbCommand

            sSQL = "SELECT s" & strType & "CODE FROM agSTOCK" & strType & " WHERE  sSYSSTOCK" & strType & " = '" & SYSID.ToString & "'"

            rtnCmd.Connection = myDad.myOleConnection

            rtnCmd.CommandText = sSQL

            Try
                ' If no row matches, ExecuteScalar gives Nothing, .ToString throws and the label
                ' text becomes empty.
                objValue = rtnCmd.ExecuteScalar.ToString
            Catch ex As Exception
                objValue = ""

            End Try

            ' sender is late-bound here, so this works on any control that has a Text property.
            sender.text = objValue

        End If

    End Sub

    ''' <summary>
    ''' A name such as lbl_GROOVE_3 splits into "lbl", "GROOVE" and "3", giving type GROOVE and side
    ''' 3. Renaming a label breaks this parsing.
    ''' </summary>
    Private Sub SideLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_EDGE_3.Click, lbl_EDGE_4.Click, lbl_EDGE_2.Click, lbl_EDGE_1.Click, lbl_GROOVE_4.Click, lbl_GROOVE_2.Click, lbl_GROOVE_1.Click, lbl_GROOVE_3.Click
        Dim caption() As String
        Dim n As String = sender.name


        caption = n.Split("_"c)

        Dim strType As String = caption(1)
        Dim intSide As Short = Convert.ToInt16(caption(2))
        UpdateSides(strType, intSide, sender)

    End Sub
    ''' <summary>
    ''' Fills eight labels, two faces with four sides each, and runs two queries per label: the
    ''' stored type ID from s3stockstructure, then its code from the matching agSTOCK table. A
    ''' failed or zero ID leaves the label blank, and every path sets the size to 32 by 15.
    ''' </summary>
    Private Sub showsideLabels()

        Dim Comp As Control
        Dim Ctrl() As Control           ' Array of controls
        Dim n As Short = 0              'loop coutner
        Dim face As String = ""         'sitandby variable
        Dim i As Short

        Dim iRead As Integer

        Dim objValue As String
        Dim SQL As String

        Dim rtnCmd As OleDbCommand


        For n = 0 To 1
            If n = 0 Then face = "EDGE" Else If n = 1 Then face = "GROOVE"

            For i = 0 To 3
                Dim sE As Short = i + 1
                ' Controls.Find searches nested containers. If no control matches, Ctrl(0) throws
                ' outside any Try.
                Ctrl = Me.Controls.Find("lbl_" & face & "_" & sE.ToString, True)
                Comp = Ctrl(0)

                Comp.Width = 32
                Comp.Height = 15


                rtnCmd = New OleDbCommand

                SQL = "select " & face & sE.ToString & "TYPE from s3stockstructure where sstockid = '" & iStockSYSCODE.ToString & "'"
                rtnCmd.Connection = myDad.myOleConnection

                rtnCmd.CommandText = SQL
                Try
                    ' Any failure here counts as ID 0, so the label is cleared rather than
                    ' reporting an error.
                    iRead = s3GBCode.FixNullInt(rtnCmd.ExecuteScalar)

                Catch ex As Exception
                    iRead = 0
                End Try

                If iRead <> 0 Then
                    rtnCmd = New OleDbCommand
                    SQL = "SELECT s" & face & "CODE FROM agSTOCK" & face & " WHERE  sSYSSTOCK" & face & " = '" & iRead.ToString & "'"

                    rtnCmd.Connection = myDad.myOleConnection

                    rtnCmd.CommandText = SQL

                    Try
                        objValue = rtnCmd.ExecuteScalar.ToString
                    Catch ex As Exception
                        objValue = ""
                        Comp.Width = 32
                        Comp.Height = 15

                    End Try

                    Comp.Text = objValue
                    Comp.Width = 32
                    Comp.Height = 15

                Else
                    Comp.Text = ""
                    Comp.Width = 32
                    Comp.Height = 15

                End If


            Next
        Next

    End Sub

End Class
