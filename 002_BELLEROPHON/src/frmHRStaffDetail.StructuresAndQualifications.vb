' Holds data shapes for a staff record and the handlers that add, edit and remove a staff member's
' education, professional and vocational qualifications. Each button group (New/Save, Edit/Cancel,
' Remove) shares one handler. The handler picks its panel, grid view, DataTable and partner
' buttons from the sender's Name, and picks its mode from the button's caption. Saves and deletes
' go to agHRSTAFFTANDD through the shared myExec command and are mirrored into the bound
' DataTable. The flags bEditEd, bEditPro and bEditVoc, set by the Edit handler, tell Save whether
' to update or insert. Two splitter handlers keep split2's height in step with splitter moves and
' record the new positions.
Imports DevExpress.XtraGrid.Views.Base, DevExpress.Utils

Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' A plain field bag for one staff record; the E-prefixed fields repeat the four-line address
    ''' and post code shape next to EContact and ERelationship.
    ''' </summary>
    Public Structure StaffGeneralInfo
        Friend Title As String
        Friend Forename As String
        Friend Surname As String
        Friend Address1 As String
        Friend Address2 As String
        Friend Address3 As String
        Friend Address4 As String
        Friend PostCode As String
        Friend HomePhone As Integer
        Friend MobilePhone As Integer
        Friend EMail As String
        Friend Role As String
        Friend JobTitle As String
        Friend EContact As String
        Friend EAddress1 As String
        Friend EAddress2 As String
        Friend EAddress3 As String
        Friend EAddress4 As String
        Friend EPostCode As String
        Friend ERelationship As String
        Friend Enabled As Boolean
        Friend CanSell As Boolean
        Friend NINumber As String
        Friend Department As String
        Friend Division As String
        Friend LineManager As String
        Friend DOB As String
        Friend Salary As Long
        Friend TimeType As String
        Friend Rate As String
        Friend EmpType As String
        Friend LeaveEntitlement As Integer
        Friend ID As String
        Friend Notes As String
        Friend FlexTime As Boolean
        Friend HoursAWeek As Integer
        Friend OverTimeLimit As Integer
    End Structure

    ''' <summary>
    ''' Carries the same five values a qualification row holds: type, location, subject, level and
    ''' date attained.
    ''' </summary>
    Public Structure EducationInfo
        Friend Type As String
        Friend Location As String
        Friend Subject As String
        Friend Level As String
        Friend DateAttained As Date
    End Structure

    ''' <summary>
    ''' Pairs a name with its SYSID key; RetailOutlet below has the same shape with the fields in
    ''' the other order.
    ''' </summary>
    Private Structure Departments
        Friend Name As String
        Friend SYSID As Long
    End Structure

    Private Structure RetailOutlet
        Friend SYSID As Long
        Friend Name As String
    End Structure

    ''' <summary>
    ''' Immutable once built: the constructor sets all four values and the properties only read
    ''' them; nothing checks that EndDate follows StartDate.
    ''' </summary>
    Public Class TrainingRecord
        Private _SYSID As Long
        Private _Name As String
        Private _StartDate As Date
        Private _EndDate As Date

        Public Sub New(ByVal SYSID As Long, ByVal Name As String, ByVal StartDate As Date, ByVal EndDate As Date)
            _SYSID = SYSID
            _Name = Name
            _StartDate = StartDate
            _EndDate = EndDate
        End Sub

        Public ReadOnly Property SYSID() As Long
            Get
                Return _SYSID
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return _Name
            End Get
        End Property

        Public ReadOnly Property StartDate() As Date
            Get
                Return _StartDate
            End Get
        End Property

        Public ReadOnly Property EndDate() As Date
            Get
                Return _EndDate
            End Get
        End Property
    End Class

