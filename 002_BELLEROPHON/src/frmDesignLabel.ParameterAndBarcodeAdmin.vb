' Event handlers and helpers of the label designer form that manage labels, their named parameters
' and stored bar codes in an OLE DB database through the connection on myDAD. Most handlers follow
' one pattern: read the focused row of a DevExpress grid view or the combo selection, check the
' database for a conflict or dependency, ask for confirmation, run a command, then reload a list
' through loadParams, loadLB or getLabels. A parameter row links a name and a Table.Field string
' to a label ID. That string is built by joining the first two columns of the chosen grid row with
' a dot, and checkParams and gcParamAdmin_Click compare against the same format. The class fields
' labelID and bUpdateMade are shared with the rest of the form and are reset after a delete or
' update.
Imports System.Data.OleDb

Partial Public Class frmDesignLabel
  Inherits DevExpress.XtraEditors.XtraForm

#Region "Auxilliary Stuff"

  ''' <summary>
  ''' Adds an empty 100 by 100 panel at the top-left corner of pnlLabel and wires its MouseMove to
  ''' myPanel_MouseMove. Each click adds another panel at the same spot.
  ''' </summary>
  Private Sub btnResizeLab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles btnResizeLab.Click
    'create new panel to hold barcode object
    Dim myPanel As New DevExpress.XtraEditors.PanelControl
    myPanel.Width = 100
    myPanel.Height = 100
    Me.pnlLabel.Controls.Add(myPanel)
    myPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
    myPanel.Location = New Point(0, 0)

    AddHandler myPanel.MouseMove, AddressOf Me.myPanel_MouseMove

  End Sub

  ''' <summary>
  ''' Moves into the container myObj every control on pnlLabel, other than panels, whose top-left
  ''' corner passes the bounds test below. Late binding on Object is used for location, width and
  ''' controls, so myObj must expose those members at run time.
  ''' </summary>
  Sub pickUpControls(ByVal myObj As Object)
    Dim l As Integer = 0
    Dim t As Integer = 0
    Dim myC As Object

    ' The loop counts down because adding a control to myObj removes it from pnlLabel's
    ' collection. Counting up would skip the control that shifts into the freed index.
    For l = Me.pnlLabel.Controls.Count - 1 To 0 Step -1

      myC = Me.pnlLabel.Controls.Item(l)

      ' The type-name test keeps every PanelControl, including any other containers, on pnlLabel.
      If myC.GetType.ToString <> "DevExpress.XtraEditors.PanelControl" Then
        ' Example: with myObj at (10,10) and width 100, a control at (50,40) passes both tests and
        ' ends up at (40,30) inside myObj.
        If myC.location.x >= myObj.location.x And _
        myC.location.x <= myObj.location.x + myObj.width And _
        myC.location.y >= myObj.location.y And _
        myC.location.y <= myObj.location.y + myObj.width Then

          myObj.controls.add(myC)
          ' After the move the coordinates are translated so they are measured from the new parent
          ' panel instead of pnlLabel.
          myC.location = New Point(myC.location.x - myObj.location.x, myC.location.y - myObj.location.y)
        End If
      End If
    Next l

  End Sub

  ''' <summary>
  ''' Reads the label row for labelID and splits its sLabelTables column on commas (character 44).
  ''' For each resulting table name it runs an AGREPORTLINKS query bound through a ? placeholder.
  ''' </summary>
  Sub buildLabelSQL(ByVal labelID As Integer)

    'get label details
    Dim strH As String = "SELECT * FROM AGLABELTABLES WHERE " & _
    "SYSLABELTABLES = " & labelID

    Dim cmdH = New OleDb.OleDbCommand(strH, myDAD.myOleConnection)
    Dim myRead As OleDbDataReader

    myRead = cmdH.ExecuteReader

    ' The Finally closes the outer reader even when an inner query throws.
    Try
    While myRead.Read
      Dim tabList() As String = _
      myRead.Item("sLabelTables").ToString.Split(Chr(44))

      For iT As Integer = 0 To tabList.Length - 1
        'check to see if the tables are linked
        Dim strL As String = "SELECT * FROM AGREPORTLINKS WHERE " & _
        "STABLE = ?"

        Dim cmdL = New OleDb.OleDbCommand(strL, myDAD.myOleConnection)
        cmdL.Parameters.AddWithValue("@STABLE", tabList(iT).ToString)
        Dim myReadL As OleDbDataReader

        ' Each inner reader is closed before the next table name is processed.
        myReadL = cmdL.ExecuteReader
        myReadL.Close()

      Next

    End While
    Finally
    myRead.Close()
    End Try

  End Sub

  ''' <summary>
  ''' Refuses deletion while the label's SFORMS value is non-empty. Otherwise, after confirmation,
  ''' it deletes the label row, its stock-label rows and its parameter rows in one batched command.
  ''' </summary>
  Private Sub btnDeleteLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLabel.Click
    sender.focus()
    If cbLabels.SelectedItem <> "" Then
      'simply delete the label and the params, does not touch stock
      Dim mySQL As String = "SELECT SFORMS FROM AGLABELTABLES WHERE SLABELNAME = ?"
      Dim myCmd As New System.Data.OleDb.OleDbCommand(mySQL, _
 Me.myDAD.myOleConnection)
      myCmd.Parameters.AddWithValue("@SLABELNAME", CStr(Me.cbLabels.SelectedItem))
      ' The label can only be removed when the FixNull result of the SFORMS lookup equals an empty
      ' string.
      If s3GBCode.FixNull(myCmd.ExecuteScalar) <> "" Then
        s3GBCode.cMsgBoxOK("OK", "The label " & Me.cbLabels.SelectedItem & _
        " is currently assigned to at least one form, please remove this " & _
        "label from those form(s) before removing the label.", "Error", True, True)
      Else
        If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm you wish to remove the " & _
        "label " & _
        Me.cbLabels.SelectedItem & "?", "Confirm Label Removal", False, False) = _
        vbOK Then
          ' The same command object is reused, so the @SLABELNAME parameter added earlier still
          ' binds the single ? in this batch. The other two statements take the form's labelID
          ' field rather than an ID looked up from the selected name.
          mySQL = "DELETE FROM AGLABELTABLES WHERE SLABELNAME = ?;"
          mySQL += " DELETE FROM AGSTOCKLABEL WHERE SYSLABELTABLES = " & labelID & ";"
          mySQL += " DELETE FROM AGLABELPARAMS WHERE iLabelID = " & labelID & ";"
          myCmd.CommandText = mySQL

          Try
            myCmd.ExecuteScalar()
            ' bUpdateMade is cleared and the combo selection reset before getLabels reloads the
            ' list.
            bUpdateMade = False
            Me.cbLabels.SelectedItem = ""
            Call getLabels()
          Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error removing label.", "Error", True, True)
          End Try
        End If
      End If
    Else
      s3GBCode.cMsgBoxOK("OK", "Please select a label to delete.", "Error", True, True)
    End If
  End Sub

  ''' <summary>
  ''' Renames the label, then saves the objects of labelID, clears the bar code list selection and
  ''' marks no pending changes. The wait cursor is shown while this runs.
  ''' </summary>
  Private Sub btnUpdateLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateLabel.Click
    sender.focus()
    Cursor.Current = Cursors.WaitCursor
    Call reNameLabel()
    Call saveLabelObjects(labelID)
    Me.lbBarCodes.SelectedIndex = -1
    bUpdateMade = False

    Cursor.Current = Cursors.Arrow

  End Sub


#End Region

#Region "Parameter Admin"

  ''' <summary>
  ''' Returns True when label lID already has a parameter whose name equals txtParamName.Text (bName
  ''' True). With bName False, it checks for a parameter whose SDTBFIELD equals the Table.Field
  ''' string from the focused row of grdViewChooseParams. Both branches count matching rows with
  ''' ExecuteScalar and compare the count with zero.
  ''' </summary>
  Public Function checkParams(ByVal bName As Boolean, _
  ByVal lID As Integer) As Boolean
    'here we run back through the command set and determine whether the parameters match up
    'for sql statement - see if param already exists

    Dim cmdCheck As New OleDb.OleDbCommand
    cmdCheck.Connection = Me.myDAD.myOleConnection
    Dim ans As Boolean = False


    If bName = True Then
      cmdCheck.CommandText = "SELECT COUNT(SPARAMNAME) " & _
      "FROM AGLABELPARAMS WHERE SPARAMNAME = ?" & _
      " AND ILABELID = " & lID
      cmdCheck.Parameters.AddWithValue("@SPARAMNAME", Me.txtParamName.Text)

      If cmdCheck.ExecuteScalar > 0 Then
        ans = True
      Else
        ans = False
      End If
    Else
      Dim myDR As DataRow
      ' Needs a focused row in grdViewChooseParams; btnAddParam_Click checks this before calling.
      ' A row holding Stock and Code in its first two columns is compared as Stock.Code.
      myDR = Me.grdViewChooseParams.GetDataRow( _
      Me.grdViewChooseParams.FocusedRowHandle)

      cmdCheck.CommandText = "SELECT COUNT(SPARAMNAME) " & _
      "FROM AGLABELPARAMS WHERE SDTBFIELD = ?" & _
      " AND ILABELID = " & lID
      cmdCheck.Parameters.AddWithValue("@SDTBFIELD", myDR.Item(0) & "." & myDR.Item(1))

      If cmdCheck.ExecuteScalar > 0 Then
        ans = True
      Else
        ans = False
      End If
    End If

    Return ans

  End Function

  ''' <summary>
  ''' Adds a parameter to the label focused in grdViewBaseSQL, linking txtParamName to the chosen
  ''' field and to the type in that row's third column. The insert only happens when neither
  ''' duplicate check finds a match for that label.
  ''' </summary>
  Private Sub btnAddParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddParam.Click
    sender.focus()
    Dim bParamName, bFieldName As Boolean

    If Me.grdViewChooseParams.RowCount > 0 And _
    Me.grdViewChooseParams.FocusedRowHandle > -1 Then

      'get source sql information and the label row
      Dim myDR As DataRow, lblid As Integer

      myDR = Me.grdViewBaseSQL.GetDataRow( _
      Me.grdViewBaseSQL.FocusedRowHandle)
      ' The label ID here comes from grdViewBaseSQL's focused row, not from the labelID field used
      ' by the delete and update handlers.
      lblid = CInt(myDR.Item("SYSLABELTABLES"))

      myDR = Me.grdViewChooseParams.GetDataRow( _
      Me.grdViewChooseParams.FocusedRowHandle)

      Dim mySQL As String = ""

      'finally save to database
      Dim updateParam As New OleDb.OleDbCommand
      updateParam.Connection = Me.myDAD.myOleConnection

      bParamName = checkParams(True, lblid)

      bFieldName = checkParams(False, lblid)

      If bParamName = False And bFieldName = False Then
        'create the parameter row in the database
        mySQL = "INSERT INTO AGLABELPARAMS" & _
        "(SYSLABELPARAM,SPARAMNAME,SDTBFIELD," & _
        "STYPE, ILABELID) VALUES ("
        ' The new key from GetNewSeed and the label ID are concatenated into the SQL, while the
        ' three text values go through ? placeholders.
        mySQL = mySQL & _
        s3GBCode.GetNewSeed(Me.myDAD) & _
        ",?,?,?," & lblid & ")"

        ' OLE DB binds ? placeholders by position, so the three AddWithValue calls must stay in
        ' the order SPARAMNAME, SDTBFIELD, STYPE. The @ names play no part in matching.
        updateParam.CommandText = mySQL  'build parameter sql
        updateParam.Parameters.AddWithValue("@SPARAMNAME", Me.txtParamName.Text)
        updateParam.Parameters.AddWithValue("@SDTBFIELD", myDR.Item(0) & "." & myDR.Item(1))
        updateParam.Parameters.AddWithValue("@STYPE", myDR.Item(2).ToString)

        Try
          updateParam.ExecuteScalar()
          Me.txtParamName.Text = ""
          Call loadParams(lblid, False)
          Me.chParamFields.SelectedItem = ""
        Catch ex As Exception
          s3GBCode.cMsgBoxOK("OK", "Error saving parameter.", "Error", _
          True, True)
        End Try
      Else
        ' When both checks hit, only the name message is shown.
        If bParamName = True Then
          s3GBCode.cMsgBoxOK("OK", "There is already a parameter " & _
          "with that name for the label " & _
          Me.grdViewBaseSQL.GetDataRow(Me.grdViewBaseSQL.FocusedRowHandle).Item("Label Name") & ".", "Error", True, True)
        ElseIf bFieldName = True Then
          s3GBCode.cMsgBoxOK("OK", "There is already " & _
          "a parameter with that database field.", "Error", True, True)
        End If
      End If
    Else
      s3GBCode.cMsgBoxOK("OK", "No database field selected.", "Error", True, True)

    End If

  End Sub

  ''' <summary>
  ''' After confirmation, deletes the parameter focused in gvParamAdmin by its SYSLABELPARAM key,
  ''' then clears the inputs and reloads parameters for labelID. Nothing is shown when no parameter
  ''' row is focused.
  ''' </summary>
  Private Sub btnDelParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelParam.Click
    sender.focus()

    If Me.gvParamAdmin.RowCount > 0 And _
    Me.gvParamAdmin.FocusedRowHandle > -1 Then
      'delete the parameter only - this means in most instances that the label will no
      'longer function as supposed
      Dim myDR As DataRow, aForm As String
      myDR = Me.grdViewBaseSQL.GetDataRow( _
      Me.grdViewBaseSQL.FocusedRowHandle)
      aForm = CStr(myDR.Item("Label Name"))

      myDR = Me.gvParamAdmin.GetDataRow( _
      Me.gvParamAdmin.FocusedRowHandle)

      If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm that you wish to " & _
      "delete the parameter " & myDR.Item("Name") & " from label " & _
      aForm & "?", "Confirm", False, False) = vbOK Then
        Dim mySQL As String = "DELETE FROM AGLABELPARAMS WHERE " & _
        "SYSLABELPARAM = " & myDR.Item("SYSLABELPARAM")
        Dim updateParam As New OleDb.OleDbCommand(mySQL, Me.myDAD.myOleConnection)
        Try
          updateParam.ExecuteScalar()
          Me.txtParamName.Text = ""
          Me.chParamFields.SelectedItem = ""
          Call loadParams(Me.labelID, False)
        Catch ex As Exception
          s3GBCode.cMsgBoxOK("OK", "Error deleting parameter.", "Error", True, True)
        End Try
      End If

    End If
  End Sub

  ''' <summary>
  ''' Rewrites the focused parameter's name, field and type from txtParamName and the focused row of
  ''' grdViewChooseParams. The guard checks only gvParamAdmin.
  ''' </summary>
  Private Sub btnUpdateParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateParam.Click
    sender.focus()
    If Me.gvParamAdmin.RowCount > 0 And Me.gvParamAdmin.FocusedRowHandle > -1 Then
      Dim myDR As DataRow = Me.gvParamAdmin.GetDataRow( _
      Me.gvParamAdmin.FocusedRowHandle)

      Dim myDRAd As DataRow = Me.grdViewChooseParams.GetDataRow( _
      Me.grdViewChooseParams.FocusedRowHandle)
      If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm that you wish to " & _
      "update the parameter " & myDR.Item("Name") & " from label " & _
      Me.cbLabels.Text & "?", "Confirm", False, False) = vbOK Then
        'update parameter
        Dim mySQL As String = "UPDATE AGLABELPARAMS SET " & _
        "SPARAMNAME = ?" & _
        ", SDTBFIELD = ?" & _
        ", sType = ?" & _
        " WHERE SYSLABELPARAM = " & myDR.Item("SYSLABELPARAM")
        Dim updateParam As New OleDb.OleDbCommand(mySQL, Me.myDAD.myOleConnection)
        ' These are added in the same order as the ? marks in the SET clause, as positional
        ' binding requires.
        updateParam.Parameters.AddWithValue("@SPARAMNAME", Me.txtParamName.Text)
        updateParam.Parameters.AddWithValue("@SDTBFIELD", myDRAd.Item(0) & "." & myDRAd.Item(1))
        updateParam.Parameters.AddWithValue("@STYPE", myDRAd.Item(2).ToString)
        Try
          updateParam.ExecuteScalar()
          Call loadParams(Me.labelID, False)
        Catch ex As Exception
          s3GBCode.cMsgBoxOK("OK", "Error updating parameter.", "Error", True, True)
        End Try
      End If
    Else
      s3GBCode.cMsgBoxOK("OK", _
      "You haven't selected a database field.", "Error", True, True)
    End If
  End Sub

  ''' <summary>
  ''' Runs on clicks and focused-row changes of the parameter grids. It copies the focused
  ''' parameter's name into txtParamName and moves the grdViewChooseParams focus to the row whose
  ''' Table.Field equals the parameter's Data Field. The scan stops at the first match; if nothing
  ''' matches, the field grid's focus is left where it was.
  ''' </summary>
  Private Sub gcParamAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles gcParameters.Click, grdViewParams.FocusedRowChanged, gcParamAdmin.Click, gvParamAdmin.FocusedRowChanged
    sender.focus()

    'retrieve the appropriate parameter row
    If Me.gvParamAdmin.RowCount > 0 And Me.gvParamAdmin.FocusedRowHandle > -1 Then
      Dim myDR As DataRow = Me.gvParamAdmin.GetDataRow( _
      Me.gvParamAdmin.FocusedRowHandle)
      Me.txtParamName.Text = myDR.Item("Name")

      Me.chParamFields.SelectedItem = ""

      Dim iRowCounter As Integer = 0
      For iRowCounter = 0 To Me.grdViewChooseParams.RowCount - 1
        Dim myDR2 As DataRow = Me.grdViewChooseParams.GetDataRow(iRowCounter)
        If myDR2.Item(0) & "." & myDR2.Item(1) = myDR.Item("Data Field") Then
          Me.grdViewChooseParams.FocusedRowHandle = iRowCounter
          Exit Sub
        End If
      Next
    End If
  End Sub


#End Region

#Region "Bar Code Admin"

  ''' <summary>
  ''' Looks up the bar code ID by the name in txtBCName, doubling single quotes so the name stays
  ''' one SQL string literal. Deletion is refused while any AGSTOCKLABEL row flagged as a bar code
  ''' uses that formula ID.
  ''' </summary>
  Private Sub btnDelBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelBC.Click
    sender.focus()
    Dim id As Integer = s3GBCode.GetID("SYSSTOCKLABELBARCODE", _
    "AGSTOCKLABELBARCODE", "SBCNAME = '" & Replace(Me.txtBCName.Text, "'", "''") & "'", Me.myDAD)

    Dim mySQL As String = "SELECT COUNT(SFIELDNAME) FROM AGSTOCKLABEL WHERE " & _
    "BBARCODE = 'TRUE' AND SBCFORMULAid = " & id

    Dim myCmd As New OleDb.OleDbCommand(mySQL, myDAD.myOleConnection)

    If s3GBCode.FixNullInt(myCmd.ExecuteScalar) > 0 Then
      s3GBCode.cMsgBoxOK("OK", "The bar code entitled " & Me.txtBCName.Text & _
      " is on a label, therefore it cannot be removed.", "Error", True, True)
    Else

      ' The usage check runs before this ID check, so an unknown name still queries AGSTOCKLABEL.
      ' With a zero count it then reaches the no-selection message, because any ID of zero or
      ' below counts as no selection.
      If id > 0 Then
        If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm removal of bar code " & _
        Me.txtBCName.Text & ".", "Confirm Removal", False, False) = vbOK Then
          mySQL = "DELETE FROM AGSTOCKLABELBARCODE WHERE SYSSTOCKLABELBARCODE=" & id
          myCmd.CommandText = mySQL
          Try
            myCmd.ExecuteScalar()
            Me.txtBCName.Text = ""
            Call loadLB()
          Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error removing bar code.", "Error", True, True)
          End Try
        End If
      Else
        s3GBCode.cMsgBoxOK("OK", "You haven't selected a bar code to delete.", _
        "No Bar Code Selected", True, True)
      End If

    End If
  End Sub

