' Lets an admin make the division picked in cbDivision share another division's intake-analysis
' field rows, or give it its own copies of rows it currently shares. Each AGINTAKEANALYSIS2 row
' carries a comma-separated list of division IDs in IDIVISIONID, and every query wraps that list
' in commas so a single ID can be matched with LIKE. SimpleButton5 works in two clicks tied
' together by the form field copy: the first click fills lbCustTypes with candidate divisions, and
' the second copies from the one selected. chBOwn splits shared rows into private copies, and the
' Load and Disposed handlers add hover help and clear session state.
Partial Public Class frmIntakeAnalysisAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Dim DivID As Integer
        ' Doubles any apostrophe in the division name before it goes into the SQL text; a result
        ' of 0 is treated as an unknown division.
        DivID = GetID("sysID", "S3STAFFDIVISIONS", "DIVISION = '" & Replace(cbDivision.Text, "'", "''") & "'", myDad)
        'load copy customer type
        Dim dataset, Group, DivIDS() As String
        If DivID = 0 Then
            cMsgBoxOK("OK", "The division you've been selected has not been recognised.", "Error", True, True)
            Exit Sub
        End If
        Dim rsde As New ADODB.Recordset
        rsde.ActiveConnection = myDad.myConnection
        ' First click (copy False) only fills the picker and arms copy, then exits; the next click
        ' takes the copy path below.
        If copy = False Then
            SimpleButton5.Text = "Copy Field Equation"
            lbCustTypes.Items.Clear()
            copy = True
            lbCustTypes.SelectionMode = Windows.Forms.SelectionMode.One
            ' Wrapping both sides in commas matches whole IDs only. For DivID 5, ",3,5,12,"
            ' matches '%,5,%' but ",15," does not. GROUP BY returns each distinct list once.
            rsde.Open("SELECT IDIVISIONID FROM AGINTAKEANALYSIS2 WHERE ',' + IDIVISIONID + ',' NOT LIKE '%," & DivID & ",%' GROUP BY IDIVISIONID", , , , -1)
            If rsde.EOF = False Then
                rsde.MoveFirst()
                Do While Not rsde.EOF
                    dataset = rsde.Fields("IDIVISIONID").Value
                    DivIDS = dataset.Split(",")
                    ' Each ID in a stored list becomes one list-box entry showing its division
                    ' name, so every division in a sharing group can be picked.
                    For Each Group In DivIDS
                        lbCustTypes.Items.Add(GetText("DIVISION", "S3STAFFDIVISIONs", "SYSID = " & Group, myDad), System.Windows.Forms.CheckState.Unchecked)
                    Next
                    rsde.MoveNext()
                Loop
            Else
                ' Disarms the toggle so the next click starts from the picker again.
                copy = False
                cMsgBoxOK("OK", "There are no divisions available to copy fields from.", "Error", True, True)
            End If
            rsde.Close()
            Exit Sub
        End If
        copy = False
        Dim proceed As Boolean = True
        Dim oleC As New System.Data.OleDb.OleDbCommand
        Dim s As String
        s = ""
        oleC.Connection = myDad.myOleConnection
        ' Counts the rows already linked to the current division, so the overwrite warning appears
        ' only when there is something to replace.
        oleC.CommandText = "SELECT COUNT(COLTITLE) FROM AGINTAKEANALYSIS2 WHERE ',' + iDIVISIONID + ',' LIKE '%," & DivID & ",%'"
        If FixNullInt(oleC.ExecuteScalar) > 0 Then
            s = "The division " & cbDivision.Text & " already has fields setup, please confirm that you wish to overwrite these fields with the fields from division " & lbCustTypes.SelectedValue & "?"
            If cMsgBox("Yes", "No", s, "Cofirm", False, False) = 1 Then
                proceed = True
            Else
                proceed = False
            End If
        End If
        If proceed = True Then
            Cursor.Current = Windows.Forms.Cursors.WaitCursor
            Dim sqlStr As String
            Dim DID As New Integer
            ' The list box holds division names, so the selected entry is turned back into an ID
            ' by name.
            DID = GetID("sysID", "S3STAFFDIVISIONS", "DIVISION = '" & Replace(CStr(lbCustTypes.SelectedValue), "'", "''") & "'", myDad)
            oleC.CommandText = "SELECT IDIVISIONID FROM AGINTAKEANALYSIS2 WHERE ',' + IDIVISIONID + ',' LIKE '%," & DID & ",%'"
            ' ExecuteScalar gives the IDIVISIONID list of the first matching row; that exact
            ' string identifies the source group and is reused by the final UPDATE.
            Dim rslt As String = Convert.ToString(oleC.ExecuteScalar)
            If rslt = "" Then
                cMsgBoxOK("OK", "There are no fields to copy from the selected division.", "Error", True, True)
            ElseIf CBool(("," & rslt & ",").Contains("," & DivID & ",")) = True Then
                cMsgBoxOK("OK", "The Division " & cbDivision.Text & " is already sharing the invoice fields of " & lbCustTypes.SelectedValue & ".", "Error", True, True)
            Else
                'delete previous settings, and reassign all with lists
                Dim Ct As Integer = 0
                ' Before joining the source group, every row linked to the current division is
                ' detached from it, with the statements collected into one batch.
                rsde.Open("SELECT * FROM AGINTAKEANALYSIS2 WHERE ',' + IDIVISIONID + ',' LIKE '%," & DivID & ",%'", , , , -1)
                If rsde.EOF = False Then
                    rsde.MoveFirst()
                    Dim tmp As String
                    Dim sqlStr2 As String = ""
                    Do While Not rsde.EOF()
                        tmp = FixNull(rsde.Fields("iDivisionID").Value)
                        Ct = 0
                        ' A row owned by this division alone is deleted outright.
                        If tmp = DivID.ToString Then
                            sqlStr2 &= "DELETE FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & rsde.Fields("SYSINTAKEANALYSIS").Value & ";" & Environment.NewLine
                        Else
                            dataset = CStr(rsde.Fields("IDIVISIONID").Value)
                            DivIDS = dataset.Split(",")
                            ' Rebuilds the list without this division, trimming each ID. For
                            ' "3,7,9" with DivID 7 this gives "3,9".
                            For Each Group In DivIDS
                                If Group.Trim() <> DivID.ToString Then
                                    Ct += 1
                                    If Ct > 1 Then
                                        tmp &= "," & Group.Trim()
                                    Else
                                        tmp = Group.Trim()
                                    End If
                                End If
                            Next
                            sqlStr2 &= "UPDATE AGINTAKEANALYSIS2 SET IDIVISIONID = '" & tmp & "' WHERE SYSINTAKEANALYSIS = " & rsde.Fields("SYSINTAKEANALYSIS").Value & ";" & Environment.NewLine
                        End If
                        rsde.MoveNext()
                    Loop
                    Try
                        oleC.CommandText = sqlStr2
                        oleC.ExecuteScalar()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error updating division in AGINTAKEANALYSIS2", "Error", True, True)
                    End Try
                End If
                rsde.Close()
                'copy settings over to the table
                sqlStr = "UPDATE AGINTAKEANALYSIS2 SET iDIVISIONID = '" & rslt & "," & DivID & "' WHERE IDIVISIONID = '" & rslt & "'"
                oleC.CommandText = sqlStr
                Try
                    oleC.ExecuteScalar()
                    s = "The division " & cbDivision.Text & " now has the same field equations as the division " & lbCustTypes.SelectedValue & "."
                    cMsgBoxOK("OK", s, "Field Copy Complete", True, True)
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error updating AGINTAKEANALYSIS2.", "Error", True, True)
                End Try
            End If
        End If
        ' Runs on every second-click path, including a declined confirmation, so the button
        ' caption and cursor are always restored.
        SimpleButton5.Text = "Copy Fields From"
        Cursor.Current = Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub chBOwn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chBOwn.CheckedChanged
        Dim DivID As Integer
        DivID = GetID("sysID", "S3STAFFDIVISIONS", "DIVISION = '" & Replace(cbDivision.Text, "'", "''") & "'", myDad)
        ' Only checking the box does anything; unchecking it leaves the data as it is.
        If chBOwn.Visible = True And chBOwn.CheckState = CheckState.Checked Then
            Dim rsDivision As New ADODB.Recordset
            rsDivision.ActiveConnection = myDad.myConnection
            Dim dataset As String = ""
            Dim Group As String = ""
            Dim DivIDS() As String
            Dim Ct As Integer = 0
            Dim oleC As New System.Data.OleDb.OleDbCommand
            oleC.Connection = myDad.myOleConnection
            Dim str As String
            str = "SELECT * FROM AGINTAKEANALYSIS2 WHERE ',' + IDIVISIONID + ',' LIKE '%," & DivID & ",%'"
            Dim tmpStr As String = ""
            rsDivision.Open(str, , , , -1)
            Try
            If rsDivision.EOF = False Then
                rsDivision.MoveFirst()
                Dim tmp As String
                While Not rsDivision.EOF()
                    tmp = FixNull(rsDivision.Fields("iDivisionID").Value)
                    ' Rows already owned solely by this division need no copy and are skipped.
                    If tmp = DivID.ToString Then
                    Else
                        dataset = CStr(rsDivision.Fields("IDIVISIONID").Value)
                        DivIDS = dataset.Split(",")
                        Ct = 0
                        For Each Group In DivIDS
                            ' Collects every ID except this division's to rebuild the shared list.
                            ' Only the first kept ID is trimmed.
                            If Group <> DivID Then
                                Ct += 1
                                If Ct > 1 Then
                                    tmp &= "," & Group
                                Else
                                    tmp = LTrim(RTrim(Group))
                                End If
                            End If
                        Next
                        ' For each shared row, the batch first removes this division from the
                        ' row's list, then inserts a private copy of the row.
                        tmpStr &= "UPDATE AGINTAKEANALYSIS2 SET IDIVISIONID = '" & tmp & "' WHERE SYSINTAKEANALYSIS = " & rsDivision.Fields("SYSINTAKEANALYSIS").Value & ";" & Environment.NewLine
                        'create copy fields script for the division
                        tmpStr &= "INSERT INTO AGINTAKEANALYSIS2 (SYSINTAKEANALYSIS, sEquation, COLTYPE, PRICETYPE, COLTITLE, INCLASTYEAR, sORDLVL1, sORDLVL2, sORDLVL3, sORDLVL4, sORDLVL5, sORDLVL6, sORDLVL7, sORDSTATUS, totField, diffField, fieldOrder, addToSum, iDivisionID ) "
                        tmpStr &= "VALUES "
                        ' The copy gets a fresh key from GetNewSeed, and text columns have their
                        ' apostrophes doubled.
                        tmpStr &= "(" & GetNewSeed(myDad) & ", "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("sEquation").Value), "'", "''") & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("colType").Value), "'", "''") & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("priceType").Value), "'", "''") & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("colTitle").Value), "'", "''") & "', "
                        tmpStr &= "'" & FixNullBool(rsDivision.Fields("incLastYear").Value) & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("sORDLVL1").Value), "'", "''") & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("sORDLVL2").Value), "'", "''") & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("sORDLVL3").Value), "'", "''") & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("sORDLVL4").Value), "'", "''") & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("sORDLVL5").Value), "'", "''") & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("sORDLVL6").Value), "'", "''") & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("sORDLVL7").Value), "'", "''") & "', "
                        tmpStr &= "'" & Replace(FixNull(rsDivision.Fields("sORDSTATUS").Value), "'", "''") & "', "
                        tmpStr &= "'" & FixNullBool(rsDivision.Fields("totField").Value) & "', "
                        tmpStr &= "'" & FixNullBool(rsDivision.Fields("diffField").Value) & "', "
                        tmpStr &= FixNullInt(rsDivision.Fields("fieldOrder").Value) & ", "
                        tmpStr &= "'" & FixNullBool(rsDivision.Fields("addToSum").Value) & "', "
                        ' The copy's list holds only this division, so later edits to it do not
                        ' reach the divisions that kept the original.
                        tmpStr &= "'" & DivID & "');" & Environment.NewLine
                    End If
                    rsDivision.MoveNext()
                End While

                oleC.CommandText = tmpStr
                Try
                    oleC.ExecuteScalar()
                    ' The grids are reloaded only after the whole batch has run, so they show the
                    ' new private rows.
                    popReportGrids(DivID)
                    cMsgBoxOK("OK", "The division " & cbDivision.Text & " now has it owns invoice fields.", "Fields Created", False, True)
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error copying AGINTAKEANALYSIS2 values.", "Error", True, True)

                End Try
            End If
            Finally
                ' Closes the recordset whether or not the batch failed.
                rsDivision.Close()
            End Try
        End If
    End Sub

    Private Sub frmIntakeAnalysisAdmin_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        'closing down
        Try
            myMum.bRMaint = False
        Catch ex As Exception
        End Try

        Try
            ' Removes this screen's registration, keyed by the form's Tag.
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

#Region " Form Level Help "
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim [iS] As String
        Try
            ' Text is read late-bound; a sender without that property, or with an empty caption,
            ' falls back to "Help".
            [iS] = sender.text
        Catch ex As Exception
            [iS] = "Help"
        End Try
        If [iS] = "" Then [iS] = "Help"
        ' The help topic is looked up by form name plus control name.
        ShowHelp(Me.Name, sender.Name, myDad, [iS], Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)
        ' Depth-first walk, so hover help is attached to nested controls as well as their
        ' containers. Calling it again would attach a second handler to each control.
        For Each ctrl As Windows.Forms.Control In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The walk runs once at load, so only controls that exist at that point get hover help.
        ItterateControls(Me)
    End Sub

#End Region
End Class
