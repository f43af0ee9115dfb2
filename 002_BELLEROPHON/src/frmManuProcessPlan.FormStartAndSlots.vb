' Sets up the process-plan form at start-up and fills its weekday slot boxes from the cut-plan
' tables. FormStart hides the lower split panel, sizes the day panels, ticks the weekend days, and
' builds the group menu. Then, unless bErr is set, it loads the data and wires the colour grids
' for drag, and only then shows the panel again. If bErr is set, it disposes the selected tab page
' of mymum instead. On load every nested control gets a hover handler that opens help, and on
' disposal mymum's flag is cleared and the user-screen record is removed.
#Region "Imports"

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.LookAndFeel


#End Region

Partial Public Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm


#Region "On Form Start"

    ''' <summary>
    ''' Uses the sender's Text as the help caption. It falls back to "Help" when the late-bound Text
    ''' read throws or the text is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim myText As String

        Try
            myText = sender.text
        Catch ex As Exception
            myText = "Help"
        End Try

        If myText = "" Then
            myText = "Help"
        End If

        Call s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myText, Nothing)
    End Sub


    ''' <summary>
    ''' Recurses depth-first, so controls at any nesting depth get the hover handler, containers
    ''' included. Running it a second time would attach a second handler to every control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control
        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then
                Call ItterateControls(myCont)
            End If
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub


    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call ItterateControls(Me)
    End Sub


    ''' <summary>
    ''' Each step has its own Try, so a failure clearing the flag does not skip removing the
    ''' user-screen record.
    ''' </summary>
    Private Sub frmManuProcessPlan_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bProcessPlan = False
        Catch ex As Exception

        End Try

        Try
            Call s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub


    Public Sub FormStart()
        Dim i As Int16

        SplitContainerControl1.Panel2.Visible = False
        ResizeDayPanels()
        Call ShowWeekendsOrNot()
        popGroupMenu()

        If bErr = False Then
            i = 0
            i = 1
            ' Runs days 1 to 7, the same Monday=1 to Sunday=7 numbering that LoadSlots uses for
            ' DAYOFWEEK.
            While i <= 7
                LoadExtraSlots(i)
                i = i + 1
            End While

            batchRefreshMachinesLoad()
            ' The hidden text must hold a number; Convert.ToInt64 throws out of FormStart
            ' otherwise, since nothing here catches it.
            LoadSlots(Convert.ToInt64(hiddenCutCapPlanList.Text))
            Call LoadWeeksToPull()
            Call CalcParts()
            Call RankColors()
            SetUpGrid(gcColRank)
            SetUpGrid(gcColours)
            SetUpDragTextBox()
            AddTextColourHandlers()

            Call PopColours()

            ' The panel is revealed only on this path, so on the error path it stays hidden.
            SplitContainerControl1.Panel2.Visible = True

        Else
            mymum.xtcMain.SelectedTabPage.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Checks every saw's rows, not just the current one. A non-zero SYSID means at least one
    ''' Saturday (6) or Sunday (7) row exists. The checklist item index is DAYOFWEEK minus 1. The
    ''' flags are only ever set here, never cleared.
    ''' </summary>
    Private Sub ShowWeekendsOrNot()
        'sets up Checklists 1st time form is loaded
        Dim SQL As String = ""
        Dim oCmd As New OleDb.OleDbCommand
        oCmd.Connection = myDad.myOleConnection

        'Shows weekends at start?
        SQL = "SELECT TOP 1 SYSID FROM s3CUTPLAN WHERE DAYOFWEEK=6"
        oCmd.CommandText = SQL
        If s3GBCode.FixNullInt(oCmd.ExecuteScalar) <> 0 Then
            bShowSat = True
            clbDays.Items(5).CheckState = CheckState.Checked
        End If
        SQL = "SELECT TOP 1 SYSID FROM s3CUTPLAN WHERE DAYOFWEEK=7"
        oCmd.CommandText = SQL
        If s3GBCode.FixNullInt(oCmd.ExecuteScalar) <> 0 Then
            bShowSun = True
            clbDays.Items(6).CheckState = CheckState.Checked
        End If

    End Sub

    Private Sub SetUpDragTextBox()
        'Sets up our drag-drop textbox
        myDragTextBox.Width = tbMon1.Width
        myDragTextBox.Visible = False
        myDragTextBox.Properties.Appearance.TextOptions.HAlignment = HorzAlignment.Center
    End Sub

    Private Sub SetUpGrid(ByVal grid As GridControl)
        Dim view As GridView

        grid.AllowDrop = True

        ' The grid's MainView must be a GridView; otherwise view is Nothing and the next line
        ' throws.
        view = TryCast(grid.MainView, GridView)

        ' Read-only, so a mouse-down goes to the drag handlers instead of opening an editor.
        view.OptionsBehavior.Editable = False

        AddHandler view.MouseMove, AddressOf view_MouseMove
        AddHandler view.MouseDown, AddressOf view_MouseDown
    End Sub

    Private Sub LoadSlots(ByVal iSaw As Int64, Optional ByVal myFilterDay As Int16 = 0)
        'Loads records from database & displays them in their respective slots on screen
        Dim iDay As Integer
        Dim iSlot As Integer
        Dim myColour As System.Drawing.Color
        Dim myName As String
        Dim myFilter As String
        Dim s As String
        Dim rs As ADODB.Recordset
        Dim sDayName As String
        Dim tb As TextEdit

        ' A day of 0 clears and reloads the whole week; 1 to 7 clears and reloads only that day.
        ' For example, iSaw=3 and day 2 clear Tuesday and query "WHERE SAWNO=3 AND DAYOFWEEK=2".
        If myFilterDay = 0 Then
            Call ClearSlots()
        Else
            Call ClearDaySlots(myFilterDay)
        End If

        rs = New ADODB.Recordset

        myName = ""
        myFilter = ""

        If myFilterDay <> 0 Then myFilter = " AND DAYOFWEEK=" & myFilterDay.ToString

        s = "SELECT s3CUTPLAN.*, s3COLOURS.* FROM s3CUTPLAN LEFT OUTER JOIN s3COLOURS ON s3CUTPLAN.COLOUR = s3COLOURS.SYSID " & _
            "WHERE SAWNO=" & iSaw.ToString & myFilter & " ORDER BY s3CUTPLAN.DAYOFWEEK"

        Try
            rs.Open(s, myDad.myConnection)

            Do While Not rs.EOF
                iDay = rs.Fields("DAYOFWEEK").Value
                iSlot = rs.Fields("SLOTNO").Value

                ' Because of the outer join, a slot with no matching colour comes back with null
                ' colour fields and is shown black as "Empty".
                If rs.Fields("cCOLOR").Value Is DBNull.Value Then
                    myColour = Color.Black
                    myName = "Empty"
                Else
                    myColour = Color.FromArgb(rs.Fields("cCOLOR").Value)
                    myName = rs.Fields("cDESCRIPTION").Value
                End If

                sDayName = ""

                ' Builds the control names from day and slot. For example, DAYOFWEEK 3 and SLOTNO
                ' 2 give tbWed2, tbWed2Cap and tbWed2Perc.
                If iDay = 1 Then
                    sDayName = "Mon"
                End If
                If iDay = 2 Then
                    sDayName = "Tue"
                End If
                If iDay = 3 Then
                    sDayName = "Wed"
                End If
                If iDay = 4 Then
                    sDayName = "Thu"
                End If
                If iDay = 5 Then
                    sDayName = "Fri"
                End If
                If iDay = 6 Then
                    sDayName = "Sat"
                End If
                If iDay = 7 Then
                    sDayName = "Sun"
                End If

                tb = FindObj("tb" & sDayName & iSlot.ToString)
                ' Rows whose slot has no matching box on screen are skipped without error.
                If tb IsNot Nothing Then
                    tb.Text = myName
                    tb.BackColor = myColour
                    brightnessCheck(tb)
                End If

                tb = FindObj("tb" & sDayName & iSlot.ToString & "Cap")
                If tb IsNot Nothing Then tb.Text = rs.Fields("PARTCAP").Value.ToString

                tb = FindObj("tb" & sDayName & iSlot.ToString & "Perc")
                If tb IsNot Nothing Then
                    tb.Text = rs.Fields("PARTCAPPERC").Value.ToString
                    ' Only slots that have a record get an enabled percentage box.
                    tb.Enabled = True
                End If

                rs.MoveNext()
            Loop

        Catch ex As Exception

        Finally
            ' Any error inside the loop is swallowed, which can leave the slots partly filled. The
            ' recordset is still closed here if it was opened.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        End Try

    End Sub



#End Region


End Class