#Region "Qualification Management"
    'New/Save button click event
    Private Sub bttnNewQualClick(ByVal sender As Object, ByVal e As EventArgs) Handles bttnNewEd.Click, _
                                                                                          bttnNewPro.Click, _
                                                                                          bttnNewVoc.Click
        ' These stay Nothing until the Select on the sender's Name fills them; sPanel becomes the
        ' suffix that, appended to txtSubject, txtLevel and dateeditAttained, names the editors
        ' inside that panel.
        Dim pnl As DevExpress.XtraEditors.PanelControl = Nothing
        Dim sPanel As String = ""
        Dim grid As DevExpress.XtraGrid.Views.Grid.GridView = Nothing
        Dim Removebttn As DevExpress.XtraEditors.SimpleButton = Nothing
        Dim Editbttn As DevExpress.XtraEditors.SimpleButton = Nothing
        ' sender is typed Object, so .name and .Text resolve by late binding at run time.
        Select Case sender.name.ToString
            Case "bttnNewEd"
                pnl = pnlEd
                sPanel = "Ed"
                grid = gridviewEducation
                Removebttn = bttnRemoveEd
                Editbttn = bttnEditEd
            Case "bttnNewPro"
                pnl = pnlPro
                sPanel = "Pro"
                grid = gridviewProfessional
                Removebttn = bttnRemovePro
                Editbttn = bttnEditPro
            Case "bttnNewVoc"
                pnl = pnlVoc
                sPanel = "Voc"
                grid = gridviewVocational
                Removebttn = bttnRemoveVoc
                Editbttn = bttnEditVoc
        End Select

        Dim bEnabled As Boolean = False
        ' The caption doubles as the mode: "New" opens an entry and "Save" commits it, and each
        ' branch swaps the caption so the next click takes the other branch.
        Select Case sender.Text.ToString
            Case "New"
                bEnabled = False
                'Clear the fields in the panel
                CType(pnl.Controls("txtSubject" & sPanel), DevExpress.XtraEditors.TextEdit).EditValue = ""
                CType(pnl.Controls("txtLevel" & sPanel), DevExpress.XtraEditors.TextEdit).EditValue = ""
                ' The date defaults to today; only the Education panel has a location combo, so
                ' only that panel clears it.
                CType(pnl.Controls("dateeditAttained" & sPanel), DevExpress.XtraEditors.DateEdit).DateTime = Now()
                If pnl.Name = "pnlEd" Then comboLocationEd.EditValue = ""

                'Enable the save and cancel buttons.
                sender.text = "Save"
                ' The Edit button is reused as Cancel while an entry is open; its handler's
                ' non-"Edit" branch puts the form back.
                Editbttn.Text = "Cancel"
                Editbttn.Enabled = True

            Case "Save"
                bEnabled = False

                ' On any exception the captions stay "Save"/"Cancel" and bEnabled stays False, so
                ' the editors remain open for another try.
                Try
                    'Check if all required information has been entered.
                    If QualIsBlank(pnl) = False Then

                        ' Copies the per-category flag set by bttnEditQual_Click: True means Edit
                        ' was pressed first, so the focused row is updated; False means a new row
                        ' is inserted.
                        Dim bEditing As Boolean = False
                        Select Case sender.name.ToString
                            Case "bttnNewEd"
                                bEditing = bEditEd
                            Case "bttnNewPro"
                                bEditing = bEditPro
                            Case "bttnNewVoc"
                                bEditing = bEditVoc
                        End Select

                        '' variables for new and edit
                        Dim sType As String = ""
                        ' Starts as the literal text "NULL", and only the Education case replaces
                        ' it from the combo, so Professional and Vocational rows store that text
                        ' as their location; If(sLocation, "") below only covers a combo value of
                        ' Nothing.
                        Dim sLocation As String = "NULL"
                        Dim Table As DataTable = Nothing

                        'specific variables depending on which qualification is being edited
                        Select Case sender.name.ToString
                            Case "bttnNewEd"
                                sType = "Education"
                                sLocation = comboLocationEd.EditValue
                                Table = tableEducation
                                ' With no focused education row there is nothing for Edit to act
                                ' on once the entry closes, so the button is disabled here, even
                                ' though its caption is reset to "Edit" later.
                                If gridviewEducation.FocusedRowHandle < 0 Then
                                    Editbttn.Enabled = False
                                End If
                            Case "bttnNewPro"
                                sType = "Professional"
                                Table = tableProffesional
                            Case "bttnNewVoc"
                                sType = "Vocational"
                                Table = tableVocational
                        End Select

                        If bEditing = False Then
                            'New sSS qualification
                            Dim sSeed As Long = s3GBCode.GetNewSeed(myDad)

                            ' The ? markers are positional, so the AddWithValue calls below must
                            ' follow this exact column order.
                            myExecString = "INSERT INTO agHRSTAFFTANDD (SYSHRSTAFFTANDD, " & _
                                "sSUBJECT, " & _
                                     "sLOCATION, " & _
                                     "sLEVEL, " & _
                                     "dDATEATTAINED, " & _
                                     "sSTAFFID, " & _
                                     "sTYPE) VALUES (?, ?, ?, ?, ?, ?, ?)"

                            myExec.CommandText = myExecString
                            myExec.Connection = myDad.myOleConnection
                            myExec.Parameters.Clear()
                            myExec.Parameters.AddWithValue("?", sSeed)
                            myExec.Parameters.AddWithValue("?", Convert.ToString(CType(pnl.Controls("txtSubject" & sPanel), DevExpress.XtraEditors.TextEdit).EditValue))
                            myExec.Parameters.AddWithValue("?", If(sLocation, ""))
                            myExec.Parameters.AddWithValue("?", Convert.ToString(CType(pnl.Controls("txtLevel" & sPanel), DevExpress.XtraEditors.TextEdit).EditValue))
                            ' Only the date part is sent to the database, while the DataRow at 220
                            ' keeps the full DateTime including the time of day.
                            myExec.Parameters.AddWithValue("?", CType(pnl.Controls("dateeditAttained" & sPanel), DevExpress.XtraEditors.DateEdit).DateTime.Date)
                            myExec.Parameters.AddWithValue("?", If(myStaffID, ""))
                            myExec.Parameters.AddWithValue("?", sType)
                            myExec.ExecuteNonQuery()
                            ' Clearing again leaves the shared command with no parameters for
                            ' whichever handler uses it next.
                            myExec.Parameters.Clear()


                            ' Adding the row to the bound table makes the grid show the new
                            ' qualification without reloading from the database.
                            Dim row As DataRow = Table.NewRow
                            row("SYSHRSTAFFTANDD") = sSeed
                            row("sLOCATION") = sLocation
                            row("sSUBJECT") = CType(pnl.Controls("txtSubject" & sPanel), DevExpress.XtraEditors.TextEdit).EditValue
                            row("sLEVEL") = CType(pnl.Controls("txtLevel" & sPanel), DevExpress.XtraEditors.TextEdit).EditValue
                            row("dDATEATTAINED") = CType(pnl.Controls("dateeditAttained" & sPanel), DevExpress.XtraEditors.DateEdit).DateTime
                            row("sSTAFFID") = myStaffID
                            row("sType") = sType
                            Table.Rows.Add(row)

                        Else

                            'Editiing existing sSS qualification
                            Dim row As DataRow = grid.GetDataRow(grid.FocusedRowHandle)

                            row("sLOCATION") = sLocation
                            row("sSUBJECT") = CType(pnl.Controls("txtSubject" & sPanel), DevExpress.XtraEditors.TextEdit).EditValue
                            row("sLEVEL") = CType(pnl.Controls("txtLevel" & sPanel), DevExpress.XtraEditors.TextEdit).EditValue
                            row("dDATEATTAINED") = CType(pnl.Controls("dateeditAttained" & sPanel), DevExpress.XtraEditors.DateEdit).DateTime
                            row("sSTAFFID") = myStaffID
                            row("sType") = sType

                            ' Only subject, level, location and date reach the database; the
                            ' sSTAFFID and sType values set on the row above change the DataRow
                            ' alone. Parameters follow the order subject, level, location, date,
                            ' then key.
                            myExecString = "UPDATE agHRSTAFFTANDD SET sSUBJECT=?, sLEVEL=?, sLOCATION=?, dDATEATTAINED=?" & _
                                    " WHERE SYSHRSTAFFTANDD=?"

                            myExec.CommandText = myExecString
                            myExec.Connection = myDad.myOleConnection
                            myExec.Parameters.Clear()
                            myExec.Parameters.AddWithValue("?", Convert.ToString(CType(pnl.Controls("txtSubject" & sPanel), DevExpress.XtraEditors.TextEdit).EditValue))
                            myExec.Parameters.AddWithValue("?", Convert.ToString(CType(pnl.Controls("txtLevel" & sPanel), DevExpress.XtraEditors.TextEdit).EditValue))
                            myExec.Parameters.AddWithValue("?", If(sLocation, ""))
                            myExec.Parameters.AddWithValue("?", CType(pnl.Controls("dateeditAttained" & sPanel), DevExpress.XtraEditors.DateEdit).DateTime.Date)
                            myExec.Parameters.AddWithValue("?", row("SYSHRSTAFFTANDD"))
                            myExec.ExecuteNonQuery()
                            myExec.Parameters.Clear()

                        End If
                        ' A successful save restores the New/Edit captions and sets bEnabled True,
                        ' which unlocks the grid and locks the editors below.
                        sender.text = "New"
                        Editbttn.Text = "Edit"
                        bEnabled = True
                    Else
                        s3GBCode.cMsgBoxOK("OK", "Please enter all of the required data.", "Error", False, False)
                    End If
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "There was an error saving the qualification.", "Error", False, False)
                End Try


        End Select

        ' After New the grid is locked and the fields opened; after a successful Save the reverse, so the user
        ' cannot change rows mid-entry.
        grid.GridControl.Enabled = bEnabled
        Removebttn.Visible = bEnabled

        ' Example: after a successful Save, bEnabled is True, so the editors become read-only;
        ' after New or a failed Save it is False, so they stay editable.
        CType(pnl.Controls("txtSubject" & sPanel), DevExpress.XtraEditors.TextEdit).Properties.ReadOnly = bEnabled
        CType(pnl.Controls("txtLevel" & sPanel), DevExpress.XtraEditors.TextEdit).Properties.ReadOnly = bEnabled
        CType(pnl.Controls("dateeditAttained" & sPanel), DevExpress.XtraEditors.DateEdit).Properties.ReadOnly = bEnabled
        If pnl.Name = "pnlEd" Then
            comboLocationEd.Properties.ReadOnly = bEnabled
            ' This reads the caption set above, so the location list is rebuilt only once the
            ' caption is back to "New", that is, after a successful save.
            If sender.Text = "New" Then PopEducationLocations()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the focused qualification from agHRSTAFFTANDD and from its bound table. On a grouped
    ''' Education grid, a focused group row deletes every row whose location equals the group value.
    ''' Afterwards the location list and the displayed qualification are refreshed.
    ''' </summary>
    Private Sub bttnRemoveQual_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bttnRemoveVoc.Click, _
                                                                                          bttnRemovePro.Click, _
                                                                                          bttnRemove.Click, _
                                                                                          bttnRemoveEd.Click
        Try

            Dim grid As DevExpress.XtraGrid.Views.Grid.GridView = Nothing
            Dim table As DataTable = Nothing
            Dim p As DevExpress.XtraEditors.PanelControl = Nothing

            Select Case sender.name.ToString
                Case "bttnRemoveEd"
                    grid = gridviewEducation
                    table = tableEducation
                    p = pnlEd
                Case "bttnRemovePro"
                    grid = gridviewProfessional
                    table = tableProffesional
                    p = pnlPro
                Case "bttnRemoveVoc"
                    grid = gridviewVocational
                    table = tableVocational
                    p = pnlVoc
            End Select


            ' Only the caption "Remove" triggers a delete; the refresh at the end runs either way.
            If sender.text.ToString = "Remove" Then
                ' Data rows have non-negative handles in an XtraGrid view, and group rows have
                ' negative ones, so this branch handles a single record.
                If grid.FocusedRowHandle >= 0 Then
                    myExecString = "DELETE FROM agHRSTAFFTANDD WHERE " & _
                    "SYSHRSTAFFTANDD=?"

                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    Dim delRow As DataRow = grid.GetDataRow(grid.FocusedRowHandle)
                    myExec.Parameters.AddWithValue("?", delRow("SYSHRSTAFFTANDD"))
                    myExec.ExecuteNonQuery()
                    myExec.Parameters.Clear()

                    ' The database row goes first; if ExecuteNonQuery throws, the DataRow is kept
                    ' and the catch shows the message.
                    table.Rows.Remove(delRow)

                ElseIf grid Is gridviewEducation And grid.GroupCount > 0 Then
                    'Check if a group row is highlighted and if so remove all records in that group.
                    Dim s As String = CStr(grid.GetGroupRowValue(grid.FocusedRowHandle))

                    ' The index advances only when a row is kept, because RemoveAt shifts the next
                    ' row into position i. Example: if rows 0 and 1 both match, row 0 is removed,
                    ' the old row 1 becomes row 0, and it is checked again.
                    Dim i As Integer = 0
                    While i < tableEducation.Rows.Count
                        If table.Rows(i).Item("sLOCATION") = s Then
                            myExecString = "DELETE FROM agHRSTAFFTANDD WHERE " & _
                            "SYSHRSTAFFTANDD=?"

                            myExec.CommandText = myExecString
                            myExec.Connection = myDad.myOleConnection
                            myExec.Parameters.Clear()
                            myExec.Parameters.AddWithValue("?", table.Rows(i)("SYSHRSTAFFTANDD"))
                            myExec.ExecuteNonQuery()
                            myExec.Parameters.Clear()
                            table.Rows.RemoveAt(i)
                        Else
                            i += 1
                        End If
                    End While
                End If
            End If
            ' A removal can take away the last row for a location, so the Education combo list is
            ' rebuilt.
            If sender.name.ToString = "bttnRemoveEd" Then
                PopEducationLocations()
            End If
            DisplayQualification(grid)

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error removing the qualification", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles between "Edit", which opens the focused qualification's editors and turns New into
    ''' Save, and "Cancel", which locks them again and redisplays the row. It then records the
    ''' result in the per-category flag that Save reads.
    ''' </summary>
    Private Sub bttnEditQual_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bttnEditVoc.Click, _
                                                                                          bttnEditPro.Click, _
                                                                                          bttnEditEd.Click
        Dim focusgrid As DevExpress.XtraGrid.Views.Grid.GridView = Nothing
        Dim table As DataTable = Nothing
        Dim p As DevExpress.XtraEditors.PanelControl = Nothing
        Dim rMove As DevExpress.XtraEditors.SimpleButton = Nothing
        Dim rNew As DevExpress.XtraEditors.SimpleButton = Nothing
        Dim bEnabled As Boolean = False
        Dim bEdit As Boolean = False
        Select Case sender.name.ToString
            Case "bttnEditEd"
                focusgrid = gridviewEducation
                table = tableEducation
                p = pnlEd
                rMove = bttnRemoveEd
                rNew = bttnNewEd
                bEdit = bEditEd
            Case "bttnEditPro"
                focusgrid = gridviewProfessional
                table = tableProffesional
                p = pnlPro
                rMove = bttnRemovePro
                rNew = bttnNewPro
                bEdit = bEditPro
            Case "bttnEditVoc"
                focusgrid = gridviewVocational
                table = tableVocational
                p = pnlVoc
                rMove = bttnRemoveVoc
                rNew = bttnNewVoc
                bEdit = bEditVoc
        End Select

        If sender.text.ToString = "Edit" Then
            bEnabled = True

            ' "bttnEdit" is eight characters, so Mid from position 9 gives the panel suffix; for
            ' example, "bttnEditPro" gives "Pro", which leads to txtSubjectPro.
            CType(p.Controls("txtSubject" & Mid(sender.name.ToString, 9)), DevExpress.XtraEditors.TextEdit).Properties.ReadOnly = False
            CType(p.Controls("txtLevel" & Mid(sender.name.ToString, 9)), DevExpress.XtraEditors.TextEdit).Properties.ReadOnly = False
            CType(p.Controls("dateeditAttained" & Mid(sender.name.ToString, 9)), DevExpress.XtraEditors.DateEdit).Properties.ReadOnly = False
            If p.Name = "pnlEd" Then comboLocationEd.Properties.ReadOnly = False

            ' Turning New into Save routes the next click on that button into the Save branch, and
            ' the flag set below makes it an update.
            rNew.Text = "Save"
            sender.text = "Cancel"
            rMove.Visible = False
            focusgrid.GridControl.Enabled = False

        Else
            CType(p.Controls("txtSubject" & Mid(sender.name.ToString, 9)), DevExpress.XtraEditors.TextEdit).Properties.ReadOnly = True
            CType(p.Controls("txtLevel" & Mid(sender.name.ToString, 9)), DevExpress.XtraEditors.TextEdit).Properties.ReadOnly = True
            CType(p.Controls("dateeditAttained" & Mid(sender.name.ToString, 9)), DevExpress.XtraEditors.DateEdit).Properties.ReadOnly = True

            ' On Cancel, Remove reappears when the focused handle is above zero, and it always
            ' reappears for the Education panel.
            If focusgrid.FocusedRowHandle > 0 Then rMove.Visible = True
            If p.Name = "pnlEd" Then
                comboLocationEd.Properties.ReadOnly = True
                rMove.Visible = True
            End If

            rNew.Text = "New"
            sender.text = "Edit"
            focusgrid.GridControl.Enabled = True

            DisplayQualification(focusgrid)

        End If

        ' bEnabled is True only after the "Edit" branch, so each flag is True while an edit is
        ' open and False after Cancel; Education also rebuilds its location list and disables Edit
        ' on Cancel when no row is focused.
        Select Case sender.name.ToString
            Case "bttnEditEd"
                bEditEd = bEnabled
                PopEducationLocations()

                If gridviewEducation.FocusedRowHandle < 0 And bEnabled = False Then
                    sender.Enabled = False
                End If

            Case "bttnEditPro"
                bEditPro = bEnabled
            Case "bttnEditVoc"
                bEditVoc = bEnabled
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the combo with each distinct sLOCATION value in row order (rows with A, B, A give
    ''' items A, B), then shows the focused row's location.
    ''' </summary>
    Private Sub PopEducationLocations()
        Try
            Dim i As Integer = 0
            comboLocationEd.Properties.Items.Clear()
            For i = 0 To tableEducation.Rows.Count - 1
                If Not comboLocationEd.Properties.Items.Contains(tableEducation.Rows(i)("sLOCATION")) Then
                    comboLocationEd.Properties.Items.Add(tableEducation.Rows(i)("sLOCATION"))
                End If
            Next
            If gridviewEducation.FocusedRowHandle >= 0 Then comboLocationEd.EditValue = gridviewEducation.GetDataRow(gridviewEducation.FocusedRowHandle)("sLOCATION")
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error populating the qualification locations.", "Error", False, False)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Grows split2 by how far its splitter moved since the stored position; for example, with
    ''' iSplit2 at 200 and a move to 230, the height rises by 30. It then stores both positions and
    ''' the height as the baseline for the next move.
    ''' </summary>
    Private Sub split2_SplitterMoved(ByVal sender As Object, ByVal e As EventArgs) Handles split2.SplitterMoved
        split2.Height = split2.Height + (split2.SplitterPosition - iSplit2)
        iSplit2 = split2.SplitterPosition
        iSplit3 = split3.SplitterPosition
        iHeight = split2.Height
    End Sub

    ''' <summary>
    ''' The same as above, using split3's movement; both handlers refresh both stored positions, so
    ''' neither baseline goes stale when the other splitter moves.
    ''' </summary>
    Private Sub split3_SplitterMoved(ByVal sender As Object, ByVal e As EventArgs) Handles split3.SplitterMoved
        split2.Height = split2.Height + (split3.SplitterPosition - iSplit3)
        iSplit2 = split2.SplitterPosition
        iSplit3 = split3.SplitterPosition
        iHeight = split2.Height
    End Sub
End Class
