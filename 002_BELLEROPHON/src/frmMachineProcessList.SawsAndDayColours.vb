' Fills the saw dropdowns, loads the colour plan for a chosen saw and weekday into the six fixed
' slot rows and into the extra slot controls in pExtraCols, and builds SQL filter text from the
' slots that are ticked. Each machine list pairs a visible dropdown of machine names with a hidden
' list bound to the machine system ids, and the two are kept aligned by index, so the hidden
' list's text is the saw number. Changing the saw or the day runs GetExtraColourSlots, then
' RefreshList (which calls GetDayColours), then RefreshCutList. The loadin flag stops
' GetDayColours from running again while a load is in progress. getColours and getMaterialType
' return bracketed WHERE conditions, and getKBBType returns the text of cbkbb2.
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler.Internal
Imports System.Data.OleDb

Partial Public Class frmMachineProcessList
    Inherits DevExpress.XtraEditors.XtraForm

    'Gets a list of Machines for use in the dropdowns
    Public Sub sawSendMachinesLoad()
        ' The list is cleared first so that calling this again does not add every machine a second
        ' time.
        Me.SawToSendDropDown.Properties.Items.Clear()
        ' Hiding the text editor makes the combo pick-only, so its index always points at a loaded
        ' item.
        Me.SawToSendDropDown.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Dim SQL As String = ""
        Dim MyPointer As New ADODB.Recordset
        ' Single quotes in the group id are doubled so that the value stays inside the SQL string
        ' literal.
        SQL = "SELECT sSYSMACHINES, sMNAME FROM agMACHINES WHERE sGROUPID  = '" & Replace(GlobGroupNumber, "'", "''") & "' " & _
        "  ORDER BY sMNAME asc"
        ' The same query runs twice. The ADODB recordset fills the visible names and the OleDb
        ' adapter fills the hidden list of ids. Both are sorted by sMNAME, so row n in each is the
        ' same machine, and the index sync in SawToSendDropDown_SelectedIndexChanged depends on
        ' that.
        MyPointer.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        Dim adapter As New System.Data.OleDb.OleDbDataAdapter(SQL, myDad.myOleConnection)
        Dim dt As New DataTable("Machines")
        adapter.Fill(dt)
        Me.hiddenSawToSendList.DataSource = dt
        Me.hiddenSawToSendList.DisplayMember = "sSYSMACHINES"
        If MyPointer.RecordCount > 0 Then
            MyPointer.MoveFirst()
            Do While Not MyPointer.EOF
                Me.SawToSendDropDown.Properties.Items.Add(MyPointer.Fields("sMNAME").Value)
                MyPointer.MoveNext()
            Loop
        End If
        MyPointer.Close()

        Me.SawToSendDropDown.SelectedIndex = 0
    End Sub

    '*****************************************************
    'SawTo Dropdown (movement between planned saws)
    '*****************************************************
    Private Sub SawToSendDropDown_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SawToSendDropDown.SelectedIndexChanged
        ' The hidden list is moved to the same index, so its Text becomes the sSYSMACHINES of the
        ' machine whose name was picked.
        Me.hiddenSawToSendList.SelectedIndex = Me.SawToSendDropDown.SelectedIndex
    End Sub

    'Gets a list of Machines for use in the dropdowns
    Public Sub PlanSawMachinesLoad()
        Me.planForSawDropDown.Properties.Items.Clear()
        Me.planForSawDropDown.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Dim SQL As String = ""
        Dim MyPointer As New ADODB.Recordset
        SQL = "SELECT sSYSMACHINES, sMNAME FROM agMACHINES WHERE sGROUPID  = '" & Replace(GlobGroupNumber, "'", "''") & "' " & _
        " ORDER BY sMNAME asc"
        ' The pairing works as in sawSendMachinesLoad, but the lists here feed the planning view
        ' rather than the send target.
        MyPointer.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        Dim adapter As New System.Data.OleDb.OleDbDataAdapter(SQL, myDad.myOleConnection)
        Dim dt As New DataTable("Machines")
        adapter.Fill(dt)
        Me.HiddenPlanForSawList.DataSource = dt
        Me.HiddenPlanForSawList.DisplayMember = "sSYSMACHINES"

        ' Populate the drop-down list with the machine names
        If MyPointer.RecordCount > 0 Then
            MyPointer.MoveFirst()
            Do While Not MyPointer.EOF
                Me.planForSawDropDown.Properties.Items.Add(MyPointer.Fields("sMNAME").Value)
                MyPointer.MoveNext()
            Loop
        End If
        MyPointer.Close()

        ' Setting the index raises planForSawDropDown.SelectedIndexChanged, so loading the
        ' machines also loads the slot colours of the first machine.
        Me.planForSawDropDown.SelectedIndex = 0
    End Sub

    '*****************************************************
    'Machine Dropdown
    '*****************************************************
    Private Sub MachineRefreshDropdown_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles planForSawDropDown.SelectedIndexChanged
        ' The hidden list is moved first because GetDayColours reads the saw number from
        ' HiddenPlanForSawList.Text.
        Me.HiddenPlanForSawList.SelectedIndex = planForSawDropDown.SelectedIndex
        GetExtraColourSlots()
        RefreshList()
        RefreshCutList()
    End Sub

    ''' <summary>
    ''' Resets the six fixed slots to "Empty" on black with Tag 0 and percentage 0. Their checkboxes
    ''' are unticked and disabled, so a slot with no plan row can't be ticked into the colour
    ''' filter.
    ''' </summary>
    Private Sub ClearAll()
        tbmon1perc.Text = "0"
        tbmon2perc.Text = "0"
        tbmon3perc.Text = "0"
        tbmon4perc.Text = "0"
        tbmon5perc.Text = "0"
        tbmon6perc.Text = "0"

        tbmon1.Text = "Empty"
        tbmon1.Tag = 0
        tbmon1.ForeColor = System.Drawing.Color.AntiqueWhite
        tbmon1.BackColor = System.Drawing.Color.Black

        tbmon2.Text = "Empty"
        tbmon2.Tag = 0
        tbmon2.ForeColor = System.Drawing.Color.AntiqueWhite
        tbmon2.BackColor = System.Drawing.Color.Black

        tbmon3.Text = "Empty"
        tbmon3.Tag = 0
        tbmon3.ForeColor = System.Drawing.Color.AntiqueWhite
        tbmon3.BackColor = System.Drawing.Color.Black

        tbmon4.Text = "Empty"
        tbmon4.Tag = 0
        tbmon4.ForeColor = System.Drawing.Color.AntiqueWhite
        tbmon4.BackColor = System.Drawing.Color.Black

        tbmon5.Text = "Empty"
        tbmon5.Tag = 0
        tbmon5.ForeColor = System.Drawing.Color.AntiqueWhite
        tbmon5.BackColor = System.Drawing.Color.Black

        tbmon6.Text = "Empty"
        tbmon6.Tag = 0
        tbmon6.ForeColor = System.Drawing.Color.AntiqueWhite
        tbmon6.BackColor = System.Drawing.Color.Black

        cbi1.Checked = False
        cbi1.Enabled = False
        cbi2.Checked = False
        cbi2.Enabled = False
        cbi3.Checked = False
        cbi3.Enabled = False
        cbi4.Checked = False
        cbi4.Enabled = False
        cbi5.Checked = False
        cbi5.Enabled = False
        cbi6.Checked = False
        cbi6.Enabled = False
    End Sub

    ''' <summary>
    ''' Reads every s3CUTPLAN row for the saw and day in SLOTNO order and writes each row's colour,
    ''' description, PARTCAP and a ticked checkbox into the controls for that slot number. PARTCAP
    ''' values are summed into tbplantot.
    ''' </summary>
    Private Sub GetDayColours(ByVal iDay As Integer, ByVal iSaw As Long)
        ' If a load is already running, the call does nothing. The outer Catch handles errors from
        ' the loop, so execution reaches the reset of loadin at the end.
        If loadin = False Then
            loadin = True
            ClearAll()
            Dim MyTempPointer As New ADODB.Recordset
            ' The LEFT OUTER JOIN keeps plan rows whose COLOUR has no s3COLOURS match. Those rows
            ' arrive with a null cCOLOR and are shown as "Empty" on black.
            Dim mySQL As String = "SELECT s3CUTPLAN.*, s3COLOURS.* FROM s3CUTPLAN " & _
                   "LEFT OUTER JOIN s3COLOURS ON s3CUTPLAN.COLOUR = s3COLOURS.SYSID WHERE SAWNO=" & _
                   iSaw.ToString & " AND DAYOFWEEK =" & iDay.ToString & " ORDER BY SLOTNO"
            Dim myDescr As String
            Dim myCol As Color
            Dim myDay As String
            Dim i As Integer = 0
            Dim k As Integer = 0
            Try
                MyTempPointer.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                Do While Not MyTempPointer.EOF()
                    iDay = MyTempPointer.Fields("DAYOFWEEK").Value
                    i = MyTempPointer.Fields("SLOTNO").Value
                    If MyTempPointer.Fields("cCOLOR").Value Is DBNull.Value Then
                        myCol = System.Drawing.Color.Black
                        myDescr = "Empty"
                    Else
                        ' cCOLOR holds a packed ARGB integer, which FromArgb turns back into a
                        ' Color.
                        myCol = System.Drawing.Color.FromArgb(MyTempPointer.Fields("cCOLOR").Value)
                        myDescr = MyTempPointer.Fields("cDESCRIPTION").Value
                    End If
                    myDay = ""
                    ' myDay is used only to build the names of the extra slot controls. For
                    ' example, day 2 and slot 8 give "lbTue8".
                    If iDay = 1 Then myDay = "Mon"
                    If iDay = 2 Then myDay = "Tue"
                    If iDay = 3 Then myDay = "Wed"
                    If iDay = 4 Then myDay = "Thu"
                    If iDay = 5 Then myDay = "Fri"
                    If iDay = 6 Then myDay = "Sat"
                    If iDay = 7 Then myDay = "Sun"

                    Dim myLabel
                    Try
                        ' Controls.Find searches all nested controls and ignores case, so slot 3
                        ' finds tbmon3. When no control has the name, the result is an empty array
                        ' and (0) throws, and the Catch then looks in pExtraCols for the
                        ' day-specific name.
                        myLabel = Me.Controls.Find("tbMon" & i.ToString, True)(0)
                        myLabel.Text = myDescr
                        ' The Tag holds the colour SYSID as text. getColours and GetUseCBs read it
                        ' back to build the SYSID conditions.
                        myLabel.Tag = MyTempPointer.Fields("COLOUR").Value.ToString
                        myLabel.BackColor = myCol
                        brightnessCheck(myLabel)
                    Catch ex As Exception
                        myLabel = FindObj("lb" & myDay & i.ToString)
                        If myLabel IsNot Nothing Then
                            myLabel.Text = myDescr
                            myLabel.Tag = MyTempPointer.Fields("COLOUR").Value.ToString
                            myLabel.BackColor = myCol
                            brightnessCheck(myLabel)
                        End If
                    End Try
                    Dim myText
                    Try
                        ' k adds up PARTCAP only for slots whose percentage box was found, so
                        ' tbplantot shows the total of the displayed slots.
                        myText = Me.Controls.Find("tbMon" & i.ToString & "Perc", True)(0)
                        myText.Text = MyTempPointer.Fields("PARTCAP").Value.ToString
                        k += MyTempPointer.Fields("PARTCAP").Value
                    Catch ex As Exception
                        myText = FindObj("tb" & myDay & i.ToString & "Perc")
                        If myText IsNot Nothing Then
                            myText.Text = MyTempPointer.Fields("PARTCAP").Value.ToString
                            k += MyTempPointer.Fields("PARTCAP").Value
                        End If
                    End Try

                    Dim myCheck
                    Try
                        ' Every slot that has a plan row is enabled and ticked, so by default all
                        ' planned colours are part of the filter from getColours.
                        myCheck = Me.Controls.Find("cbI" & i.ToString, True)(0)
                        myCheck.Enabled = True
                        myCheck.checked = True
                    Catch ex As Exception
                        myCheck = FindObj("cb" & myDay & i.ToString)
                        If myCheck IsNot Nothing Then
                            myCheck.Enabled = True
                            myCheck.checked = True
                        End If
                    End Try


                    ' For slot numbers 7 and up, the colour id is also stored in arrACT(i) and
                    ' arrM2(i). Both arrays need more than i elements; otherwise the exception
                    ' ends the loop through the outer Catch.
                    If bExtraSlots = True Then
                        If i >= 7 Then
                            arrACT(i).COL = MyTempPointer.Fields("COLOUR").Value
                            arrM2(i).COL = MyTempPointer.Fields("COLOUR").Value
                        End If
                    End If
                    MyTempPointer.MoveNext()
                Loop
                ' An exception on any row skips the remaining rows and this line. The Catch then
                ' shows the error and the total of the rows loaded so far.
                tbplantot.Text = k.ToString
            Catch ex As Exception
                tbplantot.Text = k.ToString
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
            ' The recordset is closed only if it is open, because Open itself may have failed.
            If MyTempPointer.State <> ADODB.ObjectStateEnum.adStateClosed Then MyTempPointer.Close()
            loadin = False
        End If
    End Sub

    ''' <summary>
    ''' Looks only at the direct children of pExtraCols that are labels, text edits or check edits,
    ''' and returns the first one whose Name equals the argument, or Nothing. The return type is
    ''' Object, so callers use the result late-bound.
    ''' </summary>
    Private Function FindObj(ByVal myObjName As String)
        Dim myresult
        myresult = Nothing
        Dim panelControl As Control
        For Each panelControl In Me.pExtraCols.Controls
            If TypeOf panelControl Is DevExpress.XtraEditors.LabelControl Or TypeOf panelControl Is DevExpress.XtraEditors.TextEdit Or TypeOf panelControl Is DevExpress.XtraEditors.CheckEdit Then
                If panelControl.Name = myObjName Then
                    myresult = panelControl
                    Exit For
                End If
            End If
        Next
        Return myresult
    End Function

    ''' <summary>
    ''' For each ticked CheckEdit in pExtraCols, its Tag names a control whose own Tag is a colour
    ''' SYSID, and that SYSID is added as an OR term. mySql is only used to decide whether the first
    ''' term needs a leading " OR ". For example, with mySql "(" and ticked extras for ids 5 and 9,
    ''' the result is " (s3COLOURS.SYSID=5) OR  (s3COLOURS.SYSID=9)".
    ''' </summary>
    Private Function GetUseCBs(ByVal mySql As String) As String

        Dim myresult
        myresult = Nothing
        Dim myMidResult As String = ""

        Dim panelControl As Control
        For Each panelControl In Me.pExtraCols.Controls
            If TypeOf panelControl Is DevExpress.XtraEditors.CheckEdit Then
                Dim mycheck As DevExpress.XtraEditors.CheckEdit
                mycheck = panelControl
                If mycheck.Checked = True Then
                    If mySql & myMidResult = "(" Then
                        ' Do Noting
                    Else
                        myMidResult += " OR "
                    End If
                    myresult = FindObj(mycheck.Tag)
                    If myresult IsNot Nothing Then
                        myMidResult += " (s3COLOURS.SYSID=" & myresult.Tag.ToString & ")"
                    End If
                End If
            End If
        Next
        Return myMidResult
    End Function

    Private Sub RefreshList()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' SelectedIndex + 1 gives the DAYOFWEEK value, so index 0 maps to 1. The hidden list's
            ' text is converted to Long for iSaw. Any exception is swallowed, so the wait cursor
            ' is always reset.
            GetDayColours(cbday.SelectedIndex + 1, HiddenPlanForSawList.Text)
        Catch ex As Exception
        End Try
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cbDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbday.SelectedIndexChanged
        ' The extra slot controls are rebuilt before RefreshList so that the FindObj fallback in
        ' GetDayColours can find them.
        GetExtraColourSlots()
        RefreshList()
        RefreshCutList()
    End Sub

    ''' <summary>
    ''' Clears myY, both arrays and the pExtraCols panel, then maps the day name to 1 through 7 for
    ''' LoadExtraSlots. A day text that is not in the list passes 0.
    ''' </summary>
    Private Sub GetExtraColourSlots()
        'change the combo box to a number
        myY = 0
        arrACT = {}
        arrM2 = {}
        pExtraCols.Controls.Clear()
        Dim myi As Short = 0
        Select Case cbday.Text
            Case "Monday"
                myi = 1
            Case "Tuesday"
                myi = 2
            Case "Wednesday"
                myi = 3
            Case "Thursday"
                myi = 4
            Case "Friday"
                myi = 5
            Case "Saturday"
                myi = 6
            Case "Sunday"
                myi = 7
        End Select
        LoadExtraSlots(myi)
    End Sub

    Private Sub RefreshMatList()
        Dim m_ADODBRS As ADODB.Recordset
        ' Two combos are filled in step, cbmattype with descriptions and cbmatsys with SYSIDs, so
        ' the same index refers to the same material type.
        Dim sql As String = "SELECT * FROM s3MATERIALTYPE"
        m_ADODBRS = New ADODB.Recordset
        Me.cbmattype.Properties.Items.Clear()
        Me.cbmatsys.Properties.Items.Clear()
        Try
            ' Open recordset
            m_ADODBRS.Open(sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
            ' On an empty table, MoveFirst raises an error. The Catch swallows it, both lists stay
            ' empty and no item is selected below.
            m_ADODBRS.MoveFirst()
            Do While m_ADODBRS.EOF = False
                Me.cbmattype.Properties.Items.Add((m_ADODBRS.Fields("sDESCRIPTION").Value).ToString)
                Me.cbmatsys.Properties.Items.Add((m_ADODBRS.Fields("SYSID").Value).ToString)
                m_ADODBRS.MoveNext()
            Loop

        Catch err As Exception
        End Try
        ' Close the recordet
        m_ADODBRS.Close()
        ' Selecting index 0 raises cbMatType_SelectedIndexChanged, which moves cbmatsys to match,
        ' and that in turn calls RefreshCutList.
        If Me.cbmattype.Properties.Items.Count > 0 Then Me.cbmattype.SelectedIndex = 0
    End Sub

    Private Sub cbMatType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbmattype.SelectedIndexChanged
        Me.cbmatsys.SelectedIndex = Me.cbmattype.SelectedIndex
    End Sub

    Private Sub cbMatSys_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbmatsys.SelectedIndexChanged
        RefreshCutList()
    End Sub

    ''' <summary>
    ''' Returns WEEKSTOPULL from the iROW=1 row plus the number in cbweeks, and shows the base value
    ''' in lblDefWeeks. For example, a base of 4 and cbweeks "2" give 6. If cbweeks is not numeric,
    ''' CInt throws and only the base is returned. No row gives Nothing, which converts to 0.
    ''' </summary>
    Private Function ReturnWeeks() As Integer
        Dim intWeeks As Integer
        Dim ocmd As New OleDb.OleDbCommand
        ocmd.Connection = myDad.myOleConnection
        ocmd.CommandText = "SELECT WEEKSTOPULL FROM s3GBDBVARS WHERE iROW=1"
        intWeeks = ocmd.ExecuteScalar()
        Try
            Me.lblDefWeeks.Text = intWeeks
        Catch ex As Exception
        End Try

        Try
            intWeeks = intWeeks + CInt(Me.cbweeks.Text)
        Catch ex As Exception
        End Try

        Return intWeeks
    End Function

    ''' <summary>
    ''' For "KITCHEN", builds a bracketed OR list of colour SYSIDs from the ticked fixed slots and
    ''' then the ticked extra slots. For example, cbi1 with Tag 12 and cbi3 with Tag 7 give "(
    ''' (s3COLOURS.SYSID=12) OR  (s3COLOURS.SYSID=7))". Any other value gives "(1=1)", which applies
    ''' no colour filter.
    ''' </summary>
    Private Function getColours() As String
        Dim myResult As String = ""
        If Me.cbkbb.Text = "KITCHEN" Then
            myResult = "("
            If cbi1.Checked = True Then
                ' A string that is still "(" means no term has been added yet, so no " OR " goes
                ' before the first term.
                If myResult = "(" Then
                    ' Do Noting
                Else
                    myResult += " OR "
                End If
                myResult += " (s3COLOURS.SYSID=" & tbmon1.Tag.ToString & ")"
            End If
            If cbi2.Checked = True Then
                If myResult = "(" Then
                    ' Do Noting
                Else
                    myResult += " OR "
                End If
                myResult += " (s3COLOURS.SYSID=" & tbmon2.Tag.ToString & ")"
            End If
            If cbi3.Checked = True Then
                If myResult = "(" Then
                    ' Do Noting
                Else
                    myResult += " OR "
                End If
                myResult += " (s3COLOURS.SYSID=" & tbmon3.Tag.ToString & ")"
            End If
            If cbi4.Checked = True Then
                If myResult = "(" Then
                    ' Do Noting
                Else
                    myResult += " OR "
                End If
                myResult += " (s3COLOURS.SYSID=" & tbmon4.Tag.ToString & ")"
            End If
            If cbi5.Checked = True Then
                If myResult = "(" Then
                    ' Do Noting
                Else
                    myResult += " OR "
                End If
                myResult += " (s3COLOURS.SYSID=" & tbmon5.Tag.ToString & ")"
            End If
            If cbi6.Checked = True Then
                If myResult = "(" Then
                    ' Do Noting
                Else
                    myResult += " OR "
                End If
                myResult += " (s3COLOURS.SYSID=" & tbmon6.Tag.ToString & ")"
            End If

            Dim OtherSQL As String = ""
            Try
                ' The string built so far is passed so that GetUseCBs knows whether its first term
                ' needs an " OR ". If it fails, the extra slot terms are left out.
                OtherSQL = GetUseCBs(myResult)
            Catch ex As Exception
                OtherSQL = ""
            End Try
            If OtherSQL = "" Then
                ' Nothing
            Else
                myResult += OtherSQL
            End If

            ' When nothing is ticked, "1=0" makes the condition match no rows instead of leaving
            ' empty brackets.
            If myResult = "(" Then myResult += "1=0"
            myResult += ")"
        Else
            myResult = "(1=1)"
        End If

        Return myResult
    End Function

    ''' <summary>
    ''' The SYSID text from cbmatsys goes into the condition without quotes, so it is compared as a
    ''' number.
    ''' </summary>
    Private Function getMaterialType() As String
        Dim myMType As String = Me.cbmatsys.Text
        Return "((s3MATERIALTYPE.SYSID)=" & myMType & ")"
    End Function

    Private Function getKBBType() As String
        Return Me.cbkbb2.Text
    End Function

End Class
