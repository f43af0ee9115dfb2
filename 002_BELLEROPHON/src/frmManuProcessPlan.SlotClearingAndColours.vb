' Resets, finds and wires up the slot editors nested in panels under xscMain, sizes the seven day
' panels to the checked days, and loads machine groups, machines and colour ranks from the
' database. FindObj, ClearSlots, ClearDaySlots and AddTextColourHandlers walk the same panel
' nesting and branch on each editor's Tag: "1" marks a colour slot, "2" a percentage field, and a
' blank Tag a plain count. popGroupMenu fills GlobGroupNumber and the hidden group lists, and
' batchRefreshMachinesLoad and Checkcount read those for their queries, so popGroupMenu must run
' first. State passes through form-level fields such as bErr, bGroups1, cnt and the Glob group
' values.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports ADODB

Partial Public Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Declarations "

#End Region

#Region " Methods & Functions "


    ''' <summary>
    ''' Searches three levels below xscMain for a control named myObjName and returns Nothing when
    ''' none matches. A third-level PanelControl is never matched itself; its children are compared
    ''' instead. Exit For leaves only the innermost loop, so the search goes on and the last match
    ''' found is returned.
    ''' </summary>
    Private Function FindObj(ByVal myObjName As String) As Object
        Dim c As Control, d As Control, t As Control, f As Control
        Dim myObj As Object = Nothing

        ' Only PanelControl and XtraScrollableControl children are descended into; any other
        ' direct child of xscMain is skipped.
        For Each c In xscMain.Controls
            If TypeOf c Is PanelControl Or TypeOf c Is XtraScrollableControl Then
                For Each d In c.Controls
                    If TypeOf d Is PanelControl Or TypeOf d Is XtraScrollableControl Then
                        For Each t In d.Controls
                            If TypeOf t Is PanelControl Then
                                For Each f In t.Controls
                                    If f.Name = myObjName Then
                                        myObj = f
                                        Exit For
                                    End If
                                Next
                            Else
                                If t.Name = myObjName Then
                                    myObj = t
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next

        FindObj = myObj
    End Function
    ''' <summary>
    ''' Resets every slot at the same depth FindObj searches. Tag "1" slots show "Empty" in
    ''' txtgroupcap's colours, blank-Tag and "2" fields show "0", and "2" fields are also disabled.
    ''' Any other Tag is left as it is. An unset Tag compares equal to "" under Visual Basic's
    ''' string comparison, so untagged editors are zeroed too.
    ''' </summary>
    Private Sub ClearSlots()
        Dim c As Control, d As Control, t As Control, f As Control
        For Each c In xscMain.Controls
            If TypeOf c Is PanelControl Or TypeOf c Is XtraScrollableControl Then
                For Each d In c.Controls
                    If TypeOf d Is PanelControl Or TypeOf d Is XtraScrollableControl Then
                        For Each t In d.Controls
                            ' Inside a third-level panel every child is reset whatever its type,
                            ' but at the third level itself only TextEdit controls are.
                            If TypeOf t Is PanelControl Then
                                For Each f In t.Controls
                                    If f.Tag <> "1" Then
                                        If f.Tag = "" Or f.Tag = "2" Then f.Text = "0"
                                        If f.Tag = "2" Then f.Enabled = False
                                    Else
                                        ' Colour slots take txtgroupcap's colours, so a cleared
                                        ' slot looks the same as the capacity box.
                                        f.Text = "Empty"
                                        f.BackColor = txtgroupcap.BackColor
                                        f.ForeColor = txtgroupcap.ForeColor
                                    End If
                                Next
                            ElseIf TypeOf t Is TextEdit Then
                                If t.Tag <> "1" Then
                                    If t.Tag = "" Or t.Tag = "2" Then t.Text = "0"
                                    If t.Tag = "2" Then t.Enabled = False
                                Else
                                    t.Text = "Empty"
                                    t.BackColor = txtgroupcap.BackColor
                                    t.ForeColor = txtgroupcap.ForeColor
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Applies the ClearSlots rules to one day only, one level shallower because the walk starts at
    ''' the day panel rather than xscMain. Inside nested panels only TextEdit children are reset
    ''' here. iDay must be 1 (Monday) to 7 (Sunday); any other value leaves panG as Nothing, and the
    ''' loop below then fails.
    ''' </summary>
    Private Sub ClearDaySlots(ByVal iDay As Short)
        Dim c As Control, d As Control, t As Control
        Dim panG As PanelControl = Nothing
        Select Case iDay
            Case 1
                panG = pMon
            Case 2
                panG = pTue
            Case 3
                panG = pWed
            Case 4
                panG = pThu
            Case 5
                panG = pFri
            Case 6
                panG = pSat
            Case 7
                panG = pSun
        End Select
        For Each c In panG.Controls
            If TypeOf c Is PanelControl Or TypeOf c Is XtraScrollableControl Then
                For Each d In c.Controls
                    If TypeOf d Is PanelControl Then
                        For Each t In d.Controls
                            If TypeOf t Is TextEdit Then
                                If t.Tag <> "1" Then
                                    If t.Tag = "" Or t.Tag = "2" Then t.Text = "0"
                                    If t.Tag = "2" Then t.Enabled = False
                                Else
                                    t.Text = "Empty"
                                    t.BackColor = txtgroupcap.BackColor
                                    t.ForeColor = txtgroupcap.ForeColor
                                End If
                            End If
                        Next
                    ElseIf TypeOf d Is TextEdit Then
                        If d.Tag <> "1" Then
                            If d.Tag = "" Or d.Tag = "2" Then d.Text = "0"
                            If d.Tag = "2" Then d.Enabled = False
                        Else
                            d.Text = "Empty"
                            d.BackColor = txtgroupcap.BackColor
                            d.ForeColor = txtgroupcap.ForeColor
                        End If
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Wires Tag "1" editors for drag and drop, mouse handling and the cmBlank menu, and Tag "2"
    ''' editors for key filtering. Only TextEdit controls at the third level are reached, not ones
    ''' inside a further panel. Each call adds another copy of every handler, so calling it twice
    ''' makes each event run its handler twice.
    ''' </summary>
    Private Sub AddTextColourHandlers()
        Dim c As Control, d As Control, t As Control
        For Each c In xscMain.Controls
            If TypeOf c Is PanelControl Or TypeOf c Is XtraScrollableControl Then
                For Each d In c.Controls
                    If TypeOf d Is PanelControl Or TypeOf d Is XtraScrollableControl Then
                        For Each t In d.Controls
                            If TypeOf t Is TextEdit Then
                                If t.Tag = "1" Then
                                    ' Without AllowDrop the DragEnter and DragDrop events added
                                    ' below never fire.
                                    t.AllowDrop = True
                                    AddHandler t.DragEnter, AddressOf TxtCol_DragEnter
                                    AddHandler t.DragDrop, AddressOf TxtCol_DragDrop
                                    AddHandler t.DragLeave, AddressOf TxtCol_DragLeave
                                    AddHandler t.MouseUp, AddressOf TxtCol_MouseUp
                                    AddHandler t.MouseDown, AddressOf TxtCol_MouseDown

                                    t.ContextMenuStrip = cmBlank
                                End If
                                If t.Tag = "2" Then
                                    AddHandler t.KeyPress, AddressOf TxtPerc_KeyPress
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' Picks black or white text for the control's background using perceived brightness, (R*299 +
    ''' G*587 + B*114) / 1000. The parameter is late-bound, so any object with BackColor and
    ''' ForeColor colour properties works.
    ''' </summary>
    Private Sub brightnessCheck(ByVal lblObject As Object)
        ' Setting white first makes foreCol always 255, so black is chosen whenever backCol is
        ' above 130. For a (200,200,200) background backCol is 200 and the difference is 55,
        ' giving black. For (0,0,128) backCol is 15 and the difference is 240, giving white.
        lblObject.ForeColor = System.Drawing.Color.White
        Dim backR As Short, backGreen As Short, backB As Short
        Dim foreR As Short, foreGreen As Short, foreB As Short
        Dim backCol As Int64, foreCol As Int64
        Dim diffCol As Int64 = 0

        backR = (lblObject.backcolor.R.ToString)
        backGreen = (lblObject.backcolor.G.ToString)
        backB = (lblObject.backcolor.B.ToString)

        foreR = (lblObject.forecolor.R.ToString)
        foreGreen = (lblObject.forecolor.G.ToString)
        foreB = (lblObject.forecolor.B.ToString)

        backCol = Math.Round(((backR * 299) + (backGreen * 587) + backB * 114) / 1000)
        foreCol = Math.Round(((foreR * 299) + (foreGreen * 587) + foreB * 114) / 1000)

        ' if the difference between the values is less than 125 the line color will probably produce visually objectionable results,
        ' so force it to black

        diffCol = foreCol - backCol
        If diffCol < 125 Then
            lblObject.ForeColor = System.Drawing.Color.Black
        Else
            lblObject.ForeColor = System.Drawing.Color.White
        End If

    End Sub
    ''' <summary>
    ''' Shows one panel per checked day, items 0 to 6 being Monday to Sunday, and splits xscMain's
    ''' height evenly among them. With 3 days checked and a height of 700, each panel gets 700 / 3 =
    ''' 233.33, which becomes 233. Forcing iX to 1 when nothing is checked avoids dividing by zero.
    ''' </summary>
    Private Sub ResizeDayPanels()
        Dim iX As Short = clbDays.CheckedItems.Count
        If iX = 0 Then iX = 1
        ' CheckState converts to Boolean as nonzero, so an Indeterminate item also shows its
        ' panel.
        pMon.Visible = clbDays.Items(0).CheckState
        pTue.Visible = clbDays.Items(1).CheckState
        pWed.Visible = clbDays.Items(2).CheckState
        pThu.Visible = clbDays.Items(3).CheckState
        pFri.Visible = clbDays.Items(4).CheckState
        pSat.Visible = clbDays.Items(5).CheckState
        pSun.Visible = clbDays.Items(6).CheckState

        ' Hidden panels are resized as well, so they are already the right height when checked.
        pMon.Height = (xscMain.Height / (iX))
        pTue.Height = (xscMain.Height / (iX))
        pWed.Height = (xscMain.Height / (iX))
        pThu.Height = (xscMain.Height / (iX))
        pFri.Height = (xscMain.Height / (iX))
        pSat.Height = (xscMain.Height / (iX))
        pSun.Height = (xscMain.Height / (iX))
    End Sub
    ''' <summary>
    ''' Reads the machine groups twice with the same query and order. The ADODB recordset fills
    ''' groupcombo, and the OleDb DataTable backs the hidden ID and default-flag lists, so row i in
    ''' each matches item i in the combo. It then picks the group flagged as default, stores its
    ''' name and ID in GlobGroupName and GlobGroupNumber, and shows that group's capacity in
    ''' txtgroupcap.
    ''' </summary>
    Public Sub popGroupMenu()
        groupcombo.Properties.Items.Clear()
        CType(groupcombo.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = TextEditStyles.HideTextEditor
        Dim myRecordSet As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim SQLmyOleDA As System.Data.OleDb.OleDbDataAdapter
        Dim dtDataTable As DataTable

        sSQL = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP"
        sSQL &= "  FROM agMACHINEGROUPS   ORDER BY sGROUPNAME DESC "
        myRecordSet.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        SQLmyOleDA = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        dtDataTable = New DataTable("Groups")
        SQLmyOleDA.Fill(dtDataTable)

        'set up the "hidden" Tag fields
        hiddengroupidlist.DataSource = dtDataTable
        hiddengroupidlist.DisplayMember = "sSYSMACHINEGROUPS"

        hiddengroupdefault.DataSource = dtDataTable
        hiddengroupdefault.DisplayMember = "sDEFAULTGROUP"
        If myRecordSet.RecordCount > 0 Then
            myRecordSet.MoveFirst()
            Do While Not myRecordSet.EOF
                ' "Machine Group" is the alias given to sGROUPNAME in the query.
                groupcombo.Properties.Items.Add(myRecordSet.Fields("Machine Group").Value)
                myRecordSet.MoveNext()
            Loop
        Else
            ' bErr is only set here, never cleared, so the check below also sees a True left from
            ' earlier.
            bErr = True
        End If
        myRecordSet.Close()
        If Not (bErr) Then
            Dim y As Short
            ' Selects each item in turn and reads hiddengroupdefault after each selection. This
            ' finds the default only if that list's text follows groupcombo's position. If no row
            ' reads "True", the combo ends on the last item and both Glob values keep what they
            ' held before.
            For y = 0 To groupcombo.Properties.Items.Count - 1
                groupcombo.SelectedIndex = y
                If hiddengroupdefault.Text = "True" Then
                    GlobGroupName = groupcombo.Text
                    GlobGroupNumber = hiddengroupidlist.Text
                    Exit For
                End If
            Next
            bGroups1 = True
            groupcombo.Text = GlobGroupName

            Dim GetCap As New OleDb.OleDbCommand
            Dim sCapSQL As String = "select sCAPACITYTOTAL from agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?"
            GetCap.Connection = myDad.myOleConnection
            GetCap.CommandText = sCapSQL
            GetCap.Parameters.AddWithValue("?", GlobGroupNumber.ToString)
            Dim CapCheck As Integer
            Try
                ' An empty result converts to 0 and shows "0". A DBNull capacity fails the
                ' conversion and clears txtgroupcap; a failed query also tells the user.
                CapCheck = GetCap.ExecuteScalar
                txtgroupcap.Text = CapCheck.ToString
            Catch ex As InvalidCastException
                txtgroupcap.Text = ""
            Catch ex As Exception
                txtgroupcap.Text = ""
                s3GBCode.cMsgBoxOK("Ok", "The capacity of the selected machine group could not be read: " & ex.Message, "Information", False, False)
            End Try
        Else
            s3GBCode.cMsgBoxOK("Ok", "Please setup machine groups first in machine management before using this screen.", "Information", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Loads the machines of the group in hiddengroupidlist.Text, sorted by name. Machine names go
    ''' into cutCapPlanDropDown, and machine IDs and capacities go into the hidden lists, in the
    ''' same order. With no machines the grid is cleared and disabled. Checkcount then uses
    ''' GlobGroupNumber, which can differ from hiddengroupidlist.Text if the selection moved without
    ''' updating it.
    ''' </summary>
    Public Sub batchRefreshMachinesLoad()
        cutCapPlanDropDown.Properties.Items.Clear()
        CType(cutCapPlanDropDown.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = TextEditStyles.HideTextEditor
        Dim myRecordSet As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim sSQLmyOleDA As OleDb.OleDbDataAdapter
        Dim sdtDataTable As DataTable

        'get all the machines in the group
        sSQL = "SELECT sSYSMACHINES, sMNAME, sCAPACITY FROM agMACHINES where sGROUPID = ?  ORDER BY sMNAME asc"
        Dim machineCmd As New ADODB.Command
        machineCmd.ActiveConnection = myDad.myConnection
        machineCmd.CommandText = sSQL
        ' The group ID is passed as a wide-string input parameter of up to 255 characters.
        machineCmd.Parameters.Append(machineCmd.CreateParameter("sGROUPID", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, hiddengroupidlist.Text))
        myRecordSet.Open(machineCmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        sSQLmyOleDA = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        sSQLmyOleDA.SelectCommand.Parameters.AddWithValue("?", hiddengroupidlist.Text)
        sdtDataTable = New DataTable("Machines")
        sSQLmyOleDA.Fill(sdtDataTable)

        hiddenCutCapPlanList.DataSource = sdtDataTable
        hiddenCutCapPlanList.DisplayMember = "sSYSMACHINES"

        hiddenCheckList.DataSource = sdtDataTable
        hiddenCheckList.DisplayMember = "sCAPACITY"


        If myRecordSet.RecordCount > 0 Then
            xscMain.Enabled = True
            myRecordSet.MoveFirst()
            Do While Not myRecordSet.EOF
                cutCapPlanDropDown.Properties.Items.Add(myRecordSet.Fields("sMNAME").Value)
                myRecordSet.MoveNext()
            Loop
        Else
            ClearSlots() 'no machines, blank the grid
            xscMain.Enabled = False
        End If
        myRecordSet.Close()
        Checkcount()
        cutCapPlanDropDown.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Stores in cnt, as a string, the number of machines in GlobGroupNumber's group whose
    ''' sCAPACITY is 1. COUNT always returns one row, so cnt is "0" when none match.
    ''' </summary>
    Public Sub Checkcount()
        Dim sSQL As String = "SELECT COUNT (sSYSMACHINES) FROM agMACHINES  where sCAPACITY = 1 and sGROUPID = ?"
        Dim Count1 As New OleDb.OleDbCommand

        Count1.CommandText = sSQL
        Count1.Connection = myDad.myOleConnection
        Count1.Parameters.AddWithValue("?", GlobGroupNumber.ToString)
        cnt = Count1.ExecuteScalar.ToString

    End Sub
    ''' <summary>
    ''' Loads colour ranks from s3SPRANKCOLORS into gcColRank, shows only the colour name and rank
    ''' columns, and rescales each RANK to its percentage of the total. Ranks 1 and 3 have a sum of
    ''' 4 and become 25 and 75.
    ''' </summary>
    Private Sub RankColors()


        Dim sSQL As String = "s3SPRANKCOLORS"
        Dim myOleDA As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        Dim dt As New DataTable("ColRank")

        ' Fill the data table.
        myOleDA.Fill(dt)
        gcColRank.DataSource = dt
        Dim sum As Integer = 0
        Dim x As Integer = 0

        ' Grid column Names carry the "col" prefix, while row values are read by field name
        ' ("RANK") below.
        For x = 0 To gvColRank.Columns.Count - 1
            If gvColRank.Columns(x).Name <> "colRANK" And gvColRank.Columns(x).Name <> "colcNAME" Then gvColRank.Columns(x).Visible = False
            If gvColRank.Columns(x).Name = "colcNAME" Then
                gvColRank.Columns(x).Caption = "Colour"
                gvColRank.Columns(x).Width = 115
            End If

            If gvColRank.Columns(x).Name = "colRANK" Then
                gvColRank.Columns(x).Caption = "Rank"
            End If
        Next

        ' Both loops must finish the sum before any value is rewritten, because each percentage
        ' divides by the original total.
        For x = 0 To gvColRank.RowCount - 1
            sum += gvColRank.GetRowCellValue(x, "RANK")
        Next

        Dim miss As Double = 0
        For x = 0 To gvColRank.RowCount - 1
            ' The `/` operator works in Double, so a sum of zero gives Infinity instead of raising
            ' an error.
            miss = (100 / sum) * gvColRank.GetRowCellValue(x, "RANK")
            gvColRank.SetRowCellValue(x, "RANK", miss)
        Next
    End Sub

#End Region

End Class