#End Region

#Region "Height Resize"

  ''' <summary>
  ''' Keeps the label height between 1 and 10000. Text that is not a number, or a value of zero or
  ''' less or above 10000, is replaced by the stored iLabelHeight of the selected label read through
  ''' GetID. For example, 0 or 12000 is reverted while 250 is kept, and resizeLabel runs afterwards
  ''' in every case.
  ''' </summary>
  Private Sub txtLabelHeight_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles txtLabelHeight.EditValueChanged
    sender.focus()
    If s3GBCode.IsNumber(Me.txtLabelHeight.Text) <> True Then
      Me.txtLabelHeight.Text = s3GBCode.GetID("iLabelHeight", "agLabelTables", _
      "sLabelName = '" & Replace(CStr(Me.cbLabels.SelectedItem), "'", "''") & "'", Me.myDAD)
    Else
      ' Val is applied only after IsNumber has accepted the text.
      If Val(Me.txtLabelHeight.Text) < 0 Or Val(Me.txtLabelHeight.Text) = 0 _
      Or Val(Me.txtLabelHeight.Text) > 10000 Then
        Me.txtLabelHeight.Text = s3GBCode.GetID("iLabelHeight", "agLabelTables", _
        "sLabelName = '" & Replace(CStr(Me.cbLabels.SelectedItem), "'", "''") & "'", Me.myDAD)
      End If
    End If

    Call resizeLabel()

  End Sub

#End Region

End Class
