' Builds a staff overview: a top nav bar holding one frmHROverBrad, and beneath it panelMain
' holding one panel for each division in s3STAFFDIVISIONS, each with a division bar and one bar
' per department found for that division in s3STAFF. Each bar has a single collapsed group whose
' container stays empty until the group is first expanded. At that point a frmHROverBrad filtered
' to that division or department is created inside it. The shared expand and collapse handlers
' choose a branch from the first three letters of the sender's name and resize the bar and its
' panel. They then call ResizeMainPanel, which sizes panelMain from whatever is still expanded.
' myBradSize is measured in Load before PopGroups runs, and every size here is built from it.
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraNavBar.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms.Form
Imports ADODB
Imports System.Drawing
Imports BELLEROPHON.mod3DVARIABLES
Public Class frmHROver
    Public myDad As frmBellerophon
    Dim mySQLString As String
    ''' <summary>
    ''' Loop counters shared by PopGroups, both group handlers and ResizeMainPanel, so none of these
    ''' may call another from inside its own loop over them.
    ''' </summary>
    Dim iAloop As Integer
    Dim iBloop As Integer
    ''' <summary>
    ''' Set when a division or department group is expanded. ResizeMainPanel clears both and
    ''' recomputes them from the bars' actual state, adding one Brad height plus 30 to panelMain for
    ''' each that is set.
    ''' </summary>
    Dim blnDiv As Boolean
    Dim blnDept As Boolean
    ''' <summary>
    ''' Size of one frmHROverBrad, used to size group containers before any Brad is placed in them.
    ''' </summary>
    Dim myBradSize As Size
    Dim myExec As OleDb.OleDbCommand
    Dim myExecString As String
    ''' <summary>
    ''' Number of divisions read in PopGroups; the collapse handler divides scrollOver's width by it
    ''' to restore a division bar's width.
    ''' </summary>
    Dim myDivCount As Integer
    Private Sub frmHROver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starts at zero because PopGroups adds each division panel's width to it.
        panelMain.Width = 0

        Dim myBrad As New frmHROverBrad
        myBradSize = myBrad.Size

        PopGroups()

        ' The instance used for measuring becomes the unfiltered view inside navMain; TopLevel
        ' False lets a form be hosted in a container.
        myBrad.TopLevel = False
        myBrad.myDad = myDad
        myBrad.Visible = True
        myBrad.Dock = DockStyle.Fill
        navMain.Height = myBrad.Height + 30
        navgroupMain.GroupClientHeight = myBrad.Height
        navMainContainer.Controls.Add(myBrad)
        ' panelMain sits directly below navMain, so it moves whenever navMain's height changes.
        panelMain.Location = New Point(0, navMain.Height)

    End Sub
    Private Sub PopGroups()
        Dim myRS As Recordset
        Dim myRS2 As Recordset
        Dim myControlContainer As NavBarGroupControlContainer
        Dim myDeptSQLString As String
        Dim navDiv As NavBarGroup
        Dim navMainBar1 As NavBarControl
        Dim navSubPanel1 As PanelControl
        Dim navDivSubMoreContainer As NavBarGroupControlContainer
        Dim navDivSubMore As NavBarGroup
        Dim navMainBar2 As NavBarControl
        Try
            mySQLString = "SELECT DIVISION FROM s3STAFFDIVISIONS ORDER BY DIVISION"
            myRS = New Recordset
            myRS2 = New Recordset
            ' A keyset cursor is opened so RecordCount gives the real row count, which drives the
            ' loop and the width split.
            myRS.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            myDivCount = myRS.RecordCount
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                For iAloop = 0 To myRS.RecordCount - 1
                    '-------------------------------
                    navMainBar1 = New NavBarControl
                    ' The div prefix is what the handlers test to recognise a division bar.
                    navMainBar1.Name = "div" & myRS.Fields("DIVISION").Value.ToString()
                    navMainBar1.Dock = DockStyle.Top

                    navSubPanel1 = New PanelControl
                    navSubPanel1.BorderStyle = BorderStyles.NoBorder
                    navSubPanel1.Dock = DockStyle.Left

                    navDivSubMoreContainer = New NavBarGroupControlContainer
                    navDivSubMoreContainer.Size = myBradSize

                    navDivSubMore = New NavBarGroup()
                    navDivSubMore.Expanded = False
                    navDivSubMore.GroupStyle = NavBarGroupStyle.ControlContainer
                    navMainBar1.Groups.Add(navDivSubMore)
                    navDivSubMore.Caption = CType(myRS.Fields("DIVISION").Value, String)
                    navDivSubMore.ControlContainer = navDivSubMoreContainer
                    ' A client height of 0 shows only the group header until the expand handler
                    ' sizes it.
                    navDivSubMore.GroupClientHeight = 0

                    navMainBar1.Height = 30
                    ' Division bars share scrollOver's width equally; with 1000 pixels and 3
                    ' divisions each gets 333.
                    navMainBar1.Width = scrollOver.Width / myRS.RecordCount
                    ' If the division has no departments, the panel stays zero wide and adds
                    ' nothing to panelMain's width.
                    navSubPanel1.Width = 0
                    navSubPanel1.Controls.Add(navMainBar1)
                    ' BringToFront moves a control to index 0, so once the department bars are
                    ' brought forward the same way, the division bar ends up last in the panel's
                    ' Controls.
                    navMainBar1.BringToFront()

                    AddHandler navMainBar1.GroupCollapsed, AddressOf NavBarGroupCollapsed
                    AddHandler navMainBar1.GroupExpanded, AddressOf NavBarGroupExpanded
                    '----------------------------------
                    myDeptSQLString = "SELECT DISTINCT " & _
                                " s3STAFFDEPARTMENTS.DEPARTMENT, " & _
                                " s3STAFF.DIVISION FROM s3STAFF INNER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE DIVISION='" & Replace(myRS.Fields("DIVISION").Value.ToString(), "'", "''") & "' ORDER BY s3STAFF.DIVISION"
                    ' Single quotes in the division name are doubled before it goes into the query
                    ' text, which returns each department once. myRS2 is reused for every
                    ' division, so it is closed after each pass.
                    myRS2.Open(myDeptSQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                    If myRS2.RecordCount > 0 Then
                        myRS2.MoveFirst()
                        For iBloop = 0 To myRS2.RecordCount - 1
                            '--------------------
                            navMainBar2 = New NavBarControl
                            navMainBar2.Dock = DockStyle.Left
                            ' The first three letters of dept give dep, which selects the
                            ' department branch in the handlers. Appending the division gives the
                            ' same department different names under different divisions.
                            navMainBar2.Name = "dept" & myRS2.Fields("DEPARTMENT").Value.ToString() & myRS.Fields("DIVISION").Value.ToString()

                            navDivSubMoreContainer = New NavBarGroupControlContainer
                            navDivSubMoreContainer.Size = myBradSize

                            navDivSubMore = New NavBarGroup()
                            navDivSubMore.Expanded = False
                            navDivSubMore.GroupStyle = NavBarGroupStyle.ControlContainer
                            navMainBar2.Groups.Add(navDivSubMore)
                            navDivSubMore.Caption = CType(myRS2.Fields("DEPARTMENT").Value, String)
                            navDivSubMore.ControlContainer = navDivSubMoreContainer
                            navDivSubMore.GroupClientHeight = 0

                            ' Every department bar ends up 100 pixels wide: the panel is 100 times
                            ' the department count, and each bar takes an equal share of it.
                            navSubPanel1.Width = 100 * myRS2.RecordCount
                            navSubPanel1.Height = 30
                            navMainBar2.Height = 30
                            navMainBar2.Width = navSubPanel1.Width / myRS2.RecordCount
                            navSubPanel1.Controls.Add(navMainBar2)
                            navMainBar2.BringToFront()

                            AddHandler navMainBar2.GroupCollapsed, AddressOf NavBarGroupCollapsed
                            AddHandler navMainBar2.GroupExpanded, AddressOf NavBarGroupExpanded
                            myRS2.MoveNext()
                        Next

                    End If
                    myRS2.Close()
                    '---------------------------------------------
                    panelMain.Width += navSubPanel1.Width
                    ' panelMain is widened by the panel's width before the panel is added.
                    panelMain.Controls.Add(navSubPanel1)
                    navSubPanel1.BringToFront()
                    myRS.MoveNext()
                Next
            End If
            myRS.Close()
            ResizeMainPanel()

        Catch ex As Exception
            ' On any failure, both recordsets are closed if still open and loading stops with a
            ' message. Panels already added remain in place.
            If myRS2 IsNot Nothing AndAlso myRS2.State <> ObjectStateEnum.adStateClosed Then myRS2.Close()
            If myRS IsNot Nothing AndAlso myRS.State <> ObjectStateEnum.adStateClosed Then myRS.Close()
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Populating The Staff Groups", "Error", False, False)
            Exit Sub
        End Try
    End Sub
    Private Sub NavBarGroupCollapsed(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarGroupEventArgs) Handles navMain.GroupCollapsed
        Dim navBarTalk As NavBarControl = CType(sender, NavBarControl)
        Dim navPnlTalk As PanelControl
        Dim pnlRef As Integer
        Dim myStr As String
        Dim nspControl As NavBarControl
        Dim myExpanded As Boolean
        ' Mid takes the first three characters, so names starting dept match dep. Any other
        ' sender, such as navMain, falls to the last branch.
        myStr = Mid(navBarTalk.Name, 1, 3)
        If myStr = "div" Then
            navPnlTalk = CType(navBarTalk.Parent, PanelControl)
            navBarTalk.Width = scrollOver.Width / myDivCount
            navBarTalk.Height = 30
            ResizePanel(navPnlTalk)
        ElseIf myStr = "dep" Then
            navPnlTalk = CType(navBarTalk.Parent, PanelControl)
            pnlRef = 0
            ' Finds this bar's index in its panel; bars at lower indexes were brought to the front
            ' after it.
            For iAloop = 0 To navPnlTalk.Controls.Count - 1
                If navPnlTalk.Controls(iAloop).Name = navBarTalk.Name Then
                    pnlRef = iAloop
                End If
            Next
            myExpanded = False
            iBloop = 0
            ' Walks from this bar toward index 0, shrinking each collapsed bar to its 30-pixel
            ' header, and stops at the first one still expanded. With pnlRef 2 it checks indexes
            ' 2, 1 and 0 unless one of them is expanded.
            Do Until iBloop > pnlRef Or myExpanded = True
                nspControl = CType(navPnlTalk.Controls(pnlRef - iBloop), NavBarControl)
                If nspControl.Groups(0).Expanded = False Then
                    nspControl.Height = 30
                Else
                    myExpanded = True
                End If

                iBloop += 1
            Loop
            ' Restores the 100-pixel width that PopGroups gave every department bar.
            navBarTalk.Width = 100
            navBarTalk.Height = 30
            ResizePanel(navPnlTalk)
        Else
            navMain.Height = 30
        End If
        ResizeMainPanel()
    End Sub
    Private Sub NavBarGroupExpanded(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarGroupEventArgs) Handles navMain.GroupExpanded
        Dim navBarTalk As NavBarControl = CType(sender, NavBarControl)
        Dim navPnlTalk As PanelControl
        Dim myStr As String
        Dim pnlRef As Integer
        Dim barInFront As NavBarControl
        Dim myBrad As frmHROverBrad
        Dim divisionBar As NavBarControl
        myStr = Mid(navBarTalk.Name, 1, 3)
        If myStr = "div" Then

            navPnlTalk = CType(navBarTalk.Parent, PanelControl)

            ' The panel is widened to at least one Brad width and made 75 pixels taller than a
            ' Brad, so the opened view fits.
            If navPnlTalk.Width < myBradSize.Width Then
                navPnlTalk.Width = myBradSize.Width
            End If
            navBarTalk.Size = myBradSize + New Size(0, 30)
            navPnlTalk.Height = myBradSize.Height + 75

            ' A Brad is created only on the first expansion, filtered by the group's caption;
            ' later expansions reuse the one already in the container.
            If navBarTalk.Groups(0).ControlContainer.Controls.Count = 0 Then
                myBrad = New frmHROverBrad
                myBrad.myDivision = navBarTalk.Groups(0).Caption
                myBrad.myDad = myDad

                myBrad.TopLevel = False
                myBrad.Visible = True
                myBrad.Dock = DockStyle.Fill
                navBarTalk.Groups(0).GroupClientHeight = myBrad.Height
                navBarTalk.Size = myBrad.Size + New Size(0, 30)
                navBarTalk.Groups(0).ControlContainer.Controls.Add(myBrad)
            End If
            blnDiv = True
        ElseIf myStr = "dep" Then
            navPnlTalk = CType(navBarTalk.Parent, PanelControl)
            pnlRef = 0
            For iAloop = 0 To navPnlTalk.Controls.Count - 1
                If navPnlTalk.Controls(iAloop).Name = navBarTalk.Name Then
                    pnlRef = iAloop
                End If
            Next

            ' Bars at lower indexes are raised to at least one Brad height plus 20, skipping any
            ' division bar.
            For iBloop = 0 To pnlRef - 1
                barInFront = CType(navPnlTalk.Controls(iBloop), NavBarControl)

                If Not Mid(barInFront.Name, 1, 3) = "div" Then
                    If barInFront.Height < myBradSize.Height + 20 Then
                        barInFront.Height = myBradSize.Height + 20
                    End If
                End If

            Next
            ' The division bar is last in the panel because PopGroups brought each department bar
            ' in front of it; its caption supplies the division filter.
            divisionBar = CType(navPnlTalk.Controls(navPnlTalk.Controls.Count - 1), NavBarControl)
            navBarTalk.Size = myBradSize + New Size(0, 30)
            If navBarTalk.Groups(0).ControlContainer.Controls.Count = 0 Then
                myBrad = New frmHROverBrad
                myBrad.myDivision = divisionBar.Groups(0).Caption
                myBrad.myDepartment = navBarTalk.Groups(0).Caption
                myBrad.myDad = myDad

                myBrad.TopLevel = False
                myBrad.Visible = True
                myBrad.Dock = DockStyle.Fill
                navBarTalk.Groups(0).GroupClientHeight = myBrad.Height
                navBarTalk.Groups(0).ControlContainer.Controls.Add(myBrad)
            End If
            blnDept = True
            ResizePanel(navPnlTalk)
        Else
            ' Expanding navMain makes room for its Brad plus the 30-pixel header.
            navMain.Height = myBradSize.Height + 30
        End If
        ResizeMainPanel()
    End Sub
    ''' <summary>
    ''' Sets the panel's width to control 0's width, then raises it to the summed width of the other
    ''' controls if that is larger. Height only ever grows, up to control 0's height plus the
    ''' tallest other control. For example, control 0 at 100x30 with others at 100x30 and 333x30
    ''' gives width 433 and height 60.
    ''' </summary>
    Private Sub ResizePanel(ByVal panel As PanelControl)
        Dim iCloop As Integer
        Dim Highness As Double
        Dim Wideness As Double
        Dim myNav As NavBarControl = CType(panel.Controls(0), NavBarControl)
        panel.Width = myNav.Width
        If panel.Height < myNav.Height Then panel.Height = myNav.Height
        Wideness = 0
        Highness = myNav.Height
        iCloop = 0
        For iCloop = 1 To panel.Controls.Count - 1
            myNav = CType(panel.Controls(iCloop), NavBarControl)
            Wideness += myNav.Width
            If Highness < panel.Controls(0).Height + myNav.Height Then
                Highness = panel.Controls(0).Height + myNav.Height
            End If
        Next
        If panel.Width < Wideness Then panel.Width = Wideness
        If panel.Height < Highness Then panel.Height = Highness

    End Sub
    ''' <summary>
    ''' Recomputes panelMain from current state. Width is the sum of its child panels' widths.
    ''' Height is 100 plus one Brad height plus 30 for each level, division or department, that has
    ''' an expanded bar. With a Brad 400 high and both levels open, that is 100 + 430 + 430 = 960.
    ''' </summary>
    Private Sub ResizeMainPanel()
        blnDept = False
        blnDiv = False
        panelMain.Width = 0
        For iAloop = 0 To panelMain.Controls.Count - 1
            panelMain.Width += panelMain.Controls(iAloop).Width
            For iBloop = 0 To panelMain.Controls(iAloop).Controls.Count - 1
                If TypeOf (panelMain.Controls(iAloop).Controls(iBloop)) Is NavBarControl Then
                    Dim myNav As NavBarControl = CType(panelMain.Controls(iAloop).Controls(iBloop), NavBarControl)
                    ' PopGroups gives every bar exactly one group, so Groups(0) is its only group.
                    If myNav.Groups(0).Expanded = True Then
                        Dim myName As String = Mid(myNav.Name, 1, 3)
                        If myName = "div" Then
                            blnDiv = True
                        ElseIf myName = "dep" Then
                            blnDept = True
                        End If
                    End If
                End If
            Next
        Next
        panelMain.Height = 100
        If blnDiv = True Then panelMain.Height += myBradSize.Height + 30
        If blnDept = True Then panelMain.Height += myBradSize.Height + 30
        panelMain.Location = New Point(0, navMain.Height)
    End Sub
    ''' <summary>
    ''' sender is late bound, so a sender without a Text property falls back to Help, and so does
    ''' empty text. The form's name and the sender's name are passed to s3GBCode.ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myText As String
        Try
            myText = sender.text
        Catch ex As Exception
            myText = "Help"
        End Try
        If myText = "" Then myText = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myText, Nothing)
    End Sub
    ''' <summary>
    ''' Recurses depth first, wiring each control's children before the control itself, so DoHelp is
    ''' attached to MouseHover on every descendant of ParentCont.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control

        For Each myCont In ParentCont.Controls

            If myCont.Controls.Count > 0 Then

                ItterateControls(myCont)
            End If
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp

            Catch ex As Exception
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Attaches hover help to every control on the form by walking its whole control tree.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ItterateControls(Me)
    End Sub
End Class
