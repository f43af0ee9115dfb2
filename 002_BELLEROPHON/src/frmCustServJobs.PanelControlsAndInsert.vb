' Builds a department's job-detail input controls at run time and saves a new help-desk job.
' PopTypes reads the department's rows from agHELPDESKMAIN in iORDER order. Each row becomes a
' labelled text box in pnlTxtBox, a combo box in pnlSingleType, or a list box in pnlMultiType,
' laid out in rows of three. Choice controls are filled from agHELPDESKSUB by PopComboBox and
' PopCheckList, and ClearPanelControls empties a panel before it is rebuilt. InsertNewJob
' validates the form, writes the job-info rows and then the agHELPDESKJOBS row, and can also set a
' reminder and send emails. The blnNew and blnUpdate flags are shared across these methods and
' decide which controls are editable and whether the combo panel is rebuilt.
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList.Nodes
Imports ADODB
Partial Public Class frmCustServJobs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each type has its own counter, starting at 1, and its own x and y offsets. A counter that is
    ''' a multiple of 3 marks the last column, which sends the next control to a new row. For
    ''' example, text fields 1 to 3 go to x = 0, 126 and 252 at y = 25. After the third, x resets to
    ''' 0 and the row offset becomes 45, so field 4 sits at (0, 70).
    ''' </summary>
    Private Sub PopTypes()
        Dim adoTemp As Recordset
        Dim X3xPosition As Integer
        Dim X3Position As Integer
        Dim XxPosition As Integer
        Dim XPosition As Integer
        Dim X3xDirection As Integer
        Dim X3Direction As Integer
        Dim X3yDirection As Integer
        Dim XxDirection As Integer
        Dim XDirection As Integer
        Dim CBO As DevExpress.XtraEditors.ComboBoxEdit
        Dim myFont As Font
        Dim lblLabels As DevExpress.XtraEditors.LabelControl
        Dim txtTextBox As DevExpress.XtraEditors.TextEdit
        Dim cboComboBox As DevExpress.XtraEditors.ComboBoxEdit
        Dim lstListBox As DevExpress.XtraEditors.ListBoxControl
        Dim lstCheckList As DevExpress.XtraEditors.CheckedListBoxControl
        Dim ex As Exception

        ' Outside update mode the combo panel is rebuilt from scratch. In update mode its existing
        ' combos, with their current selections, are kept and only made editable below.
        If blnUpdate = False Then
            ClearPanelControls(pnlSingleType)
            pnlSingleType.Size = New System.Drawing.Size(420, 63)
            pnlSingleType.Location = New System.Drawing.Point(0, 146)
            pnlSingleType.Height = 84
        End If
        ' These default heights remain when the department has no type rows, because the
        ' recalculation at the end of the loop is then skipped.
        pnlTxtBox.Height = 92
        pnlMultiType.Height = 106

        ClearPanelControls(pnlTxtBox)
        ClearPanelControls(pnlMultiType)

        adoTemp = New Recordset
        mySQLString = "SELECT SYSHELPDESKMAIN, sDESC, sTYPE FROM agHELPDESKMAIN WHERE iDEPTID= " & myDeptID.ToString & " ORDER BY iORDER, SYSHELPDESKMAIN"
        ' A keyset cursor is used so that RecordCount gives a real count. A forward-only ADO
        ' cursor can report -1 here.
        adoTemp.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If adoTemp.RecordCount > 0 Then
            ' Any exception inside the loop is swallowed. Controls added up to that point stay on
            ' the panels, and the final height assignments are skipped.
            Try
                ' Counters start at 1 so that the mod 3 test is true for the 3rd, 6th, and later
                ' items of each type. Pixel offsets start at 0.
                XxPosition = 1
                X3xPosition = 1
                XPosition = 1
                XxDirection = 0
                X3xDirection = 0
                XDirection = 0
                X3Direction = 0
                X3Position = 0
                X3yDirection = 0

                ' In update mode, List rows are not re-added (see the List case), so the existing
                ' combos are unlocked here instead.
                If blnUpdate = True Then
                    For iAloop = 0 To pnlSingleType.Controls.Count - 1
                        If TypeOf pnlSingleType.Controls(iAloop) Is ComboBoxEdit Then
                            CBO = pnlSingleType.Controls(iAloop)
                            CBO.Properties.ReadOnly = False
                        End If
                    Next
                End If

                adoTemp.MoveFirst()

                Do While Not adoTemp.EOF

                    lblLabels = New DevExpress.XtraEditors.LabelControl
                    ' A new Font is created for every label, and ClearPanelControls disposes it
                    ' with its label.
                    myFont = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
                    lblLabels.Size = New System.Drawing.Size(146, 14)
                    lblLabels.Font = myFont
                    ' sDESC is also appended to the control names, so two rows with the same
                    ' description produce controls with the same Name.
                    lblLabels.Text = adoTemp.Fields("sDESC").Value.ToString

                    ' A row whose sTYPE is not Text, List or Check adds nothing, and its label is
                    ' never placed on a panel.
                    Select Case adoTemp.Fields("sTYPE").Value.ToString
                        Case "Text"
                            txtTextBox = New DevExpress.XtraEditors.TextEdit

                            If Not XxPosition Mod 3 = 0 Then
                                txtTextBox.Name = "txt" & adoTemp.Fields("sDESC").Value.ToString
                                txtTextBox.Size = New System.Drawing.Size(120, 20)
                                txtTextBox.Location = New System.Drawing.Point(XDirection, X3Direction + 25)
                                txtTextBox.Tag = 1
                                lblLabels.Location = New System.Drawing.Point(XDirection, X3Direction + 6)

                                ' Inputs are read-only when the form is neither creating a new job
                                ' nor updating one.
                                If blnNew = False And blnUpdate = False Then
                                    txtTextBox.Properties.ReadOnly = True
                                Else
                                    txtTextBox.Properties.ReadOnly = False
                                End If
                                pnlTxtBox.Controls.Add(lblLabels)
                                pnlTxtBox.Controls.Add(txtTextBox)



                                ' 126 pixels is the 120-pixel control width plus a 6-pixel gap.
                                XDirection += 126
                            Else
                                txtTextBox.Name = "txt" & adoTemp.Fields("sDESC").Value.ToString
                                txtTextBox.Size = New System.Drawing.Size(120, 20)
                                txtTextBox.Location = New System.Drawing.Point(XDirection, X3Direction + 25)
                                txtTextBox.Tag = 1
                                lblLabels.Location = New System.Drawing.Point(XDirection, X3Direction + 6)

                                If blnNew = False And blnUpdate = False Then
                                    txtTextBox.Properties.ReadOnly = True
                                Else
                                    txtTextBox.Properties.ReadOnly = False
                                End If
                                pnlTxtBox.Controls.Add(lblLabels)
                                pnlTxtBox.Controls.Add(txtTextBox)
                                ' A row is 45 pixels high: the label sits at +6, the 20-pixel box
                                ' at +25, and the rest is spacing.
                                X3Direction += 45
                                XDirection = 0
                            End If
                            ' TextValueChanged is raised when focus leaves the box, not on every
                            ' keystroke.
                            AddHandler txtTextBox.Leave, AddressOf Me.TextValueChanged

                            XxPosition += 1

                        Case "List"
                            If blnUpdate = False Then
                                cboComboBox = New DevExpress.XtraEditors.ComboBoxEdit
                                ' Combos follow the same three-per-row layout using their own
                                ' counter and offsets. TabIndex is 5 plus the combo's position.
                                If Not X3xPosition Mod 3 = 0 Then
                                    cboComboBox.Name = "combobox" & adoTemp.Fields("sDESC").Value.ToString
                                    cboComboBox.Size = New System.Drawing.Size(120, 20)
                                    cboComboBox.Location = New System.Drawing.Point(XxDirection, X3xDirection + 25)
                                    cboComboBox.Tag = 1
                                    cboComboBox.TabIndex = 5 + X3xPosition
                                    lblLabels.Location = New System.Drawing.Point(XxDirection, X3xDirection + 6)
                                    If blnNew = False And blnUpdate = False Then
                                        cboComboBox.Properties.ReadOnly = True
                                    Else
                                        cboComboBox.Properties.ReadOnly = False
                                    End If
                                    pnlSingleType.Controls.Add(lblLabels)
                                    pnlSingleType.Controls.Add(cboComboBox)
                                    ' The combo's choices are the agHELPDESKSUB rows whose iMAINID
                                    ' equals this row's SYSHELPDESKMAIN.
                                    PopComboBox("iMAINID=" & adoTemp.Fields("SYSHELPDESKMAIN").Value.ToString, cboComboBox)
                                    ' The panel grows by 45 pixels when the first combo of a new
                                    ' row is added, for example the 4th or the 7th. The height is
                                    ' set again from X3xDirection after the loop.
                                    If X3xPosition > 1 And (X3xPosition - 1) Mod 3 = 0 Then
                                        pnlSingleType.Size = pnlSingleType.Size + New System.Drawing.Size(0, 45)
                                    End If
                                    XxDirection += 126
                                Else
                                    cboComboBox.Name = "combobox" & adoTemp.Fields("sDESC").Value.ToString
                                    cboComboBox.Size = New System.Drawing.Size(120, 20)
                                    cboComboBox.Location = New System.Drawing.Point(XxDirection, X3xDirection + 25)
                                    cboComboBox.Tag = 1
                                    cboComboBox.TabIndex = 5 + X3xPosition
                                    lblLabels.Location = New System.Drawing.Point(XxDirection, X3xDirection + 6)
                                    If blnNew = False And blnUpdate = False Then
                                        cboComboBox.Properties.ReadOnly = True
                                    Else
                                        cboComboBox.Properties.ReadOnly = False
                                    End If
                                    pnlSingleType.Controls.Add(lblLabels)
                                    pnlSingleType.Controls.Add(cboComboBox)
                                    PopComboBox("iMAINID=" & adoTemp.Fields("SYSHELPDESKMAIN").Value.ToString, cboComboBox)

                                    X3xDirection += 45
                                    XxDirection = 0
                                End If
                                AddHandler cboComboBox.SelectedIndexChanged, AddressOf Me.ComboValueChanged
                                X3xPosition += 1
                            End If
                        Case "Check"
                            ' In view mode (neither new nor update), plain list boxes are used.
                            ' Otherwise checked lists are used so that values can be ticked.
                            If blnNew = False And blnUpdate = False Then
                                If Not XPosition Mod 3 = 0 Then
                                    lstListBox = New DevExpress.XtraEditors.ListBoxControl
                                    lstListBox.Name = "lstbox" & adoTemp.Fields("sDESC").Value.ToString
                                    lstListBox.Location = New System.Drawing.Point(X3Position, X3yDirection + 25)
                                    lstListBox.Size = New System.Drawing.Size(120, 80)
                                    ' With SelectionMode None, the list only displays items and
                                    ' the user cannot select them.
                                    lstListBox.SelectionMode = Windows.Forms.SelectionMode.None
                                    lstListBox.Tag = 1
                                    lblLabels.Location = New System.Drawing.Point(X3Position, X3yDirection + 6)
                                    pnlMultiType.Controls.Add(lstListBox)
                                    pnlMultiType.Controls.Add(lblLabels)

                                    X3Position += 126
                                Else
                                    lstListBox = New DevExpress.XtraEditors.ListBoxControl
                                    lstListBox.Name = "lstbox" & adoTemp.Fields("sDESC").Value.ToString
                                    lstListBox.Location = New System.Drawing.Point(X3Position, X3yDirection + 25)
                                    lstListBox.Size = New System.Drawing.Size(120, 80)
                                    lstListBox.SelectionMode = Windows.Forms.SelectionMode.None
                                    lstListBox.Tag = 1
                                    lblLabels.Location = New System.Drawing.Point(X3Position, X3yDirection + 6)
                                    pnlMultiType.Controls.Add(lstListBox)
                                    pnlMultiType.Controls.Add(lblLabels)

                                    ' List rows are 105 pixels high: the 25-pixel label offset
                                    ' plus the 80-pixel list height.
                                    X3yDirection += 105
                                    X3Position = 0
                                End If
                            Else
                                lstCheckList = New DevExpress.XtraEditors.CheckedListBoxControl
                                If Not XPosition Mod 3 = 0 Then
                                    lstCheckList.Name = "lstbox" & adoTemp.Fields("sDESC").Value.ToString
                                    lstCheckList.Location = New System.Drawing.Point(X3Position, X3yDirection + 25)
                                    lstCheckList.Size = New System.Drawing.Size(120, 80)
                                    lstCheckList.Tag = 1
                                    lblLabels.Location = New System.Drawing.Point(X3Position, X3yDirection + 6)
                                    pnlMultiType.Controls.Add(lstCheckList)
                                    pnlMultiType.Controls.Add(lblLabels)
                                    PopCheckList("agHELPDESKSUB", "sDESC", "iMAINID=" & adoTemp.Fields("SYSHELPDESKMAIN").Value.ToString, lstCheckList)
                                    ' The panel grows by 105 pixels for the first checked list of
                                    ' each new row, for example the 4th or the 7th.
                                    If XPosition > 1 And (XPosition - 1) Mod 3 = 0 Then
                                        pnlMultiType.Size = pnlMultiType.Size + New System.Drawing.Size(0, 105)
                                    End If

                                    X3Position += 126
                                Else
                                    lstCheckList.Name = "lstbox" & adoTemp.Fields("sDESC").Value.ToString
                                    lstCheckList.Location = New System.Drawing.Point(X3Position, X3yDirection + 25)
                                    lstCheckList.Size = New System.Drawing.Size(120, 80)
                                    lstCheckList.Tag = 1
                                    lblLabels.Location = New System.Drawing.Point(X3Position, X3yDirection + 6)
                                    pnlMultiType.Controls.Add(lstCheckList)
                                    pnlMultiType.Controls.Add(lblLabels)
                                    PopCheckList("agHELPDESKSUB", "sDESC", "iMAINID=" & adoTemp.Fields("SYSHELPDESKMAIN").Value.ToString, lstCheckList)
                                    X3yDirection += 105
                                    X3Position = 0
                                End If
                                ' The ItemCheck handler is attached only to the editable checked
                                ' lists, not to view-mode list boxes.
                                AddHandler lstCheckList.ItemCheck, AddressOf Me.CheckValueChanged
                            End If
                            ' Both the list and checked-list branches advance this one counter, so
                            ' their column positions are shared.
                            XPosition += 1

                    End Select
                    adoTemp.MoveNext()
                Loop

                ' Each height is the last row's offset plus one row. For example, five text fields
                ' wrap once, so X3Direction is 45 and the height is 45 + 45 = 90 pixels for two
                ' rows.
                pnlTxtBox.Height = X3Direction + 45
                If blnUpdate = False Then
                    pnlSingleType.Height = X3xDirection + 45
                End If
                pnlMultiType.Height = X3yDirection + 105
            Catch ex
            End Try
        End If
        ' The recordset is closed whether or not any rows were found.
        adoTemp.Close()
    End Sub
    ''' <summary>
    ''' Disposes every child of the panel. The loop runs backwards because disposing a child control
    ''' removes it from its parent's Controls collection, which shifts later indexes. A label's font
    ''' is captured before the label is disposed and then disposed as well.
    ''' </summary>
    Private Sub ClearPanelControls(ByVal myPanel As Control)
        Dim myControl As Control
        Dim myLabelFont As Font
        For iIndex As Integer = myPanel.Controls.Count - 1 To 0 Step -1
            myControl = myPanel.Controls(iIndex)
            myLabelFont = Nothing
            If TypeOf myControl Is LabelControl Then
                myLabelFont = myControl.Font
            End If
            myControl.Dispose()
            If myLabelFont IsNot Nothing Then
                myLabelFont.Dispose()
            End If
        Next
        myPanel.Controls.Clear()
    End Sub
    ''' <summary>
    ''' Appends the sDESC values matching myWhere, sorted ascending, to the combo's item list.
    ''' Existing items are not cleared. myWhere must be a complete SQL condition.
    ''' </summary>
    Private Sub PopComboBox(ByVal myWhere As String, ByVal myComboList As ComboBoxEdit)
        Dim adoTemp As Recordset

        adoTemp = New Recordset

        ' The form-level mySQLString is overwritten here, so its value after PopTypes returns is
        ' the last query built.
        mySQLString = "SELECT sDESC FROM agHELPDESKSUB WHERE " & myWhere & " ORDER BY sDESC ASC"
        adoTemp.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If adoTemp.RecordCount > 0 Then
            adoTemp.MoveFirst()
            ' The loop runs RecordCount times, which relies on the keyset cursor reporting an
            ' exact count.
            For iBloop = 0 To adoTemp.RecordCount - 1
                myComboList.Properties.Items.Add(adoTemp.Fields("sDESC").Value)
                adoTemp.MoveNext()
            Next
        End If

        adoTemp.Close()
    End Sub

    ''' <summary>
    ''' Generic form of PopComboBox. It selects myField from myTable where myWhere holds, sorted by
    ''' myField, and adds each value to the control as a CheckedListBoxItem.
    ''' </summary>
    Private Sub PopCheckList(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String, ByVal myCheck As DevExpress.XtraEditors.CheckedListBoxControl)
        Dim adoTemp As Recordset
        Dim myCheckListBoxItem As CheckedListBoxItem
        adoTemp = New Recordset

        mySQLString = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere & " ORDER BY " & myField & " ASC"
        adoTemp.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If adoTemp.RecordCount > 0 Then
            adoTemp.MoveFirst()
            For iAloop = 0 To adoTemp.RecordCount - 1
                myCheckListBoxItem = New CheckedListBoxItem(adoTemp.Fields(myField).Value)
                myCheck.Items.Add(myCheckListBoxItem)
                adoTemp.MoveNext()
            Next
        End If

        adoTemp.Close()
    End Sub
    ''' <summary>
    ''' Same query pattern as PopCheckList, but it adds the raw field values to a plain
    ''' ListBoxControl.
    ''' </summary>
    Private Sub PopListBox(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String, ByVal myList As DevExpress.XtraEditors.ListBoxControl)
        Dim adoTemp As Recordset

        adoTemp = New Recordset

        mySQLString = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere & " ORDER BY " & myField & " ASC"
        adoTemp.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If adoTemp.RecordCount > 0 Then
            adoTemp.MoveFirst()
            For iAloop = 0 To adoTemp.RecordCount - 1
                myList.Items.Add(adoTemp.Fields(myField).Value)
                adoTemp.MoveNext()
            Next
        End If

        adoTemp.Close()
    End Sub
    ''' <summary>
    ''' Returns False when validation fails or the user declines to save with blank notes, and True
    ''' otherwise. A failed insert is reported by a message box and returns False. A failed
    ''' reminder update is reported only by a message box and still returns True.
    ''' </summary>
    Public Function InsertNewJob() As Boolean
        ' Long locals start at 0. lngStaff stays 0 when no assignee is chosen, and lngCustomer
        ' stays 0 when no customer row matches.
        Dim lngJobInfoID, lngStaff, lngCustomer, lngPriority, lngNewSeed, lngStatus, lngJobNo As Long
        Dim strReturn As String
        Dim strStatus As String
        Dim strJobNo As String
        Dim strUserName As String
        Dim strCalledFrom As String

        ' CheckForErrors reports through blnError and sErr, which name the missing field. blnError
        ' is reset after the message so that the next save attempt starts clear.
        CheckForErrors()

        If blnError = True Then
            cMsgBoxOK("Ok", "The '" & sErr & "' is not filled in. Please check.", "Informtion", False, False)
            blnError = False
            Return False
        Else
            Dim myContinue As Boolean

            myContinue = True

            If memoNotes.Text = "" Then
                ' A result of 2 from cMsgBox is treated as the "No" button and cancels the save.
                If cMsgBox("Yes", "No", "You have not entered any Problem Information. Continue with job save?", "Problem Information Is Blank", False, False) = 2 Then
                    myContinue = False
                End If
            End If

            If myContinue = True Then
                strJobNo = ""
                strStatus = "Temp Priority"

                ' The job-info seed is obtained first and passed to GetJobInfoAndInsert. The same
                ' value is written to iJOBINFOID below, which links the job row to its info rows.
                lngJobInfoID = GetNewSeed(myDad)

                GetJobInfoAndInsert(lngJobInfoID.ToString)

                'Get all information together
                lngNewSeed = GetNewSeed(myDad)
                ' The job number is separate from the row's SYSHELPDESKJOBS seed and is the value
                ' passed to the email senders.
                lngJobNo = GetNewCustServSeed()
                strCalledFrom = ""

                'Work out whether the call is from a customer or staff
                If radiogroupRequest.SelectedIndex = 0 Then
                    ' Radio index 0 takes the requester from arrRequestFrom by the combo index and
                    ' records the request type as "Staff".
                    lngCustomer = arrRequestFrom(comboboxRequest.SelectedIndex).SYSID
                    strCalledFrom = "Staff"
                Else
                    Dim DR As DataRow
                    ' The search does not stop at the first match, so the last row whose Customer
                    ' No equals lookupNo.EditValue wins. With no match, lngCustomer stays 0 and
                    ' sREQTYPE is stored as an empty string.
                    For iAloop = 0 To myCustTable.Rows.Count - 1
                        DR = myCustTable.Rows(iAloop)
                        If DR.Item("Customer No") = lookupNo.EditValue Then
                            lngCustomer = CType(DR.Item("Customer No"), Long)
                            strCalledFrom = "Customer"
                        End If
                    Next
                End If

                If comboboxAssigned.SelectedIndex >= 0 Then
                    lngStaff = arrAssignedTo(comboboxAssigned.SelectedIndex).StaffSYSID
                End If

                ' Unlike the assignee, priority and status are read without an index check, so
                ' both combos must have a selection.
                lngPriority = arrPriority(comboboxPriority.SelectedIndex).SYSID
                lngStatus = arrStatus(comboboxStatus.SelectedIndex).SYSID
                strReturn = ""

                ' The logged-by name is the user's forename and surname joined with one space.
                strUserName = GetDataField("agHELPDESKUSERS", "sFORENAME", "iUSERID=" & myDad.UserId.ToString) & " " & GetDataField("agHELPDESKUSERS", "sSURNAME", "iUSERID=" & myDad.UserId.ToString)

                ' The column list and the VALUES order must match. The three ? placeholders are
                ' bound by position to sLOGGEDBY, sNOTES and sDESC, so the AddWithValue calls
                ' below must stay in that order.
                strJobNo = "INSERT INTO agHELPDESKJOBS (SYSHELPDESKJOBS,iJOBNO,iASSIGNEDTO,iREQUESTFROM,dESTCOMPDATE,iPRIORITY,dDATE,dTIME,iJOBINFOID,iDEPTID,sLOGGEDBY,sNOTES,iSTATUS,dLASTDATE,DLASTTIME, sREQTYPE, bREMIND, sDESC) "
                strJobNo = strJobNo & "VALUES (" & lngNewSeed.ToString & "," & lngJobNo.ToString & "," & lngStaff.ToString & ","
                ' Dates use cnstDTBINFORMAT. Times use "HH:mm:ss", a 24-hour clock, for both the
                ' creation and last-change columns.
                strJobNo = strJobNo & lngCustomer.ToString & ",'" & Format(comboboxEstDate.DateTime, cnstDTBINFORMAT) & "',"

                strJobNo = strJobNo & lngPriority.ToString & ",'"
                strJobNo = strJobNo & Format(Now, cnstDTBINFORMAT) & "','"
                strJobNo = strJobNo & Format(Now, "HH:mm:ss") & "'," & lngJobInfoID.ToString & "," & myDeptID.ToString & ",?,?,"

                strJobNo = strJobNo & lngStatus.ToString & ",'"
                strJobNo = strJobNo & Format(Now, cnstDTBINFORMAT) & "','"
                strJobNo = strJobNo & Format(Now, "HH:mm:ss") & "','"
                strJobNo = strJobNo & strCalledFrom & "','"
                ' Checked.ToString stores the reminder flag as the quoted text "True" or "False".
                strJobNo = strJobNo & chkRemind.Checked.ToString & "',?)"

                Try
                    myexec.CommandText = strJobNo
                    myexec.Connection = myDad.myOleConnection
                    ' myexec is shared, so parameters left from an earlier command are cleared
                    ' before this command's three are added.
                    myexec.Parameters.Clear()
                    myexec.Parameters.AddWithValue("?", strUserName)
                    myexec.Parameters.AddWithValue("?", memoNotes.Text)
                    myexec.Parameters.AddWithValue("?", txtJobDesc.Text)
                    myexec.ExecuteNonQuery()
                Catch ex As Exception
                    ' A failed insert returns here, so the reminder update and emails are never
                    ' attempted.
                    cMsgBoxOK("Ok", "There was an Error Inserting the Job Information.", "Error", False, False)
                    Return False
                End Try

                If chkRemind.Checked = True Then
                    Try
                        ' The reminder row is found by the new job's seed, and bREMINDERSENT is
                        ' reset to 'False' for the new reminder date.
                        strReturn = "UPDATE agHELPDESKJOBS SET dREMINDDATE='" & Format(dateeditReminder.DateTime, cnstDTBINFORMAT) & "', bREMINDERSENT='False' WHERE SYSHELPDESKJOBS=" & lngNewSeed.ToString
                        ' This statement has no placeholders, so the three insert parameters are
                        ' cleared first.
                        myexec.Parameters.Clear()
                        myexec.CommandText = strReturn
                        myexec.Connection = myDad.myOleConnection
                        myexec.ExecuteNonQuery()
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Inserting the Reminder Information.", "Error", False, False)
                    End Try
                End If


                ' A confirmation email is sent only when the box is both visible and checked.
                If chkConfirm.Checked = True And chkConfirm.Visible = True Then
                    SendConfirmationEmail(lngJobNo)
                End If

                If chkAssign.Checked = True Then
                    SendJobEmail(lngJobNo)
                End If
                ' Clearing blnNew leaves the form in non-new mode, so a later PopTypes call builds
                ' read-only inputs unless blnUpdate is set.
                blnNew = False
                Return True
            Else
                Return False
            End If
        End If
    End Function
End Class
